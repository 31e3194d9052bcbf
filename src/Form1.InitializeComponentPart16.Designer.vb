Partial Class Form1
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart16()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.chkTest26Lpow265.UseVisualStyleBackColor = True
        '
        'chkTest26Mpow265
        '
        Me.chkTest26Mpow265.AutoSize = True
        Me.chkTest26Mpow265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkTest26Mpow265.Location = New System.Drawing.Point(18, 283)
        Me.chkTest26Mpow265.Name = "chkTest26Mpow265"
        Me.chkTest26Mpow265.Size = New System.Drawing.Size(89, 16)
        Me.chkTest26Mpow265.TabIndex = 610
        Me.chkTest26Mpow265.Text = "265M M Pow"
        Me.chkTest26Mpow265.UseVisualStyleBackColor = True
        '
        'txtTest26Freq275
        '
        Me.txtTest26Freq275.ForeColor = System.Drawing.Color.Red
        Me.txtTest26Freq275.Location = New System.Drawing.Point(329, 24)
        Me.txtTest26Freq275.Name = "txtTest26Freq275"
        Me.txtTest26Freq275.Size = New System.Drawing.Size(71, 19)
        Me.txtTest26Freq275.TabIndex = 607
        Me.txtTest26Freq275.Text = "275.00000"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.ForeColor = System.Drawing.Color.Red
        Me.Label129.Location = New System.Drawing.Point(404, 27)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(27, 12)
        Me.Label129.TabIndex = 608
        Me.Label129.Text = "MHz"
        '
        'txtTest26Freq265
        '
        Me.txtTest26Freq265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTest26Freq265.Location = New System.Drawing.Point(223, 24)
        Me.txtTest26Freq265.Name = "txtTest26Freq265"
        Me.txtTest26Freq265.Size = New System.Drawing.Size(71, 19)
        Me.txtTest26Freq265.TabIndex = 605
        Me.txtTest26Freq265.Text = "265.00000"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label139.Location = New System.Drawing.Point(298, 27)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(27, 12)
        Me.Label139.TabIndex = 606
        Me.Label139.Text = "MHz"
        '
        'txtTest26Freq255
        '
        Me.txtTest26Freq255.ForeColor = System.Drawing.Color.Blue
        Me.txtTest26Freq255.Location = New System.Drawing.Point(117, 24)
        Me.txtTest26Freq255.Name = "txtTest26Freq255"
        Me.txtTest26Freq255.Size = New System.Drawing.Size(71, 19)
        Me.txtTest26Freq255.TabIndex = 603
        Me.txtTest26Freq255.Text = "255.00000"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.ForeColor = System.Drawing.Color.Blue
        Me.Label138.Location = New System.Drawing.Point(190, 27)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(27, 12)
        Me.Label138.TabIndex = 604
        Me.Label138.Text = "MHz"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(556, 83)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(55, 23)
        Me.Button3.TabIndex = 172
        Me.Button3.Text = "NG chk"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(154, 51)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(55, 23)
        Me.Button4.TabIndex = 171
        Me.Button4.Text = "NG chk"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'lblAutoSave26
        '
        Me.lblAutoSave26.AutoSize = True
        Me.lblAutoSave26.Location = New System.Drawing.Point(32, 24)
        Me.lblAutoSave26.Name = "lblAutoSave26"
        Me.lblAutoSave26.Size = New System.Drawing.Size(57, 12)
        Me.lblAutoSave26.TabIndex = 170
        Me.lblAutoSave26.Text = "Auto save"
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(316, 362)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(17, 12)
        Me.Label133.TabIndex = 145
        Me.Label133.Text = "-3"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(316, 337)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(17, 12)
        Me.Label134.TabIndex = 144
        Me.Label134.Text = "-1"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(316, 312)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(17, 12)
        Me.Label135.TabIndex = 143
        Me.Label135.Text = "+1"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(315, 288)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(17, 12)
        Me.Label136.TabIndex = 142
        Me.Label136.Text = "+3"
        '
        'txtTest26Minus3_260
        '
        Me.txtTest26Minus3_260.Location = New System.Drawing.Point(342, 359)
        Me.txtTest26Minus3_260.Name = "txtTest26Minus3_260"
        Me.txtTest26Minus3_260.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Minus3_260.TabIndex = 141
        '
        'txtTest26Minus1_260
        '
        Me.txtTest26Minus1_260.Location = New System.Drawing.Point(342, 334)
        Me.txtTest26Minus1_260.Name = "txtTest26Minus1_260"
        Me.txtTest26Minus1_260.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Minus1_260.TabIndex = 140
        '
        'txtTest26Plus3_260
        '
        Me.txtTest26Plus3_260.Location = New System.Drawing.Point(342, 285)
        Me.txtTest26Plus3_260.Name = "txtTest26Plus3_260"
        Me.txtTest26Plus3_260.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Plus3_260.TabIndex = 139
        '
        'txtTest26Plus1_260
        '
        Me.txtTest26Plus1_260.Location = New System.Drawing.Point(342, 308)
        Me.txtTest26Plus1_260.Name = "txtTest26Plus1_260"
        Me.txtTest26Plus1_260.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Plus1_260.TabIndex = 138
        '
        'chkAutoSave26
        '
        Me.chkAutoSave26.AutoSize = True
        Me.chkAutoSave26.Checked = True
        Me.chkAutoSave26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoSave26.Enabled = False
        Me.chkAutoSave26.Location = New System.Drawing.Point(14, 23)
        Me.chkAutoSave26.Name = "chkAutoSave26"
        Me.chkAutoSave26.Size = New System.Drawing.Size(15, 14)
        Me.chkAutoSave26.TabIndex = 130
        Me.chkAutoSave26.UseVisualStyleBackColor = True
        '
        'txtTest26Temp
        '
        Me.txtTest26Temp.Location = New System.Drawing.Point(137, 118)
        Me.txtTest26Temp.Name = "txtTest26Temp"
        Me.txtTest26Temp.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Temp.TabIndex = 129
        '
        'chkTest26Temp
        '
        Me.chkTest26Temp.AutoSize = True
        Me.chkTest26Temp.Location = New System.Drawing.Point(18, 118)
        Me.chkTest26Temp.Name = "chkTest26Temp"
        Me.chkTest26Temp.Size = New System.Drawing.Size(54, 16)
        Me.chkTest26Temp.TabIndex = 128
        Me.chkTest26Temp.Text = "Temp."
        Me.chkTest26Temp.UseVisualStyleBackColor = True
        '
        'txtTest26smt2
        '
        Me.txtTest26smt2.Location = New System.Drawing.Point(342, 162)
        Me.txtTest26smt2.Name = "txtTest26smt2"
        Me.txtTest26smt2.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26smt2.TabIndex = 127
        '
        'chkTest26smt2
        '
        Me.chkTest26smt2.AutoSize = True
        Me.chkTest26smt2.Location = New System.Drawing.Point(260, 162)
        Me.chkTest26smt2.Name = "chkTest26smt2"
        Me.chkTest26smt2.Size = New System.Drawing.Size(53, 16)
        Me.chkTest26smt2.TabIndex = 126
        Me.chkTest26smt2.Text = "SMT2"
        Me.chkTest26smt2.UseVisualStyleBackColor = True
        '
        'btnSel26TestEx
        '
        Me.btnSel26TestEx.Location = New System.Drawing.Point(486, 83)
        Me.btnSel26TestEx.Name = "btnSel26TestEx"
        Me.btnSel26TestEx.Size = New System.Drawing.Size(64, 23)
        Me.btnSel26TestEx.TabIndex = 125
        Me.btnSel26TestEx.Text = "Check"
        Me.btnSel26TestEx.UseVisualStyleBackColor = True
        '
        'btnSel26Test
        '
        Me.btnSel26Test.Location = New System.Drawing.Point(84, 52)
        Me.btnSel26Test.Name = "btnSel26Test"
        Me.btnSel26Test.Size = New System.Drawing.Size(64, 23)
        Me.btnSel26Test.TabIndex = 124
        Me.btnSel26Test.Text = "Check"
        Me.btnSel26Test.UseVisualStyleBackColor = True
        '
        'chkTest26_1KHz
        '
        Me.chkTest26_1KHz.AutoSize = True
        Me.chkTest26_1KHz.Location = New System.Drawing.Point(260, 212)
        Me.chkTest26_1KHz.Name = "chkTest26_1KHz"
        Me.chkTest26_1KHz.Size = New System.Drawing.Size(49, 16)
        Me.chkTest26_1KHz.TabIndex = 80
        Me.chkTest26_1KHz.Text = "1kHz"
        Me.chkTest26_1KHz.UseVisualStyleBackColor = True
        '
        'txtTest26BER255
        '
        Me.txtTest26BER255.Location = New System.Drawing.Point(137, 399)
        Me.txtTest26BER255.Name = "txtTest26BER255"
        Me.txtTest26BER255.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26BER255.TabIndex = 102
        '
        'chkTest26FskError260
        '
        Me.chkTest26FskError260.AutoSize = True
        Me.chkTest26FskError260.Location = New System.Drawing.Point(259, 265)
        Me.chkTest26FskError260.Name = "chkTest26FskError260"
        Me.chkTest26FskError260.Size = New System.Drawing.Size(74, 16)
        Me.chkTest26FskError260.TabIndex = 114
        Me.chkTest26FskError260.Text = "FskE 26.0"
        Me.chkTest26FskError260.UseVisualStyleBackColor = True
        '
        'txtTest26smt
        '
        Me.txtTest26smt.Location = New System.Drawing.Point(342, 137)
        Me.txtTest26smt.Name = "txtTest26smt"
        Me.txtTest26smt.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26smt.TabIndex = 89
        '
        'txtTest26FskError260
        '
        Me.txtTest26FskError260.Location = New System.Drawing.Point(342, 265)
        Me.txtTest26FskError260.Name = "txtTest26FskError260"
        Me.txtTest26FskError260.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26FskError260.TabIndex = 113
        '
        'txtTest26sql
        '
        Me.txtTest26sql.Location = New System.Drawing.Point(342, 115)
        Me.txtTest26sql.Name = "txtTest26sql"
        Me.txtTest26sql.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26sql.TabIndex = 88
        '
        'txtTest26_1KHz
        '
        Me.txtTest26_1KHz.Location = New System.Drawing.Point(342, 212)
        Me.txtTest26_1KHz.Name = "txtTest26_1KHz"
        Me.txtTest26_1KHz.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26_1KHz.TabIndex = 91
        '
        'txtTest26dev260
        '
        Me.txtTest26dev260.Location = New System.Drawing.Point(137, 474)
        Me.txtTest26dev260.Name = "txtTest26dev260"
        Me.txtTest26dev260.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26dev260.TabIndex = 86
        '
        'txtTest26Lpow255
        '
        Me.txtTest26Lpow255.Location = New System.Drawing.Point(137, 236)
        Me.txtTest26Lpow255.Name = "txtTest26Lpow255"
        Me.txtTest26Lpow255.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Lpow255.TabIndex = 85
        '
        'txtTest26Mpow255
        '
        Me.txtTest26Mpow255.Location = New System.Drawing.Point(137, 214)
        Me.txtTest26Mpow255.Name = "txtTest26Mpow255"
        Me.txtTest26Mpow255.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Mpow255.TabIndex = 84
        '
        'txtTest26Hpow255
        '
        Me.txtTest26Hpow255.Location = New System.Drawing.Point(137, 192)
        Me.txtTest26Hpow255.Name = "txtTest26Hpow255"
        Me.txtTest26Hpow255.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Hpow255.TabIndex = 83
        '
        'txtTest26Freq260
        '
        Me.txtTest26Freq260.Location = New System.Drawing.Point(137, 142)
        Me.txtTest26Freq260.Name = "txtTest26Freq260"
        Me.txtTest26Freq260.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Freq260.TabIndex = 82
        '
        'chkTest26BER255
        '
        Me.chkTest26BER255.AutoSize = True
        Me.chkTest26BER255.ForeColor = System.Drawing.Color.Blue
        Me.chkTest26BER255.Location = New System.Drawing.Point(18, 399)
        Me.chkTest26BER255.Name = "chkTest26BER255"
        Me.chkTest26BER255.Size = New System.Drawing.Size(78, 16)
        Me.chkTest26BER255.TabIndex = 81
        Me.chkTest26BER255.Text = "255M BER"
        Me.chkTest26BER255.UseVisualStyleBackColor = True
        '
        'chkTest26smt
        '
        Me.chkTest26smt.AutoSize = True
        Me.chkTest26smt.Location = New System.Drawing.Point(260, 137)
        Me.chkTest26smt.Name = "chkTest26smt"
        Me.chkTest26smt.Size = New System.Drawing.Size(47, 16)
        Me.chkTest26smt.TabIndex = 78
        Me.chkTest26smt.Text = "SMT"
        Me.chkTest26smt.UseVisualStyleBackColor = True
        '
        'btnTest26
        '
        Me.btnTest26.Location = New System.Drawing.Point(14, 50)
        Me.btnTest26.Name = "btnTest26"
        Me.btnTest26.Size = New System.Drawing.Size(64, 23)
        Me.btnTest26.TabIndex = 51
        Me.btnTest26.Text = "Test"
        Me.btnTest26.UseVisualStyleBackColor = True
        '
        'chkTest26sql
        '
        Me.chkTest26sql.AutoSize = True
        Me.chkTest26sql.Location = New System.Drawing.Point(260, 115)
        Me.chkTest26sql.Name = "chkTest26sql"
        Me.chkTest26sql.Size = New System.Drawing.Size(45, 16)
        Me.chkTest26sql.TabIndex = 77
        Me.chkTest26sql.Text = "SQL"
        Me.chkTest26sql.UseVisualStyleBackColor = True
        '
        'chkTest26Freq260
        '
        Me.chkTest26Freq260.AutoSize = True
        Me.chkTest26Freq260.Location = New System.Drawing.Point(18, 142)
        Me.chkTest26Freq260.Name = "chkTest26Freq260"
        Me.chkTest26Freq260.Size = New System.Drawing.Size(84, 16)
        Me.chkTest26Freq260.TabIndex = 71
        Me.chkTest26Freq260.Text = "Freq(26.0M)"
        Me.chkTest26Freq260.UseVisualStyleBackColor = True
        '
        'chkTest26dev260
        '
        Me.chkTest26dev260.AutoSize = True
        Me.chkTest26dev260.Location = New System.Drawing.Point(18, 477)
        Me.chkTest26dev260.Name = "chkTest26dev260"
        Me.chkTest26dev260.Size = New System.Drawing.Size(84, 16)
        Me.chkTest26dev260.TabIndex = 75
        Me.chkTest26dev260.Text = "DEV(26.0M)"
        Me.chkTest26dev260.UseVisualStyleBackColor = True
        '
        'chkTest26Hpow255
        '
        Me.chkTest26Hpow255.AutoSize = True
        Me.chkTest26Hpow255.ForeColor = System.Drawing.Color.Blue
        Me.chkTest26Hpow255.Location = New System.Drawing.Point(18, 192)
        Me.chkTest26Hpow255.Name = "chkTest26Hpow255"
        Me.chkTest26Hpow255.Size = New System.Drawing.Size(88, 16)
        Me.chkTest26Hpow255.TabIndex = 72
        Me.chkTest26Hpow255.Text = "255M H Pow"
        Me.chkTest26Hpow255.UseVisualStyleBackColor = True
        '
        'chkTest26Lpow255
        '
        Me.chkTest26Lpow255.AutoSize = True
        Me.chkTest26Lpow255.ForeColor = System.Drawing.Color.Blue
        Me.chkTest26Lpow255.Location = New System.Drawing.Point(18, 236)
        Me.chkTest26Lpow255.Name = "chkTest26Lpow255"
        Me.chkTest26Lpow255.Size = New System.Drawing.Size(86, 16)
        Me.chkTest26Lpow255.TabIndex = 74
        Me.chkTest26Lpow255.Text = "255M L Pow"
        Me.chkTest26Lpow255.UseVisualStyleBackColor = True
        '
        'chkTest26Mpow255
        '
        Me.chkTest26Mpow255.AutoSize = True
        Me.chkTest26Mpow255.ForeColor = System.Drawing.Color.Blue
        Me.chkTest26Mpow255.Location = New System.Drawing.Point(18, 214)
        Me.chkTest26Mpow255.Name = "chkTest26Mpow255"
        Me.chkTest26Mpow255.Size = New System.Drawing.Size(89, 16)
        Me.chkTest26Mpow255.TabIndex = 73
        Me.chkTest26Mpow255.Text = "255M M Pow"
        Me.chkTest26Mpow255.UseVisualStyleBackColor = True
        '
        'chkNoAG
        '
        Me.chkNoAG.AutoSize = True
        Me.chkNoAG.Location = New System.Drawing.Point(12, 364)
        Me.chkNoAG.Name = "chkNoAG"
        Me.chkNoAG.Size = New System.Drawing.Size(59, 16)
        Me.chkNoAG.TabIndex = 248
        Me.chkNoAG.Text = "AGなし"
        Me.chkNoAG.UseVisualStyleBackColor = True
        '
        'lblHScommPort
        '
        Me.lblHScommPort.AutoSize = True
        Me.lblHScommPort.Location = New System.Drawing.Point(6, 419)
        Me.lblHScommPort.Name = "lblHScommPort"
        Me.lblHScommPort.Size = New System.Drawing.Size(73, 12)
        Me.lblHScommPort.TabIndex = 207
        Me.lblHScommPort.Text = "HS COM port"
        '
        'cmbCommBT
        '
        Me.cmbCommBT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCommBT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCommBT.FormattingEnabled = True
        Me.cmbCommBT.Location = New System.Drawing.Point(7, 434)
        Me.cmbCommBT.Name = "cmbCommBT"
        Me.cmbCommBT.Size = New System.Drawing.Size(75, 20)
        Me.cmbCommBT.Sorted = True
        Me.cmbCommBT.TabIndex = 206
        '
        'btnBtVoice
        '
        Me.btnBtVoice.Location = New System.Drawing.Point(4, 590)
        Me.btnBtVoice.Name = "btnBtVoice"
        Me.btnBtVoice.Size = New System.Drawing.Size(84, 28)
        Me.btnBtVoice.TabIndex = 201
        Me.btnBtVoice.Text = "BT音(0～63)"
        Me.btnBtVoice.UseVisualStyleBackColor = True
        Me.btnBtVoice.Visible = False
        '
        'txtBtVoiceNumber
        '
        Me.txtBtVoiceNumber.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBtVoiceNumber.Location = New System.Drawing.Point(7, 556)
        Me.txtBtVoiceNumber.MaxLength = 0
        Me.txtBtVoiceNumber.Name = "txtBtVoiceNumber"
        Me.txtBtVoiceNumber.Size = New System.Drawing.Size(79, 28)
        Me.txtBtVoiceNumber.TabIndex = 200
        Me.txtBtVoiceNumber.Visible = False
        '
        'chkTailOnly
        '
        Me.chkTailOnly.AutoSize = True
        Me.chkTailOnly.Location = New System.Drawing.Point(12, 197)
        Me.chkTailOnly.Name = "chkTailOnly"
        Me.chkTailOnly.Size = New System.Drawing.Size(67, 16)
        Me.chkTailOnly.TabIndex = 51
        Me.chkTailOnly.Text = "tail Only"
        Me.chkTailOnly.UseVisualStyleBackColor = True
        Me.chkTailOnly.Visible = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(54, 12)
        Me.Label37.TabIndex = 189
        Me.Label37.Text = "COM port"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 66)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(83, 12)
        Me.Label38.TabIndex = 190
        Me.Label38.Text = "baud rate (bps)"
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'chkEMS87
        '
        Me.chkEMS87.AutoSize = True
        Me.chkEMS87.Enabled = False
        Me.chkEMS87.Location = New System.Drawing.Point(12, 382)
        Me.chkEMS87.Name = "chkEMS87"
        Me.chkEMS87.Size = New System.Drawing.Size(59, 16)
        Me.chkEMS87.TabIndex = 208
        Me.chkEMS87.Text = "EMS87"
        Me.chkEMS87.UseVisualStyleBackColor = True
        '
        'chkVoice
        '
        Me.chkVoice.AutoSize = True
        Me.chkVoice.Location = New System.Drawing.Point(12, 534)
        Me.chkVoice.Name = "chkVoice"
        Me.chkVoice.Size = New System.Drawing.Size(48, 16)
        Me.chkVoice.TabIndex = 209
        Me.chkVoice.Text = "音声"
        Me.chkVoice.UseVisualStyleBackColor = True
        Me.chkVoice.Visible = False
        '
        'grpCommSettings
        '
        Me.grpCommSettings.Controls.Add(Me.chkNoAG)
        Me.grpCommSettings.Controls.Add(Me.btn232C)
        Me.grpCommSettings.Controls.Add(Me.btnERW7)
        Me.grpCommSettings.Controls.Add(Me.btnPlus4)
        Me.grpCommSettings.Controls.Add(Me.btn0822cvc)
        Me.grpCommSettings.Controls.Add(Me.Label37)
        Me.grpCommSettings.Controls.Add(Me.chkVoice)
        Me.grpCommSettings.Controls.Add(Me.cmbCommBT)
        Me.grpCommSettings.Controls.Add(Me.chkEMS87)
        Me.grpCommSettings.Controls.Add(Me.lblHScommPort)
        Me.grpCommSettings.Controls.Add(Me.Label38)
        Me.grpCommSettings.Controls.Add(Me.cmbComm1)
        Me.grpCommSettings.Controls.Add(Me.chkEcho)
        Me.grpCommSettings.Controls.Add(Me.chkTailOnly)
        Me.grpCommSettings.Controls.Add(Me.cmbBaud)
        Me.grpCommSettings.Controls.Add(Me.chkCrLf)
        Me.grpCommSettings.Controls.Add(Me.btnBtVoice)
        Me.grpCommSettings.Controls.Add(Me.txtBtVoiceNumber)
        Me.grpCommSettings.Controls.Add(Me.chkNoCr)
        Me.grpCommSettings.Location = New System.Drawing.Point(1253, 42)
        Me.grpCommSettings.Name = "grpCommSettings"
        Me.grpCommSettings.Size = New System.Drawing.Size(92, 641)
        Me.grpCommSettings.TabIndex = 210
        Me.grpCommSettings.TabStop = False
        '
        'btn232C
        '
        Me.btn232C.Location = New System.Drawing.Point(16, 272)
        Me.btn232C.Name = "btn232C"
        Me.btn232C.Size = New System.Drawing.Size(56, 28)
        Me.btn232C.TabIndex = 212
        Me.btn232C.Text = "2332C"
        Me.btn232C.UseVisualStyleBackColor = True
        Me.btn232C.Visible = False
        '
        'btnERW7
        '
        Me.btnERW7.Location = New System.Drawing.Point(16, 238)
        Me.btnERW7.Name = "btnERW7"
        Me.btnERW7.Size = New System.Drawing.Size(56, 28)
        Me.btnERW7.TabIndex = 211
        Me.btnERW7.Text = "ERW7"
        Me.btnERW7.UseVisualStyleBackColor = True
        Me.btnERW7.Visible = False
        '
        'btnPlus4
        '
        Me.btnPlus4.Location = New System.Drawing.Point(16, 306)
        Me.btnPlus4.Name = "btnPlus4"
        Me.btnPlus4.Size = New System.Drawing.Size(56, 28)
        Me.btnPlus4.TabIndex = 210
        Me.btnPlus4.Text = "++++"
        Me.btnPlus4.UseVisualStyleBackColor = True
        '
        'btn0822cvc
        '
        Me.btn0822cvc.Location = New System.Drawing.Point(11, 469)
        Me.btn0822cvc.Name = "btn0822cvc"
        Me.btn0822cvc.Size = New System.Drawing.Size(71, 44)
        Me.btn0822cvc.TabIndex = 158
        Me.btn0822cvc.Text = "8/22 CVC"
        Me.btn0822cvc.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 711)
        Me.Controls.Add(Me.grpCommSettings)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.grpBlock.ResumeLayout(False)
        Me.grpBlock.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageFirmware.ResumeLayout(False)
        Me.TabPageFirmware.PerformLayout()
        Me.grpDSP.ResumeLayout(False)
        Me.grpDSP.PerformLayout()
        Me.grpSerialCSM.ResumeLayout(False)
        Me.grpSerialCSM.PerformLayout()
        Me.grpVersionRead.ResumeLayout(False)
        Me.grpVersionRead.PerformLayout()
        Me.grpDPX1X2.ResumeLayout(False)
        Me.grpDPX1X2.PerformLayout()
        Me.grpRXcpu.ResumeLayout(False)
        Me.grpRXcpu.PerformLayout()
        Me.TabPageCommand.ResumeLayout(False)
        Me.TabPageCommand.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageAdjTest.ResumeLayout(False)
        Me.TabPageAdjTest.PerformLayout()
        Me.grpTexio.ResumeLayout(False)
        Me.grpTexio.PerformLayout()
        Me.grpModel.ResumeLayout(False)
        Me.grpModel.PerformLayout()
        Me.grpTest.ResumeLayout(False)
        Me.grpTest.PerformLayout()
        Me.grpAdj.ResumeLayout(False)
        Me.grpAdj.PerformLayout()
        Me.TabPageDataTest.ResumeLayout(False)
        Me.TabPageDataTest.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPageSound.ResumeLayout(False)
        Me.TabPageSound.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox56.PerformLayout()
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox57.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox58.PerformLayout()
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox54.PerformLayout()
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox53.PerformLayout()
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPageBluetooth.ResumeLayout(False)
        Me.TabPageBluetooth.PerformLayout()
        Me.grpHFrewriteModel.ResumeLayout(False)
        Me.grpHFrewriteModel.PerformLayout()
        Me.TabPageNote.ResumeLayout(False)
        Me.TabPageNote.PerformLayout()
        Me.TabPageIO.ResumeLayout(False)
        Me.TabPageIO.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPageSense.ResumeLayout(False)
        Me.TabPageSense.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPageX100adjust.ResumeLayout(False)
        Me.TabPageX100adjust.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPageBeken.ResumeLayout(False)
        Me.TabPageBeken.PerformLayout()
        Me.TabPageBeken2.ResumeLayout(False)
        Me.TabPageBeken2.PerformLayout()
        Me.TabPageForOre.ResumeLayout(False)
        Me.TabPageForOre.PerformLayout()
        Me.TabPageX82.ResumeLayout(False)
        Me.TabPageX82.PerformLayout()
        Me.grp82sense.ResumeLayout(False)
        Me.grp82sense.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPageALT26.ResumeLayout(False)
        Me.grpAdj26.ResumeLayout(False)
        Me.grpAdj26.PerformLayout()
        Me.grpTest26.ResumeLayout(False)
        Me.grpTest26.PerformLayout()
        Me.grpCommSettings.ResumeLayout(False)
        Me.grpCommSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
