Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタで変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.chkTest26HarmH = New System.Windows.Forms.CheckBox()
        Me.txtTest26Mpow275 = New System.Windows.Forms.TextBox()
        Me.txtTest26HarmL = New System.Windows.Forms.TextBox()
        Me.txtTest26Hpow275 = New System.Windows.Forms.TextBox()
        Me.txtTest26AcprL = New System.Windows.Forms.TextBox()
        Me.chkTest26Hpow275 = New System.Windows.Forms.CheckBox()
        Me.chkTest26AcprH = New System.Windows.Forms.CheckBox()
        Me.chkTest26Lpow275 = New System.Windows.Forms.CheckBox()
        Me.txtTest26Obw = New System.Windows.Forms.TextBox()
        Me.txtTest26AcprM = New System.Windows.Forms.TextBox()
        Me.chkTest26Mpow275 = New System.Windows.Forms.CheckBox()
        Me.txtTest26AcprH = New System.Windows.Forms.TextBox()
        Me.txtTest26Lpow265 = New System.Windows.Forms.TextBox()
        Me.chkTest26AcprM = New System.Windows.Forms.CheckBox()
        Me.txtTest26Mpow265 = New System.Windows.Forms.TextBox()
        Me.chkTest26AcprL = New System.Windows.Forms.CheckBox()
        Me.txtTest26Hpow265 = New System.Windows.Forms.TextBox()
        Me.chkTest26HarmM = New System.Windows.Forms.CheckBox()
        Me.chkTest26Hpow265 = New System.Windows.Forms.CheckBox()
        Me.chkTest26HarmL = New System.Windows.Forms.CheckBox()
        Me.chkTest26Lpow265 = New System.Windows.Forms.CheckBox()
        Me.chkTest26Mpow265 = New System.Windows.Forms.CheckBox()
        Me.txtTest26Freq275 = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.txtTest26Freq265 = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.txtTest26Freq255 = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.lblAutoSave26 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.txtTest26Minus3_260 = New System.Windows.Forms.TextBox()
        Me.txtTest26Minus1_260 = New System.Windows.Forms.TextBox()
        Me.txtTest26Plus3_260 = New System.Windows.Forms.TextBox()
        Me.txtTest26Plus1_260 = New System.Windows.Forms.TextBox()
        Me.chkAutoSave26 = New System.Windows.Forms.CheckBox()
        Me.txtTest26Temp = New System.Windows.Forms.TextBox()
        Me.chkTest26Temp = New System.Windows.Forms.CheckBox()
        Me.txtTest26smt2 = New System.Windows.Forms.TextBox()
        Me.chkTest26smt2 = New System.Windows.Forms.CheckBox()
        Me.btnSel26TestEx = New System.Windows.Forms.Button()
        Me.btnSel26Test = New System.Windows.Forms.Button()
        Me.chkTest26_1KHz = New System.Windows.Forms.CheckBox()
        Me.txtTest26BER255 = New System.Windows.Forms.TextBox()
        Me.chkTest26FskError260 = New System.Windows.Forms.CheckBox()
        Me.txtTest26smt = New System.Windows.Forms.TextBox()
        Me.txtTest26FskError260 = New System.Windows.Forms.TextBox()
        Me.txtTest26sql = New System.Windows.Forms.TextBox()
        Me.txtTest26_1KHz = New System.Windows.Forms.TextBox()
        Me.txtTest26dev260 = New System.Windows.Forms.TextBox()
        Me.txtTest26Lpow255 = New System.Windows.Forms.TextBox()
        Me.txtTest26Mpow255 = New System.Windows.Forms.TextBox()
        Me.txtTest26Hpow255 = New System.Windows.Forms.TextBox()
        Me.txtTest26Freq260 = New System.Windows.Forms.TextBox()
        Me.chkTest26BER255 = New System.Windows.Forms.CheckBox()
        Me.chkTest26smt = New System.Windows.Forms.CheckBox()
        Me.btnTest26 = New System.Windows.Forms.Button()
        Me.chkTest26sql = New System.Windows.Forms.CheckBox()
        Me.chkTest26Freq260 = New System.Windows.Forms.CheckBox()
        Me.chkTest26dev260 = New System.Windows.Forms.CheckBox()
        Me.chkTest26Hpow255 = New System.Windows.Forms.CheckBox()
        Me.chkTest26Lpow255 = New System.Windows.Forms.CheckBox()
        Me.chkTest26Mpow255 = New System.Windows.Forms.CheckBox()
        Me.chkNoAG = New System.Windows.Forms.CheckBox()
        Me.lblHScommPort = New System.Windows.Forms.Label()
        Me.cmbCommBT = New System.Windows.Forms.ComboBox()
        Me.btnBtVoice = New System.Windows.Forms.Button()
        Me.txtBtVoiceNumber = New System.Windows.Forms.TextBox()
        Me.chkTailOnly = New System.Windows.Forms.CheckBox()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.MSComm1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.chkEMS87 = New System.Windows.Forms.CheckBox()
        Me.chkVoice = New System.Windows.Forms.CheckBox()
        Me.grpCommSettings = New System.Windows.Forms.GroupBox()
        Me.btn232C = New System.Windows.Forms.Button()
        Me.btnERW7 = New System.Windows.Forms.Button()
        Me.btnPlus4 = New System.Windows.Forms.Button()
        Me.btn0822cvc = New System.Windows.Forms.Button()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.grpBlock.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPageFirmware.SuspendLayout()
        Me.grpDSP.SuspendLayout()
        Me.grpSerialCSM.SuspendLayout()
        Me.grpVersionRead.SuspendLayout()
        Me.grpDPX1X2.SuspendLayout()
        Me.grpRXcpu.SuspendLayout()
        Me.TabPageCommand.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageAdjTest.SuspendLayout()
        Me.grpTexio.SuspendLayout()
        Me.grpModel.SuspendLayout()
        Me.grpTest.SuspendLayout()
        Me.grpAdj.SuspendLayout()
        Me.TabPageDataTest.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPageSound.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPageBluetooth.SuspendLayout()
        Me.grpHFrewriteModel.SuspendLayout()
        Me.TabPageNote.SuspendLayout()
        Me.TabPageIO.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPageSense.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPageX100adjust.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPageBeken.SuspendLayout()
        Me.TabPageBeken2.SuspendLayout()
        Me.TabPageForOre.SuspendLayout()
        Me.TabPageX82.SuspendLayout()
        Me.grp82sense.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPageALT26.SuspendLayout()
        Me.grpAdj26.SuspendLayout()
        Me.grpTest26.SuspendLayout()
        Me.grpCommSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbComm1
        '
        Me.cmbComm1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComm1.FormattingEnabled = True
        Me.cmbComm1.Location = New System.Drawing.Point(7, 30)
        Me.cmbComm1.Name = "cmbComm1"
        Me.cmbComm1.Size = New System.Drawing.Size(75, 20)
        Me.cmbComm1.Sorted = True
        Me.cmbComm1.TabIndex = 3
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnFlash
        '
        Me.btnFlash.Enabled = False
        Me.btnFlash.Location = New System.Drawing.Point(18, 43)
        Me.btnFlash.Name = "btnFlash"
        Me.btnFlash.Size = New System.Drawing.Size(75, 23)
        Me.btnFlash.TabIndex = 8
        Me.btnFlash.Text = "Firm up"
        Me.btnFlash.UseVisualStyleBackColor = True
        '
        'btnOpenMOT
        '
        Me.btnOpenMOT.Location = New System.Drawing.Point(18, 14)
        Me.btnOpenMOT.Name = "btnOpenMOT"
        Me.btnOpenMOT.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenMOT.TabIndex = 9
        Me.btnOpenMOT.Text = "mot file"
        Me.btnOpenMOT.UseVisualStyleBackColor = True
        '
        'txtRes
        '
        Me.txtRes.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRes.Location = New System.Drawing.Point(348, 59)
        Me.txtRes.Multiline = True
        Me.txtRes.Name = "txtRes"
        Me.txtRes.ReadOnly = True
        Me.txtRes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRes.Size = New System.Drawing.Size(396, 595)
        Me.txtRes.TabIndex = 26
        '
        'txtCmd0
        '
        Me.txtCmd0.Location = New System.Drawing.Point(33, 35)
        Me.txtCmd0.Name = "txtCmd0"
        Me.txtCmd0.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd0.TabIndex = 24
        '
        'btnCS
        '
        Me.btnCS.Location = New System.Drawing.Point(334, 43)
        Me.btnCS.Name = "btnCS"
        Me.btnCS.Size = New System.Drawing.Size(75, 23)
        Me.btnCS.TabIndex = 23
        Me.btnCS.Text = "checksum"
        Me.btnCS.UseVisualStyleBackColor = True
        '
        'txtCS2
        '
        Me.txtCS2.Location = New System.Drawing.Point(415, 45)
        Me.txtCS2.Name = "txtCS2"
        Me.txtCS2.ReadOnly = True
        Me.txtCS2.Size = New System.Drawing.Size(75, 19)
        Me.txtCS2.TabIndex = 22
        '
        'txtCS1
        '
        Me.txtCS1.Location = New System.Drawing.Point(281, 45)
        Me.txtCS1.Name = "txtCS1"
        Me.txtCS1.Size = New System.Drawing.Size(47, 19)
        Me.txtCS1.TabIndex = 21
        Me.txtCS1.Text = "FFFFFF"
        '
        'txtCS0
        '
        Me.txtCS0.Location = New System.Drawing.Point(228, 45)
        Me.txtCS0.Name = "txtCS0"
        Me.txtCS0.Size = New System.Drawing.Size(47, 19)
        Me.txtCS0.TabIndex = 20
        Me.txtCS0.Text = "E00000"
        '
        'txtVer
        '
        Me.txtVer.Location = New System.Drawing.Point(102, 14)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.ReadOnly = True
        Me.txtVer.Size = New System.Drawing.Size(108, 19)
        Me.txtVer.TabIndex = 18
        '
        'btnVer
        '
        Me.btnVer.Location = New System.Drawing.Point(21, 12)
        Me.btnVer.Name = "btnVer"
        Me.btnVer.Size = New System.Drawing.Size(75, 23)
        Me.btnVer.TabIndex = 19
        Me.btnVer.Text = "CPU Ver."
        Me.btnVer.UseVisualStyleBackColor = True
        '
        'txtMOT113
        '
        Me.txtMOT113.AllowDrop = True
        Me.txtMOT113.Location = New System.Drawing.Point(99, 70)
        Me.txtMOT113.Name = "txtMOT113"
        Me.txtMOT113.ReadOnly = True
        Me.txtMOT113.Size = New System.Drawing.Size(87, 19)
        Me.txtMOT113.TabIndex = 15
        Me.txtMOT113.Visible = False
        '
        'txtFlash
        '
        Me.txtFlash.Location = New System.Drawing.Point(99, 45)
        Me.txtFlash.Name = "txtFlash"
        Me.txtFlash.ReadOnly = True
        Me.txtFlash.Size = New System.Drawing.Size(87, 19)
        Me.txtFlash.TabIndex = 14
        '
        'pbar
        '
        Me.pbar.Location = New System.Drawing.Point(13, 16)
        Me.pbar.Name = "pbar"
        Me.pbar.Size = New System.Drawing.Size(1001, 23)
        Me.pbar.Step = 1
        Me.pbar.TabIndex = 12
        Me.pbar.Visible = False
        '
        'chkEcho
        '
        Me.chkEcho.AutoSize = True
        Me.chkEcho.Enabled = False
        Me.chkEcho.Location = New System.Drawing.Point(12, 131)
        Me.chkEcho.Name = "chkEcho"
        Me.chkEcho.Size = New System.Drawing.Size(55, 16)
        Me.chkEcho.TabIndex = 14
        Me.chkEcho.Text = "ECHO"
        Me.chkEcho.UseVisualStyleBackColor = True
        '
        'cmbBaud
        '
        Me.cmbBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaud.FormattingEnabled = True
        Me.cmbBaud.Location = New System.Drawing.Point(7, 84)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(75, 20)
        Me.cmbBaud.TabIndex = 15
        '
        'cmbBaudFlash
        '
        Me.cmbBaudFlash.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudFlash.FormattingEnabled = True
        Me.cmbBaudFlash.Location = New System.Drawing.Point(719, 556)
        Me.cmbBaudFlash.Name = "cmbBaudFlash"
        Me.cmbBaudFlash.Size = New System.Drawing.Size(75, 20)
        Me.cmbBaudFlash.TabIndex = 16
        Me.cmbBaudFlash.Visible = False
        '
        'btnFC3
        '
        Me.btnFC3.Location = New System.Drawing.Point(98, 148)
        Me.btnFC3.Name = "btnFC3"
        Me.btnFC3.Size = New System.Drawing.Size(75, 23)
        Me.btnFC3.TabIndex = 47
        Me.btnFC3.Text = "FC3"
        Me.btnFC3.UseVisualStyleBackColor = True
        '
        'btnCmd9
        '
        Me.btnCmd9.Location = New System.Drawing.Point(282, 258)
        Me.btnCmd9.Name = "btnCmd9"
        Me.btnCmd9.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd9.TabIndex = 46
        Me.btnCmd9.Text = "F10"
        Me.btnCmd9.UseVisualStyleBackColor = True
        '
        'btnCmd8
        '
        Me.btnCmd8.Location = New System.Drawing.Point(282, 233)
        Me.btnCmd8.Name = "btnCmd8"
        Me.btnCmd8.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd8.TabIndex = 45
        Me.btnCmd8.Text = "F9"
        Me.btnCmd8.UseVisualStyleBackColor = True
        '
        'txtCmd9
        '
        Me.txtCmd9.Location = New System.Drawing.Point(33, 260)
        Me.txtCmd9.Name = "txtCmd9"
        Me.txtCmd9.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd9.TabIndex = 44
        '
        'txtCmd8
        '
        Me.txtCmd8.Location = New System.Drawing.Point(33, 235)
        Me.txtCmd8.Name = "txtCmd8"
        Me.txtCmd8.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd8.TabIndex = 43
        '
        'btnCmd7
        '
        Me.btnCmd7.Location = New System.Drawing.Point(282, 208)
        Me.btnCmd7.Name = "btnCmd7"
        Me.btnCmd7.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd7.TabIndex = 42
        Me.btnCmd7.Text = "F8"
        Me.btnCmd7.UseVisualStyleBackColor = True
        '
        'btnCmd4
        '
        Me.btnCmd4.Location = New System.Drawing.Point(282, 133)
        Me.btnCmd4.Name = "btnCmd4"
        Me.btnCmd4.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd4.TabIndex = 41
        Me.btnCmd4.Text = "F5"
        Me.btnCmd4.UseVisualStyleBackColor = True
        '
        'btnCmd6
        '
        Me.btnCmd6.Location = New System.Drawing.Point(282, 183)
        Me.btnCmd6.Name = "btnCmd6"
        Me.btnCmd6.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd6.TabIndex = 40
        Me.btnCmd6.Text = "F7"
        Me.btnCmd6.UseVisualStyleBackColor = True
        '
        'btnCmd5
        '
        Me.btnCmd5.Location = New System.Drawing.Point(282, 158)
        Me.btnCmd5.Name = "btnCmd5"
        Me.btnCmd5.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd5.TabIndex = 39
        Me.btnCmd5.Text = "F6"
        Me.btnCmd5.UseVisualStyleBackColor = True
        '
        'btnCmd3
        '
        Me.btnCmd3.Location = New System.Drawing.Point(282, 108)
        Me.btnCmd3.Name = "btnCmd3"
        Me.btnCmd3.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd3.TabIndex = 38
        Me.btnCmd3.Text = "F4"
        Me.btnCmd3.UseVisualStyleBackColor = True
        '
        'txtCmd7
        '
        Me.txtCmd7.Location = New System.Drawing.Point(33, 210)
        Me.txtCmd7.Name = "txtCmd7"
        Me.txtCmd7.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd7.TabIndex = 37
        '
        'txtCmd6
        '
        Me.txtCmd6.Location = New System.Drawing.Point(33, 185)
        Me.txtCmd6.Name = "txtCmd6"
        Me.txtCmd6.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd6.TabIndex = 36
        '
        'txtCmd5
        '
        Me.txtCmd5.Location = New System.Drawing.Point(33, 160)
        Me.txtCmd5.Name = "txtCmd5"
        Me.txtCmd5.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd5.TabIndex = 35
        '
        'txtCmd4
        '
        Me.txtCmd4.Location = New System.Drawing.Point(33, 135)
        Me.txtCmd4.Name = "txtCmd4"
        Me.txtCmd4.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd4.TabIndex = 34
        '
        'txtCmd3
        '
        Me.txtCmd3.Location = New System.Drawing.Point(33, 110)
        Me.txtCmd3.Name = "txtCmd3"
        Me.txtCmd3.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd3.TabIndex = 33
        '
        'btnCmd0
        '
        Me.btnCmd0.Location = New System.Drawing.Point(282, 34)
        Me.btnCmd0.Name = "btnCmd0"
        Me.btnCmd0.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd0.TabIndex = 32
        Me.btnCmd0.Text = "F1"
        Me.btnCmd0.UseVisualStyleBackColor = True
        '
        'btnCmd2
        '
        Me.btnCmd2.Location = New System.Drawing.Point(282, 83)
        Me.btnCmd2.Name = "btnCmd2"
        Me.btnCmd2.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd2.TabIndex = 31
        Me.btnCmd2.Text = "F3"
        Me.btnCmd2.UseVisualStyleBackColor = True
        '
        'btnCmd1
        '
        Me.btnCmd1.Location = New System.Drawing.Point(282, 58)
        Me.btnCmd1.Name = "btnCmd1"
        Me.btnCmd1.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd1.TabIndex = 30
        Me.btnCmd1.Text = "F2"
        Me.btnCmd1.UseVisualStyleBackColor = True
        '
        'txtCmd2
        '
        Me.txtCmd2.Location = New System.Drawing.Point(33, 85)
        Me.txtCmd2.Name = "txtCmd2"
        Me.txtCmd2.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd2.TabIndex = 29
        '
        'txtCmd1
        '
        Me.txtCmd1.Location = New System.Drawing.Point(33, 60)
        Me.txtCmd1.Name = "txtCmd1"
        Me.txtCmd1.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd1.TabIndex = 28
        '
        'grpBlock
        '
        Me.grpBlock.Controls.Add(Me.btn256)
        Me.grpBlock.Controls.Add(Me.btn384)
        Me.grpBlock.Controls.Add(Me.btn512)
        Me.grpBlock.Controls.Add(Me.chk0)
        Me.grpBlock.Controls.Add(Me.chk1)
        Me.grpBlock.Controls.Add(Me.chk2)
        Me.grpBlock.Controls.Add(Me.chk3)
        Me.grpBlock.Controls.Add(Me.chk4)
        Me.grpBlock.Controls.Add(Me.chk5)
        Me.grpBlock.Controls.Add(Me.chk6)
        Me.grpBlock.Controls.Add(Me.chk7)
        Me.grpBlock.Controls.Add(Me.chk8)
        Me.grpBlock.Controls.Add(Me.chk9)
        Me.grpBlock.Controls.Add(Me.rdoManual)
        Me.grpBlock.Controls.Add(Me.rdoAuto)
        Me.grpBlock.Location = New System.Drawing.Point(716, 421)
        Me.grpBlock.Name = "grpBlock"
        Me.grpBlock.Size = New System.Drawing.Size(280, 127)
        Me.grpBlock.TabIndex = 27
        Me.grpBlock.TabStop = False
        Me.grpBlock.Text = "Block"
        Me.grpBlock.Visible = False
        '
        'btn256
        '
        Me.btn256.Location = New System.Drawing.Point(168, 83)
        Me.btn256.Name = "btn256"
        Me.btn256.Size = New System.Drawing.Size(56, 23)
        Me.btn256.TabIndex = 27
        Me.btn256.Text = "256KB"
        Me.btn256.UseVisualStyleBackColor = True
        '
        'btn384
        '
        Me.btn384.Location = New System.Drawing.Point(90, 83)
        Me.btn384.Name = "btn384"
        Me.btn384.Size = New System.Drawing.Size(56, 23)
        Me.btn384.TabIndex = 26
        Me.btn384.Text = "384KB"
        Me.btn384.UseVisualStyleBackColor = True
        '
        'btn512
        '
        Me.btn512.Location = New System.Drawing.Point(12, 83)
        Me.btn512.Name = "btn512"
        Me.btn512.Size = New System.Drawing.Size(56, 23)
        Me.btn512.TabIndex = 25
        Me.btn512.Text = "512KB"
        Me.btn512.UseVisualStyleBackColor = True
        '
        'chk0
        '
        Me.chk0.AutoSize = True
        Me.chk0.Location = New System.Drawing.Point(246, 52)
        Me.chk0.Name = "chk0"
        Me.chk0.Size = New System.Drawing.Size(30, 16)
        Me.chk0.TabIndex = 24
        Me.chk0.Text = "0"
        Me.chk0.UseVisualStyleBackColor = True
        '
        'chk1
        '
        Me.chk1.AutoSize = True
        Me.chk1.Checked = True
        Me.chk1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk1.Location = New System.Drawing.Point(220, 52)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(30, 16)
        Me.chk1.TabIndex = 23
        Me.chk1.Text = "1"
        Me.chk1.UseVisualStyleBackColor = True
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Checked = True
        Me.chk2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk2.Location = New System.Drawing.Point(194, 52)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(30, 16)
        Me.chk2.TabIndex = 22
        Me.chk2.Text = "2"
        Me.chk2.UseVisualStyleBackColor = True
        '
        'chk3
        '
        Me.chk3.AutoSize = True
        Me.chk3.Checked = True
        Me.chk3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk3.Location = New System.Drawing.Point(168, 52)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(30, 16)
        Me.chk3.TabIndex = 21
        Me.chk3.Text = "3"
        Me.chk3.UseVisualStyleBackColor = True
        '
        'chk4
        '
        Me.chk4.AutoSize = True
        Me.chk4.Checked = True
        Me.chk4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk4.Location = New System.Drawing.Point(142, 52)
        Me.chk4.Name = "chk4"
        Me.chk4.Size = New System.Drawing.Size(30, 16)
        Me.chk4.TabIndex = 20
        Me.chk4.Text = "4"
        Me.chk4.UseVisualStyleBackColor = True
        '
        'chk5
        '
        Me.chk5.AutoSize = True
        Me.chk5.Checked = True
        Me.chk5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk5.Location = New System.Drawing.Point(116, 52)
        Me.chk5.Name = "chk5"
        Me.chk5.Size = New System.Drawing.Size(30, 16)
        Me.chk5.TabIndex = 19
        Me.chk5.Text = "5"
        Me.chk5.UseVisualStyleBackColor = True
        '
        'chk6
        '
        Me.chk6.AutoSize = True
        Me.chk6.Location = New System.Drawing.Point(90, 52)
        Me.chk6.Name = "chk6"
        Me.chk6.Size = New System.Drawing.Size(30, 16)
        Me.chk6.TabIndex = 18
        Me.chk6.Text = "6"
        Me.chk6.UseVisualStyleBackColor = True
        '
        'chk7
        '
        Me.chk7.AutoSize = True
        Me.chk7.Location = New System.Drawing.Point(64, 52)
        Me.chk7.Name = "chk7"
        Me.chk7.Size = New System.Drawing.Size(30, 16)
        Me.chk7.TabIndex = 17
        Me.chk7.Text = "7"
        Me.chk7.UseVisualStyleBackColor = True
        '
        'chk8
        '
        Me.chk8.AutoSize = True
        Me.chk8.Location = New System.Drawing.Point(38, 52)
        Me.chk8.Name = "chk8"
        Me.chk8.Size = New System.Drawing.Size(30, 16)
        Me.chk8.TabIndex = 16
        Me.chk8.Text = "8"
        Me.chk8.UseVisualStyleBackColor = True
        '
        'chk9
        '
        Me.chk9.AutoSize = True
        Me.chk9.Location = New System.Drawing.Point(12, 52)
        Me.chk9.Name = "chk9"
        Me.chk9.Size = New System.Drawing.Size(30, 16)
        Me.chk9.TabIndex = 15
        Me.chk9.Text = "9"
        Me.chk9.UseVisualStyleBackColor = True
        '
        'rdoManual
        '
        Me.rdoManual.AutoSize = True
        Me.rdoManual.Checked = True
        Me.rdoManual.Location = New System.Drawing.Point(86, 21)
        Me.rdoManual.Name = "rdoManual"
        Me.rdoManual.Size = New System.Drawing.Size(59, 16)
        Me.rdoManual.TabIndex = 1
        Me.rdoManual.TabStop = True
        Me.rdoManual.Text = "Manual"
        Me.rdoManual.UseVisualStyleBackColor = True
        '
        'rdoAuto
        '
        Me.rdoAuto.AutoSize = True
        Me.rdoAuto.Location = New System.Drawing.Point(24, 21)
        Me.rdoAuto.Name = "rdoAuto"
        Me.rdoAuto.Size = New System.Drawing.Size(47, 16)
        Me.rdoAuto.TabIndex = 0
        Me.rdoAuto.Text = "Auto"
        Me.rdoAuto.UseVisualStyleBackColor = True
        '
        'chkCrLf
        '
        Me.chkCrLf.AutoSize = True
        Me.chkCrLf.Location = New System.Drawing.Point(12, 175)
        Me.chkCrLf.Name = "chkCrLf"
        Me.chkCrLf.Size = New System.Drawing.Size(59, 16)
        Me.chkCrLf.TabIndex = 18
        Me.chkCrLf.Text = "CR+LF"
        Me.chkCrLf.UseVisualStyleBackColor = True
        '
        'chkOS
        '
        Me.chkOS.AutoSize = True
        Me.chkOS.Location = New System.Drawing.Point(890, 69)
        Me.chkOS.Name = "chkOS"
        Me.chkOS.Size = New System.Drawing.Size(39, 16)
        Me.chkOS.TabIndex = 19
        Me.chkOS.Text = "OS"
        Me.chkOS.UseVisualStyleBackColor = True
        '
        'chkSkipFont
        '
        Me.chkSkipFont.AutoSize = True
        Me.chkSkipFont.Checked = True
        Me.chkSkipFont.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSkipFont.Location = New System.Drawing.Point(417, 71)
        Me.chkSkipFont.Name = "chkSkipFont"
        Me.chkSkipFont.Size = New System.Drawing.Size(73, 16)
        Me.chkSkipFont.TabIndex = 20
        Me.chkSkipFont.Text = "Skip Font"
        Me.chkSkipFont.UseVisualStyleBackColor = True
        '
        'chkNoCr
        '
        Me.chkNoCr.AutoSize = True
        Me.chkNoCr.Location = New System.Drawing.Point(12, 153)
        Me.chkNoCr.Name = "chkNoCr"
        Me.chkNoCr.Size = New System.Drawing.Size(60, 16)
        Me.chkNoCr.TabIndex = 21
        Me.chkNoCr.Text = "NO CR"
        Me.chkNoCr.UseVisualStyleBackColor = True
        '
        'chkSkipModel
        '
        Me.chkSkipModel.AutoSize = True
        Me.chkSkipModel.Location = New System.Drawing.Point(496, 71)
        Me.chkSkipModel.Name = "chkSkipModel"
        Me.chkSkipModel.Size = New System.Drawing.Size(80, 16)
        Me.chkSkipModel.TabIndex = 22
        Me.chkSkipModel.Text = "Skip Model"
        Me.chkSkipModel.UseVisualStyleBackColor = True
        '
        'btnCon
        '
        Me.btnCon.Location = New System.Drawing.Point(914, 467)
        Me.btnCon.Name = "btnCon"
        Me.btnCon.Size = New System.Drawing.Size(83, 36)
        Me.btnCon.TabIndex = 48
        Me.btnCon.Text = "RF014 connect"
        Me.btnCon.UseVisualStyleBackColor = True
        '
        'btnDis
        '
        Me.btnDis.Enabled = False
        Me.btnDis.Location = New System.Drawing.Point(653, 40)
        Me.btnDis.Name = "btnDis"
        Me.btnDis.Size = New System.Drawing.Size(85, 23)
        Me.btnDis.TabIndex = 49
        Me.btnDis.Text = "Disconnect"
        Me.btnDis.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageFirmware)
        Me.TabControl1.Controls.Add(Me.TabPageCommand)
        Me.TabControl1.Controls.Add(Me.TabPageAdjTest)
        Me.TabControl1.Controls.Add(Me.TabPageDataTest)
        Me.TabControl1.Controls.Add(Me.TabPageSound)
        Me.TabControl1.Controls.Add(Me.TabPageBluetooth)
        Me.TabControl1.Controls.Add(Me.TabPageNote)
        Me.TabControl1.Controls.Add(Me.TabPageIO)
        Me.TabControl1.Controls.Add(Me.TabPageSense)
        Me.TabControl1.Controls.Add(Me.TabPageX100adjust)
        Me.TabControl1.Controls.Add(Me.TabPageBluetooth2)
        Me.TabControl1.Controls.Add(Me.TabPageBeken)
        Me.TabControl1.Controls.Add(Me.TabPageBeken2)
        Me.TabControl1.Controls.Add(Me.TabPageForOre)
        Me.TabControl1.Controls.Add(Me.TabPageX82)
        Me.TabControl1.Controls.Add(Me.TabPageALT26)
        Me.TabControl1.Location = New System.Drawing.Point(12, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1240, 690)
        Me.TabControl1.TabIndex = 50
        '
        'TabPageFirmware
        '
        Me.TabPageFirmware.Controls.Add(Me.chkFrontFlash)
        Me.TabPageFirmware.Controls.Add(Me.chkSkipDiscon)
        Me.TabPageFirmware.Controls.Add(Me.chkSkipPrg)
        Me.TabPageFirmware.Controls.Add(Me.chkSkipErase)
        Me.TabPageFirmware.Controls.Add(Me.btnMOTcompare)
        Me.TabPageFirmware.Controls.Add(Me.txtMOTcompEnd)
        Me.TabPageFirmware.Controls.Add(Me.txtMOTcompTop)
        Me.TabPageFirmware.Controls.Add(Me.btnMOTtoBin)
        Me.TabPageFirmware.Controls.Add(Me.lblUpdateProgress)
        Me.TabPageFirmware.Controls.Add(Me.grpDSP)
        Me.TabPageFirmware.Controls.Add(Me.grpSerialCSM)
        Me.TabPageFirmware.Controls.Add(Me.grpVersionRead)
        Me.TabPageFirmware.Controls.Add(Me.lblUpdateTime)
        Me.TabPageFirmware.Controls.Add(Me.btnCPUandDSPupdate)
        Me.TabPageFirmware.Controls.Add(Me.chkDoOScheck)
        Me.TabPageFirmware.Controls.Add(Me.lblX100osCheckResult)
        Me.TabPageFirmware.Controls.Add(Me.grpDPX1X2)
        Me.TabPageFirmware.Controls.Add(Me.btnX100MOTcompare)
        Me.TabPageFirmware.Controls.Add(Me.txtMOTforCompare)
        Me.TabPageFirmware.Controls.Add(Me.btnMotArrange)
        Me.TabPageFirmware.Controls.Add(Me.btnROMx1)
        Me.TabPageFirmware.Controls.Add(Me.grpRXcpu)
        Me.TabPageFirmware.Controls.Add(Me.btnDebug)
        Me.TabPageFirmware.Controls.Add(Me.btnFront)
        Me.TabPageFirmware.Controls.Add(Me.btnROM)
        Me.TabPageFirmware.Controls.Add(Me.txtROM)
        Me.TabPageFirmware.Controls.Add(Me.pbar)
        Me.TabPageFirmware.Controls.Add(Me.cmbBaudFlash)
        Me.TabPageFirmware.Controls.Add(Me.grpBlock)
        Me.TabPageFirmware.Location = New System.Drawing.Point(4, 22)
        Me.TabPageFirmware.Name = "TabPageFirmware"
        Me.TabPageFirmware.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageFirmware.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageFirmware.TabIndex = 0
        Me.TabPageFirmware.Text = "Firmware"
        Me.TabPageFirmware.UseVisualStyleBackColor = True
        '
        'chkFrontFlash
        '
        Me.chkFrontFlash.AutoSize = True
        Me.chkFrontFlash.Location = New System.Drawing.Point(13, 210)
        Me.chkFrontFlash.Name = "chkFrontFlash"
        Me.chkFrontFlash.Size = New System.Drawing.Size(62, 16)
        Me.chkFrontFlash.TabIndex = 549
        Me.chkFrontFlash.Text = "FRONT"
        Me.chkFrontFlash.UseVisualStyleBackColor = True
        Me.chkFrontFlash.Visible = False
        '
        'chkSkipDiscon
        '
        Me.chkSkipDiscon.AutoSize = True
        Me.chkSkipDiscon.Location = New System.Drawing.Point(13, 188)
        Me.chkSkipDiscon.Name = "chkSkipDiscon"
        Me.chkSkipDiscon.Size = New System.Drawing.Size(73, 16)
        Me.chkSkipDiscon.TabIndex = 548
        Me.chkSkipDiscon.Text = "Skip Disc"
        Me.chkSkipDiscon.UseVisualStyleBackColor = True
        Me.chkSkipDiscon.Visible = False
        '
        'chkSkipPrg
        '
        Me.chkSkipPrg.AutoSize = True
        Me.chkSkipPrg.Location = New System.Drawing.Point(13, 166)
        Me.chkSkipPrg.Name = "chkSkipPrg"
        Me.chkSkipPrg.Size = New System.Drawing.Size(67, 16)
        Me.chkSkipPrg.TabIndex = 547
        Me.chkSkipPrg.Text = "Skip Prg"
        Me.chkSkipPrg.UseVisualStyleBackColor = True
        Me.chkSkipPrg.Visible = False
        '
        'chkSkipErase
        '
        Me.chkSkipErase.AutoSize = True
        Me.chkSkipErase.Location = New System.Drawing.Point(13, 144)
        Me.chkSkipErase.Name = "chkSkipErase"
        Me.chkSkipErase.Size = New System.Drawing.Size(79, 16)
        Me.chkSkipErase.TabIndex = 546
        Me.chkSkipErase.Text = "Skip Erase"
        Me.chkSkipErase.UseVisualStyleBackColor = True
        Me.chkSkipErase.Visible = False
        '
        'btnMOTcompare
        '
        Me.btnMOTcompare.Location = New System.Drawing.Point(1021, 580)
        Me.btnMOTcompare.Name = "btnMOTcompare"
        Me.btnMOTcompare.Size = New System.Drawing.Size(70, 23)
        Me.btnMOTcompare.TabIndex = 545
        Me.btnMOTcompare.Text = "MOT chk"
        Me.btnMOTcompare.UseVisualStyleBackColor = True
        Me.btnMOTcompare.Visible = False
        '
        'txtMOTcompEnd
        '
        Me.txtMOTcompEnd.Location = New System.Drawing.Point(1150, 582)
        Me.txtMOTcompEnd.Name = "txtMOTcompEnd"
        Me.txtMOTcompEnd.Size = New System.Drawing.Size(47, 19)
        Me.txtMOTcompEnd.TabIndex = 544
        Me.txtMOTcompEnd.Text = "FFFFFF"
        Me.txtMOTcompEnd.Visible = False
        '
        'txtMOTcompTop
        '
        Me.txtMOTcompTop.Location = New System.Drawing.Point(1097, 582)
        Me.txtMOTcompTop.Name = "txtMOTcompTop"
        Me.txtMOTcompTop.Size = New System.Drawing.Size(47, 19)
        Me.txtMOTcompTop.TabIndex = 543
        Me.txtMOTcompTop.Text = "FC0000"
        Me.txtMOTcompTop.Visible = False
        '
        'btnMOTtoBin
        '
        Me.btnMOTtoBin.Location = New System.Drawing.Point(1058, 169)
        Me.btnMOTtoBin.Name = "btnMOTtoBin"
        Me.btnMOTtoBin.Size = New System.Drawing.Size(75, 26)
        Me.btnMOTtoBin.TabIndex = 542
        Me.btnMOTtoBin.Text = "MOT->bin"
        Me.btnMOTtoBin.UseVisualStyleBackColor = True
        Me.btnMOTtoBin.Visible = False
        '
        'lblUpdateProgress
        '
        Me.lblUpdateProgress.AutoSize = True
        Me.lblUpdateProgress.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUpdateProgress.Location = New System.Drawing.Point(1017, 48)
        Me.lblUpdateProgress.Name = "lblUpdateProgress"
        Me.lblUpdateProgress.Size = New System.Drawing.Size(196, 21)
        Me.lblUpdateProgress.TabIndex = 541
        Me.lblUpdateProgress.Text = "CPU && DSP progress"
        Me.lblUpdateProgress.Visible = False
        '
        'grpDSP
        '
        Me.grpDSP.Controls.Add(Me.btnALTHRU0)
        Me.grpDSP.Controls.Add(Me.btnDSPwrite)
        Me.grpDSP.Controls.Add(Me.txtDSP)
        Me.grpDSP.Controls.Add(Me.cmbDSP)
        Me.grpDSP.Controls.Add(Me.lblDSPeraseOnly)
        Me.grpDSP.Controls.Add(Me.chkSkipDSPverCheck)
        Me.grpDSP.Controls.Add(Me.chkDSPeraseOnly)
        Me.grpDSP.Location = New System.Drawing.Point(97, 173)
        Me.grpDSP.Name = "grpDSP"
        Me.grpDSP.Size = New System.Drawing.Size(731, 98)
        Me.grpDSP.TabIndex = 540
        Me.grpDSP.TabStop = False
        '
        'btnALTHRU0
        '
        Me.btnALTHRU0.Location = New System.Drawing.Point(18, 18)
        Me.btnALTHRU0.Name = "btnALTHRU0"
        Me.btnALTHRU0.Size = New System.Drawing.Size(70, 65)
        Me.btnALTHRU0.TabIndex = 216
        Me.btnALTHRU0.Text = "DSP modeへの移行と書き込み"
        Me.btnALTHRU0.UseVisualStyleBackColor = True
        '
        'btnDSPwrite
        '
        Me.btnDSPwrite.Location = New System.Drawing.Point(94, 18)
        Me.btnDSPwrite.Name = "btnDSPwrite"
        Me.btnDSPwrite.Size = New System.Drawing.Size(75, 23)
        Me.btnDSPwrite.TabIndex = 212
        Me.btnDSPwrite.Text = "DSP write"
        Me.btnDSPwrite.UseVisualStyleBackColor = True
        '
        'txtDSP
        '
        Me.txtDSP.Location = New System.Drawing.Point(409, 47)
        Me.txtDSP.Name = "txtDSP"
        Me.txtDSP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDSP.Size = New System.Drawing.Size(295, 19)
        Me.txtDSP.TabIndex = 213
        '
        'cmbDSP
        '
        Me.cmbDSP.AllowDrop = True
        Me.cmbDSP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDSP.FormattingEnabled = True
        Me.cmbDSP.Location = New System.Drawing.Point(175, 20)
        Me.cmbDSP.Name = "cmbDSP"
        Me.cmbDSP.Size = New System.Drawing.Size(529, 20)
        Me.cmbDSP.TabIndex = 215
        '
        'lblDSPeraseOnly
        '
        Me.lblDSPeraseOnly.AutoSize = True
        Me.lblDSPeraseOnly.Location = New System.Drawing.Point(111, 49)
        Me.lblDSPeraseOnly.Name = "lblDSPeraseOnly"
        Me.lblDSPeraseOnly.Size = New System.Drawing.Size(84, 12)
        Me.lblDSPeraseOnly.TabIndex = 250
        Me.lblDSPeraseOnly.Text = "DSP erase only"
        '
        'chkSkipDSPverCheck
        '
        Me.chkSkipDSPverCheck.AutoSize = True
        Me.chkSkipDSPverCheck.Location = New System.Drawing.Point(94, 67)
        Me.chkSkipDSPverCheck.Name = "chkSkipDSPverCheck"
        Me.chkSkipDSPverCheck.Size = New System.Drawing.Size(70, 16)
        Me.chkSkipDSPverCheck.TabIndex = 252
        Me.chkSkipDSPverCheck.Text = "Skip Ver."
        Me.chkSkipDSPverCheck.UseVisualStyleBackColor = True
        '
        'chkDSPeraseOnly
        '
        Me.chkDSPeraseOnly.AutoSize = True
        Me.chkDSPeraseOnly.Enabled = False
        Me.chkDSPeraseOnly.Location = New System.Drawing.Point(94, 47)
        Me.chkDSPeraseOnly.Name = "chkDSPeraseOnly"
        Me.chkDSPeraseOnly.Size = New System.Drawing.Size(15, 14)
        Me.chkDSPeraseOnly.TabIndex = 217
        Me.chkDSPeraseOnly.UseVisualStyleBackColor = True
        '
        'grpSerialCSM
        '
        Me.grpSerialCSM.Controls.Add(Me.btnSer)
        Me.grpSerialCSM.Controls.Add(Me.txtSer)
        Me.grpSerialCSM.Controls.Add(Me.btnCSM)
        Me.grpSerialCSM.Controls.Add(Me.txtCSM)
        Me.grpSerialCSM.Controls.Add(Me.btnSerClr)
        Me.grpSerialCSM.Controls.Add(Me.btnCSMclr)
        Me.grpSerialCSM.Controls.Add(Me.btnCert)
        Me.grpSerialCSM.Controls.Add(Me.txtCert)
        Me.grpSerialCSM.Controls.Add(Me.btnCertClr)
        Me.grpSerialCSM.Controls.Add(Me.btnClear3items)
        Me.grpSerialCSM.Location = New System.Drawing.Point(286, 276)
        Me.grpSerialCSM.Name = "grpSerialCSM"
        Me.grpSerialCSM.Size = New System.Drawing.Size(267, 142)
        Me.grpSerialCSM.TabIndex = 539
        Me.grpSerialCSM.TabStop = False
        '
        'btnSer
        '
        Me.btnSer.Location = New System.Drawing.Point(14, 18)
        Me.btnSer.Name = "btnSer"
        Me.btnSer.Size = New System.Drawing.Size(87, 23)
        Me.btnSer.TabIndex = 30
        Me.btnSer.Text = "Serial"
        Me.btnSer.UseVisualStyleBackColor = True
        '
        'txtSer
        '
        Me.txtSer.Location = New System.Drawing.Point(107, 20)
        Me.txtSer.Name = "txtSer"
        Me.txtSer.Size = New System.Drawing.Size(108, 19)
        Me.txtSer.TabIndex = 31
        '
        'btnCSM
        '
        Me.btnCSM.Location = New System.Drawing.Point(14, 47)
        Me.btnCSM.Name = "btnCSM"
        Me.btnCSM.Size = New System.Drawing.Size(87, 23)
        Me.btnCSM.TabIndex = 33
        Me.btnCSM.Text = "CSM"
        Me.btnCSM.UseVisualStyleBackColor = True
        '
        'txtCSM
        '
        Me.txtCSM.Location = New System.Drawing.Point(107, 49)
        Me.txtCSM.Name = "txtCSM"
        Me.txtCSM.Size = New System.Drawing.Size(108, 19)
        Me.txtCSM.TabIndex = 32
        '
        'btnSerClr
        '
        Me.btnSerClr.Location = New System.Drawing.Point(221, 19)
        Me.btnSerClr.Name = "btnSerClr"
        Me.btnSerClr.Size = New System.Drawing.Size(29, 23)
        Me.btnSerClr.TabIndex = 34
        Me.btnSerClr.Text = "x"
        Me.btnSerClr.UseVisualStyleBackColor = True
        '
        'btnCSMclr
        '
        Me.btnCSMclr.Location = New System.Drawing.Point(221, 47)
        Me.btnCSMclr.Name = "btnCSMclr"
        Me.btnCSMclr.Size = New System.Drawing.Size(29, 23)
        Me.btnCSMclr.TabIndex = 35
        Me.btnCSMclr.Text = "x"
        Me.btnCSMclr.UseVisualStyleBackColor = True
        '
        'btnCert
        '
        Me.btnCert.Location = New System.Drawing.Point(14, 76)
        Me.btnCert.Name = "btnCert"
        Me.btnCert.Size = New System.Drawing.Size(87, 23)
        Me.btnCert.TabIndex = 43
        Me.btnCert.Text = "Certification"
        Me.btnCert.UseVisualStyleBackColor = True
        '
        'txtCert
        '
        Me.txtCert.Location = New System.Drawing.Point(107, 78)
        Me.txtCert.Name = "txtCert"
        Me.txtCert.Size = New System.Drawing.Size(108, 19)
        Me.txtCert.TabIndex = 42
        '
        'btnCertClr
        '
        Me.btnCertClr.Location = New System.Drawing.Point(221, 76)
        Me.btnCertClr.Name = "btnCertClr"
        Me.btnCertClr.Size = New System.Drawing.Size(29, 23)
        Me.btnCertClr.TabIndex = 44
        Me.btnCertClr.Text = "x"
        Me.btnCertClr.UseVisualStyleBackColor = True
        '
        'btnClear3items
        '
        Me.btnClear3items.Location = New System.Drawing.Point(14, 105)
        Me.btnClear3items.Name = "btnClear3items"
        Me.btnClear3items.Size = New System.Drawing.Size(201, 23)
        Me.btnClear3items.TabIndex = 212
        Me.btnClear3items.Text = "CLEAR 3 items (for STJR/GSCR)"
        Me.btnClear3items.UseVisualStyleBackColor = True
        '
        'grpVersionRead
        '
        Me.grpVersionRead.Controls.Add(Me.btnFrontVer)
        Me.grpVersionRead.Controls.Add(Me.txtFrontVer)
        Me.grpVersionRead.Controls.Add(Me.btnClearFrontVer)
        Me.grpVersionRead.Controls.Add(Me.btnVer)
        Me.grpVersionRead.Controls.Add(Me.txtVer)
        Me.grpVersionRead.Controls.Add(Me.btnVerClr)
        Me.grpVersionRead.Controls.Add(Me.btnDSPver)
        Me.grpVersionRead.Controls.Add(Me.txtDSPver)
        Me.grpVersionRead.Controls.Add(Me.btnDSPverClr)
        Me.grpVersionRead.Controls.Add(Me.btnComment)
        Me.grpVersionRead.Controls.Add(Me.txtComment)
        Me.grpVersionRead.Controls.Add(Me.btnClearComment)
        Me.grpVersionRead.Controls.Add(Me.btnWho)
        Me.grpVersionRead.Controls.Add(Me.txtWho)
        Me.grpVersionRead.Controls.Add(Me.btnClearWho)
        Me.grpVersionRead.Location = New System.Drawing.Point(13, 276)
        Me.grpVersionRead.Name = "grpVersionRead"
        Me.grpVersionRead.Size = New System.Drawing.Size(267, 142)
        Me.grpVersionRead.TabIndex = 538
        Me.grpVersionRead.TabStop = False
        '
        'btnFrontVer
        '
        Me.btnFrontVer.Location = New System.Drawing.Point(21, 112)
        Me.btnFrontVer.Name = "btnFrontVer"
        Me.btnFrontVer.Size = New System.Drawing.Size(75, 23)
        Me.btnFrontVer.TabIndex = 56
        Me.btnFrontVer.Text = "Front Ver."
        Me.btnFrontVer.UseVisualStyleBackColor = True
        '
        'txtFrontVer
        '
        Me.txtFrontVer.Location = New System.Drawing.Point(102, 114)
        Me.txtFrontVer.Name = "txtFrontVer"
        Me.txtFrontVer.ReadOnly = True
        Me.txtFrontVer.Size = New System.Drawing.Size(108, 19)
        Me.txtFrontVer.TabIndex = 55
        '
        'btnClearFrontVer
        '
        Me.btnClearFrontVer.Location = New System.Drawing.Point(216, 112)
        Me.btnClearFrontVer.Name = "btnClearFrontVer"
        Me.btnClearFrontVer.Size = New System.Drawing.Size(29, 23)
        Me.btnClearFrontVer.TabIndex = 57
        Me.btnClearFrontVer.Text = "x"
        Me.btnClearFrontVer.UseVisualStyleBackColor = True
        '
        'btnVerClr
        '
        Me.btnVerClr.Location = New System.Drawing.Point(216, 12)
        Me.btnVerClr.Name = "btnVerClr"
        Me.btnVerClr.Size = New System.Drawing.Size(29, 23)
        Me.btnVerClr.TabIndex = 36
        Me.btnVerClr.Text = "x"
        Me.btnVerClr.UseVisualStyleBackColor = True
        '
        'btnDSPver
        '
        Me.btnDSPver.Location = New System.Drawing.Point(21, 37)
        Me.btnDSPver.Name = "btnDSPver"
        Me.btnDSPver.Size = New System.Drawing.Size(75, 23)
        Me.btnDSPver.TabIndex = 47
        Me.btnDSPver.Text = "DSP Ver."
        Me.btnDSPver.UseVisualStyleBackColor = True
        '
        'txtDSPver
        '
        Me.txtDSPver.Location = New System.Drawing.Point(102, 39)
        Me.txtDSPver.Name = "txtDSPver"
        Me.txtDSPver.ReadOnly = True
        Me.txtDSPver.Size = New System.Drawing.Size(108, 19)
        Me.txtDSPver.TabIndex = 46
        '
        'btnDSPverClr
        '
        Me.btnDSPverClr.Location = New System.Drawing.Point(216, 37)
        Me.btnDSPverClr.Name = "btnDSPverClr"
        Me.btnDSPverClr.Size = New System.Drawing.Size(29, 23)
        Me.btnDSPverClr.TabIndex = 48
        Me.btnDSPverClr.Text = "x"
        Me.btnDSPverClr.UseVisualStyleBackColor = True
        '
        'btnComment
        '
        Me.btnComment.Location = New System.Drawing.Point(21, 62)
        Me.btnComment.Name = "btnComment"
        Me.btnComment.Size = New System.Drawing.Size(75, 23)
        Me.btnComment.TabIndex = 50
        Me.btnComment.Text = "comment"
        Me.btnComment.UseVisualStyleBackColor = True
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(102, 64)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ReadOnly = True
        Me.txtComment.Size = New System.Drawing.Size(108, 19)
        Me.txtComment.TabIndex = 49
        '
        'btnClearComment
        '
        Me.btnClearComment.Location = New System.Drawing.Point(216, 62)
        Me.btnClearComment.Name = "btnClearComment"
        Me.btnClearComment.Size = New System.Drawing.Size(29, 23)
        Me.btnClearComment.TabIndex = 51
        Me.btnClearComment.Text = "x"
        Me.btnClearComment.UseVisualStyleBackColor = True
        '
        'btnWho
        '
        Me.btnWho.Location = New System.Drawing.Point(21, 87)
        Me.btnWho.Name = "btnWho"
        Me.btnWho.Size = New System.Drawing.Size(75, 23)
        Me.btnWho.TabIndex = 53
        Me.btnWho.Text = "WHO"
        Me.btnWho.UseVisualStyleBackColor = True
        '
        'txtWho
        '
        Me.txtWho.Location = New System.Drawing.Point(102, 89)
        Me.txtWho.Name = "txtWho"
        Me.txtWho.ReadOnly = True
        Me.txtWho.Size = New System.Drawing.Size(108, 19)
        Me.txtWho.TabIndex = 52
        '
        'btnClearWho
        '
        Me.btnClearWho.Location = New System.Drawing.Point(216, 87)
        Me.btnClearWho.Name = "btnClearWho"
        Me.btnClearWho.Size = New System.Drawing.Size(29, 23)
        Me.btnClearWho.TabIndex = 54
        Me.btnClearWho.Text = "x"
        Me.btnClearWho.UseVisualStyleBackColor = True
        '
        'lblUpdateTime
        '
        Me.lblUpdateTime.AutoSize = True
        Me.lblUpdateTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUpdateTime.Location = New System.Drawing.Point(15, 53)
        Me.lblUpdateTime.Name = "lblUpdateTime"
        Me.lblUpdateTime.Size = New System.Drawing.Size(58, 16)
        Me.lblUpdateTime.TabIndex = 537
        Me.lblUpdateTime.Text = "Elapsed"
        '
        'btnCPUandDSPupdate
        '
        Me.btnCPUandDSPupdate.BackColor = System.Drawing.Color.Transparent
        Me.btnCPUandDSPupdate.Location = New System.Drawing.Point(13, 72)
        Me.btnCPUandDSPupdate.Name = "btnCPUandDSPupdate"
        Me.btnCPUandDSPupdate.Size = New System.Drawing.Size(70, 65)
        Me.btnCPUandDSPupdate.TabIndex = 253
        Me.btnCPUandDSPupdate.Text = "X100 CPU+DSP一括書換"
        Me.btnCPUandDSPupdate.UseVisualStyleBackColor = False
        '
        'chkDoOScheck
        '
        Me.chkDoOScheck.AutoSize = True
        Me.chkDoOScheck.Location = New System.Drawing.Point(710, 608)
        Me.chkDoOScheck.Name = "chkDoOScheck"
        Me.chkDoOScheck.Size = New System.Drawing.Size(91, 16)
        Me.chkDoOScheck.TabIndex = 251
        Me.chkDoOScheck.Text = "Do OS check"
        Me.chkDoOScheck.UseVisualStyleBackColor = True
        '
        'lblX100osCheckResult
        '
        Me.lblX100osCheckResult.AutoSize = True
        Me.lblX100osCheckResult.Location = New System.Drawing.Point(808, 635)
        Me.lblX100osCheckResult.Name = "lblX100osCheckResult"
        Me.lblX100osCheckResult.Size = New System.Drawing.Size(0, 12)
        Me.lblX100osCheckResult.TabIndex = 249
        '
        'grpDPX1X2
        '
        Me.grpDPX1X2.Controls.Add(Me.txtMOTx1model)
        Me.grpDPX1X2.Controls.Add(Me.txtMOTx1ver)
        Me.grpDPX1X2.Controls.Add(Me.chkSkipModelX1)
        Me.grpDPX1X2.Controls.Add(Me.txtCS1x1)
        Me.grpDPX1X2.Controls.Add(Me.btnOpenMOTX1)
        Me.grpDPX1X2.Controls.Add(Me.btnFlashX1)
        Me.grpDPX1X2.Controls.Add(Me.btnCSx1)
        Me.grpDPX1X2.Controls.Add(Me.txtFlashX1)
        Me.grpDPX1X2.Controls.Add(Me.txtMOTx1)
        Me.grpDPX1X2.Controls.Add(Me.txtCS2x1)
        Me.grpDPX1X2.Controls.Add(Me.txtCS0x1)
        Me.grpDPX1X2.Location = New System.Drawing.Point(593, 276)
        Me.grpDPX1X2.Name = "grpDPX1X2"
        Me.grpDPX1X2.Size = New System.Drawing.Size(608, 91)
        Me.grpDPX1X2.TabIndex = 40
        Me.grpDPX1X2.TabStop = False
        Me.grpDPX1X2.Text = "DJ-DPX1 / DJ-DPX2"
        '
        'txtMOTx1model
        '
        Me.txtMOTx1model.Location = New System.Drawing.Point(496, 18)
        Me.txtMOTx1model.Name = "txtMOTx1model"
        Me.txtMOTx1model.ReadOnly = True
        Me.txtMOTx1model.Size = New System.Drawing.Size(93, 19)
        Me.txtMOTx1model.TabIndex = 30
        '
        'txtMOTx1ver
        '
        Me.txtMOTx1ver.Location = New System.Drawing.Point(496, 62)
        Me.txtMOTx1ver.Name = "txtMOTx1ver"
        Me.txtMOTx1ver.ReadOnly = True
        Me.txtMOTx1ver.Size = New System.Drawing.Size(93, 19)
        Me.txtMOTx1ver.TabIndex = 29
        '
        'chkSkipModelX1
        '
        Me.chkSkipModelX1.AutoSize = True
        Me.chkSkipModelX1.Location = New System.Drawing.Point(504, 42)
        Me.chkSkipModelX1.Name = "chkSkipModelX1"
        Me.chkSkipModelX1.Size = New System.Drawing.Size(80, 16)
        Me.chkSkipModelX1.TabIndex = 28
        Me.chkSkipModelX1.Text = "Skip Model"
        Me.chkSkipModelX1.UseVisualStyleBackColor = True
        '
        'txtCS1x1
        '
        Me.txtCS1x1.Location = New System.Drawing.Point(281, 45)
        Me.txtCS1x1.Name = "txtCS1x1"
        Me.txtCS1x1.Size = New System.Drawing.Size(47, 19)
        Me.txtCS1x1.TabIndex = 25
        Me.txtCS1x1.Text = "23FFF"
        '
        'btnOpenMOTX1
        '
        Me.btnOpenMOTX1.Location = New System.Drawing.Point(18, 14)
        Me.btnOpenMOTX1.Name = "btnOpenMOTX1"
        Me.btnOpenMOTX1.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenMOTX1.TabIndex = 9
        Me.btnOpenMOTX1.Text = "mot file"
        Me.btnOpenMOTX1.UseVisualStyleBackColor = True
        '
        'btnFlashX1
        '
        Me.btnFlashX1.Enabled = False
        Me.btnFlashX1.Location = New System.Drawing.Point(18, 43)
        Me.btnFlashX1.Name = "btnFlashX1"
        Me.btnFlashX1.Size = New System.Drawing.Size(75, 23)
        Me.btnFlashX1.TabIndex = 8
        Me.btnFlashX1.Text = "Firm up"
        Me.btnFlashX1.UseVisualStyleBackColor = True
        '
        'btnCSx1
        '
        Me.btnCSx1.Location = New System.Drawing.Point(334, 43)
        Me.btnCSx1.Name = "btnCSx1"
        Me.btnCSx1.Size = New System.Drawing.Size(75, 23)
        Me.btnCSx1.TabIndex = 27
        Me.btnCSx1.Text = "checksum"
        Me.btnCSx1.UseVisualStyleBackColor = True
        '
        'txtFlashX1
        '
        Me.txtFlashX1.Location = New System.Drawing.Point(99, 45)
        Me.txtFlashX1.Name = "txtFlashX1"
        Me.txtFlashX1.ReadOnly = True
        Me.txtFlashX1.Size = New System.Drawing.Size(87, 19)
        Me.txtFlashX1.TabIndex = 14
        '
        'txtMOTx1
        '
        Me.txtMOTx1.AllowDrop = True
        Me.txtMOTx1.Location = New System.Drawing.Point(99, 18)
        Me.txtMOTx1.Name = "txtMOTx1"
        Me.txtMOTx1.ReadOnly = True
        Me.txtMOTx1.Size = New System.Drawing.Size(391, 19)
        Me.txtMOTx1.TabIndex = 15
        '
        'txtCS2x1
        '
        Me.txtCS2x1.Location = New System.Drawing.Point(415, 45)
        Me.txtCS2x1.Name = "txtCS2x1"
        Me.txtCS2x1.ReadOnly = True
        Me.txtCS2x1.Size = New System.Drawing.Size(75, 19)
        Me.txtCS2x1.TabIndex = 26
        '
        'txtCS0x1
        '
        Me.txtCS0x1.Location = New System.Drawing.Point(228, 45)
        Me.txtCS0x1.Name = "txtCS0x1"
        Me.txtCS0x1.Size = New System.Drawing.Size(47, 19)
        Me.txtCS0x1.TabIndex = 24
        Me.txtCS0x1.Text = "4000"
        '
        'btnX100MOTcompare
        '
        Me.btnX100MOTcompare.Location = New System.Drawing.Point(709, 630)
        Me.btnX100MOTcompare.Name = "btnX100MOTcompare"
        Me.btnX100MOTcompare.Size = New System.Drawing.Size(93, 23)
        Me.btnX100MOTcompare.TabIndex = 213
        Me.btnX100MOTcompare.Text = "X100 OS chk"
        Me.btnX100MOTcompare.UseVisualStyleBackColor = True
        '
        'txtMOTforCompare
        '
        Me.txtMOTforCompare.AllowDrop = True
        Me.txtMOTforCompare.Location = New System.Drawing.Point(709, 582)
        Me.txtMOTforCompare.Name = "txtMOTforCompare"
        Me.txtMOTforCompare.ReadOnly = True
        Me.txtMOTforCompare.Size = New System.Drawing.Size(306, 19)
        Me.txtMOTforCompare.TabIndex = 57
        Me.txtMOTforCompare.Visible = False
        '
        'btnMotArrange
        '
        Me.btnMotArrange.Location = New System.Drawing.Point(3, 481)
        Me.btnMotArrange.Name = "btnMotArrange"
        Me.btnMotArrange.Size = New System.Drawing.Size(56, 28)
        Me.btnMotArrange.TabIndex = 211
        Me.btnMotArrange.Text = """S..."","
        Me.btnMotArrange.UseVisualStyleBackColor = True
        Me.btnMotArrange.Visible = False
        '
        'btnROMx1
        '
        Me.btnROMx1.Location = New System.Drawing.Point(3, 452)
        Me.btnROMx1.Name = "btnROMx1"
        Me.btnROMx1.Size = New System.Drawing.Size(59, 23)
        Me.btnROMx1.TabIndex = 45
        Me.btnROMx1.Text = "X1 rom"
        Me.btnROMx1.UseVisualStyleBackColor = True
        '
        'grpRXcpu
        '
        Me.grpRXcpu.Controls.Add(Me.txtMOTcommentLong)
        Me.grpRXcpu.Controls.Add(Me.chkSkipCPUverCheck)
        Me.grpRXcpu.Controls.Add(Me.txtUSBvendorID)
        Me.grpRXcpu.Controls.Add(Me.btnClearHist)
        Me.grpRXcpu.Controls.Add(Me.cmbMOT113)
        Me.grpRXcpu.Controls.Add(Me.txtMotDspVer)
        Me.grpRXcpu.Controls.Add(Me.txtMOTcomment)
        Me.grpRXcpu.Controls.Add(Me.txtMOTver)
        Me.grpRXcpu.Controls.Add(Me.txtMOTmodel)
        Me.grpRXcpu.Controls.Add(Me.btnOpenMOT)
        Me.grpRXcpu.Controls.Add(Me.btnFlash)
        Me.grpRXcpu.Controls.Add(Me.txtFlash)
        Me.grpRXcpu.Controls.Add(Me.txtMOT113)
        Me.grpRXcpu.Controls.Add(Me.txtCS1)
        Me.grpRXcpu.Controls.Add(Me.chkSkipFont)
        Me.grpRXcpu.Controls.Add(Me.btnCS)
        Me.grpRXcpu.Controls.Add(Me.chkSkipModel)
        Me.grpRXcpu.Controls.Add(Me.txtCS2)
        Me.grpRXcpu.Controls.Add(Me.txtCS0)
        Me.grpRXcpu.Controls.Add(Me.chkOS)
        Me.grpRXcpu.Location = New System.Drawing.Point(97, 71)
        Me.grpRXcpu.Name = "grpRXcpu"
        Me.grpRXcpu.Size = New System.Drawing.Size(943, 95)
        Me.grpRXcpu.TabIndex = 39
        Me.grpRXcpu.TabStop = False
        Me.grpRXcpu.Text = "S7x/BU7xD/M6x/BU6x/DC15*/DC46*/X100/X82"
        '
        'txtMOTcommentLong
        '
        Me.txtMOTcommentLong.Location = New System.Drawing.Point(590, 71)
        Me.txtMOTcommentLong.Name = "txtMOTcommentLong"
        Me.txtMOTcommentLong.ReadOnly = True
        Me.txtMOTcommentLong.Size = New System.Drawing.Size(279, 19)
        Me.txtMOTcommentLong.TabIndex = 254
        '
        'chkSkipCPUverCheck
        '
        Me.chkSkipCPUverCheck.AutoSize = True
        Me.chkSkipCPUverCheck.Location = New System.Drawing.Point(24, 70)
        Me.chkSkipCPUverCheck.Name = "chkSkipCPUverCheck"
        Me.chkSkipCPUverCheck.Size = New System.Drawing.Size(70, 16)
        Me.chkSkipCPUverCheck.TabIndex = 253
        Me.chkSkipCPUverCheck.Text = "Skip Ver."
        Me.chkSkipCPUverCheck.UseVisualStyleBackColor = True
        '
        'txtUSBvendorID
        '
        Me.txtUSBvendorID.Location = New System.Drawing.Point(228, 70)
        Me.txtUSBvendorID.Name = "txtUSBvendorID"
        Me.txtUSBvendorID.ReadOnly = True
        Me.txtUSBvendorID.Size = New System.Drawing.Size(89, 19)
        Me.txtUSBvendorID.TabIndex = 215
        '
        'btnClearHist
        '
        Me.btnClearHist.Location = New System.Drawing.Point(857, 14)
        Me.btnClearHist.Name = "btnClearHist"
        Me.btnClearHist.Size = New System.Drawing.Size(72, 23)
        Me.btnClearHist.TabIndex = 214
        Me.btnClearHist.Text = "Clear hist."
        Me.btnClearHist.UseVisualStyleBackColor = True
        '
        'cmbMOT113
        '
        Me.cmbMOT113.AllowDrop = True
        Me.cmbMOT113.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMOT113.FormattingEnabled = True
        Me.cmbMOT113.Location = New System.Drawing.Point(99, 16)
        Me.cmbMOT113.Name = "cmbMOT113"
        Me.cmbMOT113.Size = New System.Drawing.Size(752, 20)
        Me.cmbMOT113.TabIndex = 214
        '
        'txtMotDspVer
        '
        Me.txtMotDspVer.BackColor = System.Drawing.SystemColors.Control
        Me.txtMotDspVer.Location = New System.Drawing.Point(840, 45)
        Me.txtMotDspVer.Name = "txtMotDspVer"
        Me.txtMotDspVer.ReadOnly = True
        Me.txtMotDspVer.Size = New System.Drawing.Size(89, 19)
        Me.txtMotDspVer.TabIndex = 56
        '
        'txtMOTcomment
        '
        Me.txtMOTcomment.Location = New System.Drawing.Point(737, 46)
        Me.txtMOTcomment.Name = "txtMOTcomment"
        Me.txtMOTcomment.ReadOnly = True
        Me.txtMOTcomment.Size = New System.Drawing.Size(97, 19)
        Me.txtMOTcomment.TabIndex = 32
        '
        'txtMOTver
        '
        Me.txtMOTver.Location = New System.Drawing.Point(634, 46)
        Me.txtMOTver.Name = "txtMOTver"
        Me.txtMOTver.ReadOnly = True
        Me.txtMOTver.Size = New System.Drawing.Size(97, 19)
        Me.txtMOTver.TabIndex = 31
        '
        'txtMOTmodel
        '
        Me.txtMOTmodel.Location = New System.Drawing.Point(539, 46)
        Me.txtMOTmodel.Name = "txtMOTmodel"
        Me.txtMOTmodel.ReadOnly = True
        Me.txtMOTmodel.Size = New System.Drawing.Size(89, 19)
        Me.txtMOTmodel.TabIndex = 30
        '
        'btnDebug
        '
        Me.btnDebug.Location = New System.Drawing.Point(1058, 140)
        Me.btnDebug.Name = "btnDebug"
        Me.btnDebug.Size = New System.Drawing.Size(75, 23)
        Me.btnDebug.TabIndex = 38
        Me.btnDebug.Text = "Debug"
        Me.btnDebug.UseVisualStyleBackColor = True
        Me.btnDebug.Visible = False
        '
        'btnFront
        '
        Me.btnFront.Location = New System.Drawing.Point(1058, 112)
        Me.btnFront.Name = "btnFront"
        Me.btnFront.Size = New System.Drawing.Size(75, 23)
        Me.btnFront.TabIndex = 37
        Me.btnFront.Text = "Front"
        Me.btnFront.UseVisualStyleBackColor = True
        Me.btnFront.Visible = False
        '
        'btnROM
        '
        Me.btnROM.Location = New System.Drawing.Point(3, 426)
        Me.btnROM.Name = "btnROM"
        Me.btnROM.Size = New System.Drawing.Size(59, 23)
        Me.btnROM.TabIndex = 29
        Me.btnROM.Text = "ROM"
        Me.btnROM.UseVisualStyleBackColor = True
        '
        'txtROM
        '
        Me.txtROM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtROM.Location = New System.Drawing.Point(68, 426)
        Me.txtROM.Multiline = True
        Me.txtROM.Name = "txtROM"
        Me.txtROM.ReadOnly = True
        Me.txtROM.Size = New System.Drawing.Size(631, 227)
        Me.txtROM.TabIndex = 28
        '
        'TabPageCommand
        '
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable19)
        Me.TabPageCommand.Controls.Add(Me.txtVariable19)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable18)
        Me.TabPageCommand.Controls.Add(Me.txtVariable18)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable17)
        Me.TabPageCommand.Controls.Add(Me.txtVariable17)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable16)
        Me.TabPageCommand.Controls.Add(Me.txtVariable16)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable15)
        Me.TabPageCommand.Controls.Add(Me.txtVariable15)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable14)
        Me.TabPageCommand.Controls.Add(Me.txtVariable14)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable13)
        Me.TabPageCommand.Controls.Add(Me.txtVariable13)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable12)
        Me.TabPageCommand.Controls.Add(Me.txtVariable12)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable11)
        Me.TabPageCommand.Controls.Add(Me.txtVariable11)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable10)
        Me.TabPageCommand.Controls.Add(Me.txtVariable10)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable9)
        Me.TabPageCommand.Controls.Add(Me.txtVariable9)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable8)
    End Sub


End Class
