Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Me.Label25.Size = New System.Drawing.Size(23, 12)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "025"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 301)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 12)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "016"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 92)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 12)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "005"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 320)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 12)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "017"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 111)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 12)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "006"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 339)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(23, 12)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "018"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(4, 130)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(23, 12)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "007"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(4, 358)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(23, 12)
        Me.Label32.TabIndex = 33
        Me.Label32.Text = "019"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(4, 149)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(23, 12)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "008"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(4, 377)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 12)
        Me.Label34.TabIndex = 34
        Me.Label34.Text = "020"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 168)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 12)
        Me.Label35.TabIndex = 33
        Me.Label35.Text = "009"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 187)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 12)
        Me.Label36.TabIndex = 34
        Me.Label36.Text = "010"
        '
        'TabPageBluetooth
        '
        Me.TabPageBluetooth.Controls.Add(Me.btnEME80BS)
        Me.TabPageBluetooth.Controls.Add(Me.btnEME80WS)
        Me.TabPageBluetooth.Controls.Add(Me.btnDJDPS72W)
        Me.TabPageBluetooth.Controls.Add(Me.btnEME90WNC)
        Me.TabPageBluetooth.Controls.Add(Me.chkSIO4baudRate)
        Me.TabPageBluetooth.Controls.Add(Me.btnDRDPM62W)
        Me.TabPageBluetooth.Controls.Add(Me.btnEnableEMxButton)
        Me.TabPageBluetooth.Controls.Add(Me.btnClearHFnameM62S72W)
        Me.TabPageBluetooth.Controls.Add(Me.btnReadHFnameM62S72W)
        Me.TabPageBluetooth.Controls.Add(Me.txtHFnameM62S72W)
        Me.TabPageBluetooth.Controls.Add(Me.btnWriteHFnameM62S72W)
        Me.TabPageBluetooth.Controls.Add(Me.grpHFrewriteModel)
        Me.TabPageBluetooth.Controls.Add(Me.btnRegExTest)
        Me.TabPageBluetooth.Controls.Add(Me.btnResetHFnameDSP48)
        Me.TabPageBluetooth.Controls.Add(Me.btnWriteHFnameDSP48)
        Me.TabPageBluetooth.Controls.Add(Me.btnReadHFnameDSP48)
        Me.TabPageBluetooth.Controls.Add(Me.lblDSP48)
        Me.TabPageBluetooth.Controls.Add(Me.txtDSP48)
        Me.TabPageBluetooth.Controls.Add(Me.btnEMS87WNC)
        Me.TabPageBluetooth.Controls.Add(Me.btnEMS938W)
        Me.TabPageBluetooth.Controls.Add(Me.chk83W9dB)
        Me.TabPageBluetooth.Controls.Add(Me.Button2)
        Me.TabPageBluetooth.Controls.Add(Me.chkModelNameAndSerialNumber)
        Me.TabPageBluetooth.Controls.Add(Me.btnClearHFname)
        Me.TabPageBluetooth.Controls.Add(Me.btnEMS87BNC)
        Me.TabPageBluetooth.Controls.Add(Me.btnEMS87W)
        Me.TabPageBluetooth.Controls.Add(Me.btnReadHFname)
        Me.TabPageBluetooth.Controls.Add(Me.txtHFname)
        Me.TabPageBluetooth.Controls.Add(Me.chkIgnore2442BC)
        Me.TabPageBluetooth.Controls.Add(Me.btnWriteHFname)
        Me.TabPageBluetooth.Controls.Add(Me.btnEME83W)
        Me.TabPageBluetooth.Controls.Add(Me.btnRescueEME80)
        Me.TabPageBluetooth.Controls.Add(Me.txtConfirmEMS87cmd)
        Me.TabPageBluetooth.Controls.Add(Me.btnRestart)
        Me.TabPageBluetooth.Controls.Add(Me.btnVerifyPsrFile1)
        Me.TabPageBluetooth.Controls.Add(Me.btnVerifyPsrFile0)
        Me.TabPageBluetooth.Controls.Add(Me.btnCmd31)
        Me.TabPageBluetooth.Controls.Add(Me.txtCmd31)
        Me.TabPageBluetooth.Controls.Add(Me.cmbBTvox)
        Me.TabPageBluetooth.Controls.Add(Me.Label43)
        Me.TabPageBluetooth.Controls.Add(Me.btnOpenPsrFile1)
        Me.TabPageBluetooth.Controls.Add(Me.btnOpenPsrFile0)
        Me.TabPageBluetooth.Controls.Add(Me.btnWritePsrFile1)
        Me.TabPageBluetooth.Controls.Add(Me.txtPsrFile1)
        Me.TabPageBluetooth.Controls.Add(Me.btnWritePsrFile0)
        Me.TabPageBluetooth.Controls.Add(Me.txtPsrFile0)
        Me.TabPageBluetooth.Controls.Add(Me.btnEMS87B)
        Me.TabPageBluetooth.Controls.Add(Me.btnEME80W)
        Me.TabPageBluetooth.Controls.Add(Me.btnEME80)
        Me.TabPageBluetooth.Controls.Add(Me.btnCmd30)
        Me.TabPageBluetooth.Controls.Add(Me.txtCmd30)
        Me.TabPageBluetooth.Controls.Add(Me.txtRes2)
        Me.TabPageBluetooth.Controls.Add(Me.btnCmd29)
        Me.TabPageBluetooth.Controls.Add(Me.txtCmd29)
        Me.TabPageBluetooth.Controls.Add(Me.btnCmd28)
        Me.TabPageBluetooth.Controls.Add(Me.txtCmd28)
        Me.TabPageBluetooth.Controls.Add(Me.btnCmd27)
        Me.TabPageBluetooth.Controls.Add(Me.txtCmd27)
        Me.TabPageBluetooth.Controls.Add(Me.chkTest)
        Me.TabPageBluetooth.Controls.Add(Me.cmbBTchan)
        Me.TabPageBluetooth.Controls.Add(Me.btnWriteChan)
        Me.TabPageBluetooth.Controls.Add(Me.btnReadChan)
        Me.TabPageBluetooth.Controls.Add(Me.btnBTportReset)
        Me.TabPageBluetooth.Controls.Add(Me.btnBTserialSaveFile)
        Me.TabPageBluetooth.Controls.Add(Me.txtBTserialSaveFile)
        Me.TabPageBluetooth.Controls.Add(Me.txtBTserial)
        Me.TabPageBluetooth.Controls.Add(Me.btnBTserialSave)
        Me.TabPageBluetooth.Controls.Add(Me.btnHSbtClear)
        Me.TabPageBluetooth.Controls.Add(Me.btnWriteVoxThresh)
        Me.TabPageBluetooth.Controls.Add(Me.btnReadVoxThresh)
        Me.TabPageBluetooth.Controls.Add(Me.txtVoxThresh)
        Me.TabPageBluetooth.Controls.Add(Me.btnBTvox)
        Me.TabPageBluetooth.Controls.Add(Me.btnBTcb)
        Me.TabPageBluetooth.Controls.Add(Me.btnBTpairing)
        Me.TabPageBluetooth.Controls.Add(Me.lblBTbatt)
        Me.TabPageBluetooth.Controls.Add(Me.lblBTpowerKey)
        Me.TabPageBluetooth.Controls.Add(Me.lblBTptt)
        Me.TabPageBluetooth.Controls.Add(Me.txtBTreply)
        Me.TabPageBluetooth.Controls.Add(Me.lblBTdansen)
        Me.TabPageBluetooth.Controls.Add(Me.lblBTdn)
        Me.TabPageBluetooth.Controls.Add(Me.lblBTup)
        Me.TabPageBluetooth.Controls.Add(Me.btnBTstart)
        Me.TabPageBluetooth.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBluetooth.Name = "TabPageBluetooth"
        Me.TabPageBluetooth.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageBluetooth.TabIndex = 7
        Me.TabPageBluetooth.Text = "Bluetooth"
        Me.TabPageBluetooth.UseVisualStyleBackColor = True
        '
        'btnEME80BS
        '
        Me.btnEME80BS.BackColor = System.Drawing.Color.Transparent
        Me.btnEME80BS.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEME80BS.Location = New System.Drawing.Point(278, 293)
        Me.btnEME80BS.Name = "btnEME80BS"
        Me.btnEME80BS.Size = New System.Drawing.Size(137, 49)
        Me.btnEME80BS.TabIndex = 272
        Me.btnEME80BS.Text = "EME80BS"
        Me.btnEME80BS.UseVisualStyleBackColor = False
        '
        'btnEME80WS
        '
        Me.btnEME80WS.BackColor = System.Drawing.Color.Transparent
        Me.btnEME80WS.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEME80WS.Location = New System.Drawing.Point(876, 133)
        Me.btnEME80WS.Name = "btnEME80WS"
        Me.btnEME80WS.Size = New System.Drawing.Size(127, 49)
        Me.btnEME80WS.TabIndex = 271
        Me.btnEME80WS.Text = "EME80WS"
        Me.btnEME80WS.UseVisualStyleBackColor = False
        '
        'btnDJDPS72W
        '
        Me.btnDJDPS72W.BackColor = System.Drawing.Color.Transparent
        Me.btnDJDPS72W.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDJDPS72W.Location = New System.Drawing.Point(1009, 243)
        Me.btnDJDPS72W.Name = "btnDJDPS72W"
        Me.btnDJDPS72W.Size = New System.Drawing.Size(156, 49)
        Me.btnDJDPS72W.TabIndex = 270
        Me.btnDJDPS72W.Text = "DJDPS72W"
        Me.btnDJDPS72W.UseVisualStyleBackColor = False
        '
        'btnEME90WNC
        '
        Me.btnEME90WNC.BackColor = System.Drawing.Color.Transparent
        Me.btnEME90WNC.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEME90WNC.Location = New System.Drawing.Point(1009, 188)
        Me.btnEME90WNC.Name = "btnEME90WNC"
        Me.btnEME90WNC.Size = New System.Drawing.Size(156, 49)
        Me.btnEME90WNC.TabIndex = 269
        Me.btnEME90WNC.Text = "EME90WNC"
        Me.btnEME90WNC.UseVisualStyleBackColor = False
        '
        'chkSIO4baudRate
        '
        Me.chkSIO4baudRate.AutoSize = True
        Me.chkSIO4baudRate.Enabled = False
        Me.chkSIO4baudRate.Location = New System.Drawing.Point(1010, 351)
        Me.chkSIO4baudRate.Name = "chkSIO4baudRate"
        Me.chkSIO4baudRate.Size = New System.Drawing.Size(60, 16)
        Me.chkSIO4baudRate.TabIndex = 268
        Me.chkSIO4baudRate.Text = "115200"
        Me.chkSIO4baudRate.UseVisualStyleBackColor = True
        '
        'btnDRDPM62W
        '
        Me.btnDRDPM62W.BackColor = System.Drawing.Color.Transparent
        Me.btnDRDPM62W.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDRDPM62W.Location = New System.Drawing.Point(1008, 298)
        Me.btnDRDPM62W.Name = "btnDRDPM62W"
        Me.btnDRDPM62W.Size = New System.Drawing.Size(156, 49)
        Me.btnDRDPM62W.TabIndex = 267
        Me.btnDRDPM62W.Text = "DRDPM62W"
        Me.btnDRDPM62W.UseVisualStyleBackColor = False
        '
        'btnEnableEMxButton
        '
        Me.btnEnableEMxButton.Location = New System.Drawing.Point(1195, 624)
        Me.btnEnableEMxButton.Name = "btnEnableEMxButton"
        Me.btnEnableEMxButton.Size = New System.Drawing.Size(25, 23)
        Me.btnEnableEMxButton.TabIndex = 266
        Me.btnEnableEMxButton.UseVisualStyleBackColor = True
        '
        'btnClearHFnameM62S72W
        '
        Me.btnClearHFnameM62S72W.Location = New System.Drawing.Point(1154, 43)
        Me.btnClearHFnameM62S72W.Name = "btnClearHFnameM62S72W"
        Me.btnClearHFnameM62S72W.Size = New System.Drawing.Size(50, 23)
        Me.btnClearHFnameM62S72W.TabIndex = 265
        Me.btnClearHFnameM62S72W.Text = "CLR"
        Me.btnClearHFnameM62S72W.UseVisualStyleBackColor = True
        '
        'btnReadHFnameM62S72W
        '
        Me.btnReadHFnameM62S72W.Location = New System.Drawing.Point(891, 20)
        Me.btnReadHFnameM62S72W.Name = "btnReadHFnameM62S72W"
        Me.btnReadHFnameM62S72W.Size = New System.Drawing.Size(120, 25)
        Me.btnReadHFnameM62S72W.TabIndex = 263
        Me.btnReadHFnameM62S72W.Text = "M62/S72 HF名読出"
        Me.btnReadHFnameM62S72W.UseVisualStyleBackColor = True
        '
        'txtHFnameM62S72W
        '
        Me.txtHFnameM62S72W.Location = New System.Drawing.Point(891, 45)
        Me.txtHFnameM62S72W.Name = "txtHFnameM62S72W"
        Me.txtHFnameM62S72W.Size = New System.Drawing.Size(257, 19)
        Me.txtHFnameM62S72W.TabIndex = 262
        '
        'btnWriteHFnameM62S72W
        '
        Me.btnWriteHFnameM62S72W.Location = New System.Drawing.Point(1017, 20)
        Me.btnWriteHFnameM62S72W.Name = "btnWriteHFnameM62S72W"
        Me.btnWriteHFnameM62S72W.Size = New System.Drawing.Size(120, 25)
        Me.btnWriteHFnameM62S72W.TabIndex = 264
        Me.btnWriteHFnameM62S72W.Text = "M62/S72 HF名書込"
        Me.btnWriteHFnameM62S72W.UseVisualStyleBackColor = True
        '
        'grpHFrewriteModel
        '
        Me.grpHFrewriteModel.Controls.Add(Me.RadioButton1)
        Me.grpHFrewriteModel.Controls.Add(Me.rdoRewrite87wnc)
        Me.grpHFrewriteModel.Controls.Add(Me.rdoRewrite87w)
        Me.grpHFrewriteModel.Controls.Add(Me.rdoRewrite83)
        Me.grpHFrewriteModel.Controls.Add(Me.rdoRewrite80)
        Me.grpHFrewriteModel.Location = New System.Drawing.Point(977, 462)
        Me.grpHFrewriteModel.Name = "grpHFrewriteModel"
        Me.grpHFrewriteModel.Size = New System.Drawing.Size(243, 44)
        Me.grpHFrewriteModel.TabIndex = 261
        Me.grpHFrewriteModel.TabStop = False
        Me.grpHFrewriteModel.Text = "HF名書き換えモデル"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(192, 14)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton1.TabIndex = 267
        Me.RadioButton1.Text = "他"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'rdoRewrite87wnc
        '
        Me.rdoRewrite87wnc.AutoSize = True
        Me.rdoRewrite87wnc.Location = New System.Drawing.Point(131, 14)
        Me.rdoRewrite87wnc.Name = "rdoRewrite87wnc"
        Me.rdoRewrite87wnc.Size = New System.Drawing.Size(60, 16)
        Me.rdoRewrite87wnc.TabIndex = 266
        Me.rdoRewrite87wnc.Text = "87WNC"
        Me.rdoRewrite87wnc.UseVisualStyleBackColor = True
        '
        'rdoRewrite87w
        '
        Me.rdoRewrite87w.AutoSize = True
        Me.rdoRewrite87w.Location = New System.Drawing.Point(84, 14)
        Me.rdoRewrite87w.Name = "rdoRewrite87w"
        Me.rdoRewrite87w.Size = New System.Drawing.Size(44, 16)
        Me.rdoRewrite87w.TabIndex = 11
        Me.rdoRewrite87w.Text = "87W"
        Me.rdoRewrite87w.UseVisualStyleBackColor = True
        '
        'rdoRewrite83
        '
        Me.rdoRewrite83.AutoSize = True
        Me.rdoRewrite83.Location = New System.Drawing.Point(47, 14)
        Me.rdoRewrite83.Name = "rdoRewrite83"
        Me.rdoRewrite83.Size = New System.Drawing.Size(35, 16)
        Me.rdoRewrite83.TabIndex = 10
        Me.rdoRewrite83.Text = "83"
        Me.rdoRewrite83.UseVisualStyleBackColor = True
        '
        'rdoRewrite80
        '
        Me.rdoRewrite80.AutoSize = True
        Me.rdoRewrite80.Checked = True
        Me.rdoRewrite80.Location = New System.Drawing.Point(12, 14)
        Me.rdoRewrite80.Name = "rdoRewrite80"
        Me.rdoRewrite80.Size = New System.Drawing.Size(35, 16)
        Me.rdoRewrite80.TabIndex = 0
        Me.rdoRewrite80.TabStop = True
        Me.rdoRewrite80.Text = "80"
        Me.rdoRewrite80.UseVisualStyleBackColor = True
        '
        'btnRegExTest
        '
        Me.btnRegExTest.Location = New System.Drawing.Point(1008, 377)
        Me.btnRegExTest.Name = "btnRegExTest"
        Me.btnRegExTest.Size = New System.Drawing.Size(93, 23)
        Me.btnRegExTest.TabIndex = 260
        Me.btnRegExTest.Text = "Reg Ex Test"
        Me.btnRegExTest.UseVisualStyleBackColor = True
        Me.btnRegExTest.Visible = False
        '
        'btnResetHFnameDSP48
        '
        Me.btnResetHFnameDSP48.Location = New System.Drawing.Point(1107, 432)
        Me.btnResetHFnameDSP48.Name = "btnResetHFnameDSP48"
        Me.btnResetHFnameDSP48.Size = New System.Drawing.Size(50, 23)
        Me.btnResetHFnameDSP48.TabIndex = 259
        Me.btnResetHFnameDSP48.Text = "Reset"
        Me.btnResetHFnameDSP48.UseVisualStyleBackColor = True
        '
        'btnWriteHFnameDSP48
        '
        Me.btnWriteHFnameDSP48.Enabled = False
        Me.btnWriteHFnameDSP48.Location = New System.Drawing.Point(992, 431)
        Me.btnWriteHFnameDSP48.Name = "btnWriteHFnameDSP48"
        Me.btnWriteHFnameDSP48.Size = New System.Drawing.Size(109, 25)
        Me.btnWriteHFnameDSP48.TabIndex = 258
        Me.btnWriteHFnameDSP48.Text = "HF名とDSP48書込"
        Me.btnWriteHFnameDSP48.UseVisualStyleBackColor = True
        '
        'btnReadHFnameDSP48
        '
        Me.btnReadHFnameDSP48.Location = New System.Drawing.Point(877, 431)
        Me.btnReadHFnameDSP48.Name = "btnReadHFnameDSP48"
        Me.btnReadHFnameDSP48.Size = New System.Drawing.Size(109, 25)
        Me.btnReadHFnameDSP48.TabIndex = 257
        Me.btnReadHFnameDSP48.Text = "HF名とDSP48読出"
        Me.btnReadHFnameDSP48.UseVisualStyleBackColor = True
        '
        'lblDSP48
        '
        Me.lblDSP48.AutoSize = True
        Me.lblDSP48.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDSP48.Location = New System.Drawing.Point(1126, 408)
        Me.lblDSP48.Name = "lblDSP48"
        Me.lblDSP48.Size = New System.Drawing.Size(45, 13)
        Me.lblDSP48.TabIndex = 256
        Me.lblDSP48.Text = "DSP48"
        '
        'txtDSP48
        '
        Me.txtDSP48.Enabled = False
        Me.txtDSP48.Location = New System.Drawing.Point(877, 406)
        Me.txtDSP48.Name = "txtDSP48"
        Me.txtDSP48.Size = New System.Drawing.Size(243, 19)
        Me.txtDSP48.TabIndex = 255
        '
        'btnEMS87WNC
        '
        Me.btnEMS87WNC.BackColor = System.Drawing.Color.Transparent
        Me.btnEMS87WNC.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEMS87WNC.Location = New System.Drawing.Point(1009, 133)
        Me.btnEMS87WNC.Name = "btnEMS87WNC"
        Me.btnEMS87WNC.Size = New System.Drawing.Size(156, 49)
        Me.btnEMS87WNC.TabIndex = 254
        Me.btnEMS87WNC.Text = "EMS87WNC"
        Me.btnEMS87WNC.UseVisualStyleBackColor = False
        '
        'btnEMS938W
        '
        Me.btnEMS938W.BackColor = System.Drawing.Color.Transparent
        Me.btnEMS938W.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEMS938W.Location = New System.Drawing.Point(1009, 78)
        Me.btnEMS938W.Name = "btnEMS938W"
        Me.btnEMS938W.Size = New System.Drawing.Size(127, 49)
        Me.btnEMS938W.TabIndex = 253
        Me.btnEMS938W.Text = "EMS938W"
        Me.btnEMS938W.UseVisualStyleBackColor = False
        '
        'chk83W9dB
        '
        Me.chk83W9dB.AutoSize = True
        Me.chk83W9dB.Location = New System.Drawing.Point(821, 329)
        Me.chk83W9dB.Name = "chk83W9dB"
        Me.chk83W9dB.Size = New System.Drawing.Size(44, 16)
        Me.chk83W9dB.TabIndex = 252
        Me.chk83W9dB.Text = "9dB"
        Me.chk83W9dB.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(875, 551)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(127, 23)
        Me.Button2.TabIndex = 251
        Me.Button2.Text = "Name-ser. デバッグ"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'chkModelNameAndSerialNumber
        '
        Me.chkModelNameAndSerialNumber.AutoSize = True
        Me.chkModelNameAndSerialNumber.Location = New System.Drawing.Point(875, 580)
        Me.chkModelNameAndSerialNumber.Name = "chkModelNameAndSerialNumber"
        Me.chkModelNameAndSerialNumber.Size = New System.Drawing.Size(130, 16)
        Me.chkModelNameAndSerialNumber.TabIndex = 250
        Me.chkModelNameAndSerialNumber.Text = "check MODEL+serial"
        Me.chkModelNameAndSerialNumber.UseVisualStyleBackColor = True
        '
        'btnClearHFname
        '
        Me.btnClearHFname.Location = New System.Drawing.Point(904, 478)
        Me.btnClearHFname.Name = "btnClearHFname"
        Me.btnClearHFname.Size = New System.Drawing.Size(50, 23)
        Me.btnClearHFname.TabIndex = 249
        Me.btnClearHFname.Text = "CLR"
        Me.btnClearHFname.UseVisualStyleBackColor = True
        '
        'btnEMS87BNC
        '
        Me.btnEMS87BNC.BackColor = System.Drawing.Color.Transparent
        Me.btnEMS87BNC.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEMS87BNC.Location = New System.Drawing.Point(875, 351)
        Me.btnEMS87BNC.Name = "btnEMS87BNC"
        Me.btnEMS87BNC.Size = New System.Drawing.Size(127, 49)
        Me.btnEMS87BNC.TabIndex = 248
        Me.btnEMS87BNC.Text = "EMS87BNC"
        Me.btnEMS87BNC.UseVisualStyleBackColor = False
        Me.btnEMS87BNC.Visible = False
        '
        'btnEMS87W
        '
        Me.btnEMS87W.BackColor = System.Drawing.Color.Transparent
        Me.btnEMS87W.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEMS87W.Location = New System.Drawing.Point(876, 190)
        Me.btnEMS87W.Name = "btnEMS87W"
        Me.btnEMS87W.Size = New System.Drawing.Size(127, 49)
        Me.btnEMS87W.TabIndex = 247
        Me.btnEMS87W.Text = "EMS87W"
        Me.btnEMS87W.UseVisualStyleBackColor = False
        '
        'btnReadHFname
        '
        Me.btnReadHFname.Location = New System.Drawing.Point(641, 455)
        Me.btnReadHFname.Name = "btnReadHFname"
        Me.btnReadHFname.Size = New System.Drawing.Size(95, 25)
        Me.btnReadHFname.TabIndex = 180
        Me.btnReadHFname.Text = "HF名読出"
        Me.btnReadHFname.UseVisualStyleBackColor = True
        '
        'txtHFname
        '
        Me.txtHFname.Location = New System.Drawing.Point(641, 480)
        Me.txtHFname.Name = "txtHFname"
        Me.txtHFname.Size = New System.Drawing.Size(257, 19)
        Me.txtHFname.TabIndex = 179
        '
        'chkIgnore2442BC
        '
        Me.chkIgnore2442BC.AutoSize = True
        Me.chkIgnore2442BC.Location = New System.Drawing.Point(875, 602)
        Me.chkIgnore2442BC.Name = "chkIgnore2442BC"
        Me.chkIgnore2442BC.Size = New System.Drawing.Size(150, 16)
        Me.chkIgnore2442BC.TabIndex = 246
        Me.chkIgnore2442BC.Text = "2442BCかどうか気にしない"
        Me.chkIgnore2442BC.UseVisualStyleBackColor = True
        '
        'btnWriteHFname
        '
        Me.btnWriteHFname.Location = New System.Drawing.Point(742, 455)
        Me.btnWriteHFname.Name = "btnWriteHFname"
        Me.btnWriteHFname.Size = New System.Drawing.Size(95, 25)
        Me.btnWriteHFname.TabIndex = 181
        Me.btnWriteHFname.Text = "HF名書込"
        Me.btnWriteHFname.UseVisualStyleBackColor = True
        '
        'btnEME83W
        '
        Me.btnEME83W.BackColor = System.Drawing.Color.Transparent
        Me.btnEME83W.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEME83W.Location = New System.Drawing.Point(875, 298)
        Me.btnEME83W.Name = "btnEME83W"
        Me.btnEME83W.Size = New System.Drawing.Size(127, 49)
        Me.btnEME83W.TabIndex = 245
        Me.btnEME83W.Text = "EME83W"
        Me.btnEME83W.UseVisualStyleBackColor = False
        '
        'btnRescueEME80
        '
        Me.btnRescueEME80.BackColor = System.Drawing.Color.Crimson
        Me.btnRescueEME80.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRescueEME80.Location = New System.Drawing.Point(16, 582)
        Me.btnRescueEME80.Name = "btnRescueEME80"
        Me.btnRescueEME80.Size = New System.Drawing.Size(127, 48)
        Me.btnRescueEME80.TabIndex = 244
        Me.btnRescueEME80.Text = "一時的３→５"
        Me.btnRescueEME80.UseVisualStyleBackColor = False
        '
        'txtConfirmEMS87cmd
        '
        Me.txtConfirmEMS87cmd.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtConfirmEMS87cmd.Location = New System.Drawing.Point(731, 33)
        Me.txtConfirmEMS87cmd.Multiline = True
        Me.txtConfirmEMS87cmd.Name = "txtConfirmEMS87cmd"
        Me.txtConfirmEMS87cmd.Size = New System.Drawing.Size(138, 245)
        Me.txtConfirmEMS87cmd.TabIndex = 243
        Me.txtConfirmEMS87cmd.Visible = False
        '
        'btnRestart
        '
        Me.btnRestart.BackColor = System.Drawing.Color.Transparent
        Me.btnRestart.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRestart.Location = New System.Drawing.Point(742, 508)
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.Size = New System.Drawing.Size(127, 48)
        Me.btnRestart.TabIndex = 242
        Me.btnRestart.Text = "再起動"
        Me.btnRestart.UseVisualStyleBackColor = False
        '
        'btnVerifyPsrFile1
        '
        Me.btnVerifyPsrFile1.Location = New System.Drawing.Point(629, 533)
        Me.btnVerifyPsrFile1.Name = "btnVerifyPsrFile1"
        Me.btnVerifyPsrFile1.Size = New System.Drawing.Size(107, 23)
        Me.btnVerifyPsrFile1.TabIndex = 241
        Me.btnVerifyPsrFile1.Text = "←检验(ベリファイ)"
        Me.btnVerifyPsrFile1.UseVisualStyleBackColor = True
        '
        'btnVerifyPsrFile0
        '
        Me.btnVerifyPsrFile0.Location = New System.Drawing.Point(629, 508)
        Me.btnVerifyPsrFile0.Name = "btnVerifyPsrFile0"
        Me.btnVerifyPsrFile0.Size = New System.Drawing.Size(107, 23)
        Me.btnVerifyPsrFile0.TabIndex = 240
        Me.btnVerifyPsrFile0.Text = "←检验(ベリファイ)"
        Me.btnVerifyPsrFile0.UseVisualStyleBackColor = True
        '
        'btnCmd31
        '
        Me.btnCmd31.Location = New System.Drawing.Point(573, 358)
        Me.btnCmd31.Name = "btnCmd31"
        Me.btnCmd31.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd31.TabIndex = 239
        Me.btnCmd31.UseVisualStyleBackColor = True
        '
        'txtCmd31
        '
        Me.txtCmd31.Location = New System.Drawing.Point(324, 361)
        Me.txtCmd31.Name = "txtCmd31"
        Me.txtCmd31.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd31.TabIndex = 238
        '
        'cmbBTvox
        '
        Me.cmbBTvox.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBTvox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBTvox.FormattingEnabled = True
        Me.cmbBTvox.Location = New System.Drawing.Point(295, 195)
        Me.cmbBTvox.Name = "cmbBTvox"
        Me.cmbBTvox.Size = New System.Drawing.Size(50, 20)
        Me.cmbBTvox.TabIndex = 237
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(636, 566)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(86, 13)
        Me.Label43.TabIndex = 236
        Me.Label43.Text = "序列号(ｼﾘｱﾙ)"
        '
        'btnOpenPsrFile1
        '
        Me.btnOpenPsrFile1.Location = New System.Drawing.Point(243, 534)
        Me.btnOpenPsrFile1.Name = "btnOpenPsrFile1"
        Me.btnOpenPsrFile1.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenPsrFile1.TabIndex = 235
        Me.btnOpenPsrFile1.Text = "PSR文件"
        Me.btnOpenPsrFile1.UseVisualStyleBackColor = True
        '
        'btnOpenPsrFile0
        '
        Me.btnOpenPsrFile0.Location = New System.Drawing.Point(243, 509)
        Me.btnOpenPsrFile0.Name = "btnOpenPsrFile0"
        Me.btnOpenPsrFile0.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenPsrFile0.TabIndex = 234
        Me.btnOpenPsrFile0.Text = "PSR文件"
        Me.btnOpenPsrFile0.UseVisualStyleBackColor = True
        '
        'btnWritePsrFile1
        '
        Me.btnWritePsrFile1.Location = New System.Drawing.Point(573, 533)
        Me.btnWritePsrFile1.Name = "btnWritePsrFile1"
        Me.btnWritePsrFile1.Size = New System.Drawing.Size(50, 23)
        Me.btnWritePsrFile1.TabIndex = 233
        Me.btnWritePsrFile1.Text = "←書"
        Me.btnWritePsrFile1.UseVisualStyleBackColor = True
        '
        'txtPsrFile1
        '
        Me.txtPsrFile1.Location = New System.Drawing.Point(324, 536)
        Me.txtPsrFile1.Name = "txtPsrFile1"
        Me.txtPsrFile1.ReadOnly = True
        Me.txtPsrFile1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPsrFile1.Size = New System.Drawing.Size(243, 19)
        Me.txtPsrFile1.TabIndex = 232
        '
        'btnWritePsrFile0
        '
        Me.btnWritePsrFile0.Location = New System.Drawing.Point(573, 508)
        Me.btnWritePsrFile0.Name = "btnWritePsrFile0"
        Me.btnWritePsrFile0.Size = New System.Drawing.Size(50, 23)
        Me.btnWritePsrFile0.TabIndex = 231
        Me.btnWritePsrFile0.Text = "←書"
        Me.btnWritePsrFile0.UseVisualStyleBackColor = True
        '
        'txtPsrFile0
        '
        Me.txtPsrFile0.Location = New System.Drawing.Point(324, 511)
        Me.txtPsrFile0.Name = "txtPsrFile0"
        Me.txtPsrFile0.ReadOnly = True
        Me.txtPsrFile0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPsrFile0.Size = New System.Drawing.Size(243, 19)
        Me.txtPsrFile0.TabIndex = 230
        '
        'btnEMS87B
        '
        Me.btnEMS87B.BackColor = System.Drawing.Color.Transparent
        Me.btnEMS87B.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEMS87B.Location = New System.Drawing.Point(538, 293)
        Me.btnEMS87B.Name = "btnEMS87B"
        Me.btnEMS87B.Size = New System.Drawing.Size(127, 49)
        Me.btnEMS87B.TabIndex = 229
        Me.btnEMS87B.Text = "EMS87B"
        Me.btnEMS87B.UseVisualStyleBackColor = False
        '
        'btnEME80W
        '
        Me.btnEME80W.BackColor = System.Drawing.Color.Transparent
        Me.btnEME80W.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEME80W.Location = New System.Drawing.Point(876, 78)
        Me.btnEME80W.Name = "btnEME80W"
        Me.btnEME80W.Size = New System.Drawing.Size(127, 49)
        Me.btnEME80W.TabIndex = 228
        Me.btnEME80W.Text = "EME80W"
        Me.btnEME80W.UseVisualStyleBackColor = False
        '
        'btnEME80
        '
        Me.btnEME80.BackColor = System.Drawing.Color.Transparent
        Me.btnEME80.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEME80.Location = New System.Drawing.Point(421, 293)
        Me.btnEME80.Name = "btnEME80"
        Me.btnEME80.Size = New System.Drawing.Size(111, 49)
        Me.btnEME80.TabIndex = 227
        Me.btnEME80.Text = "EME80"
        Me.btnEME80.UseVisualStyleBackColor = False
        '
        'btnCmd30
        '
        Me.btnCmd30.Location = New System.Drawing.Point(573, 458)
        Me.btnCmd30.Name = "btnCmd30"
        Me.btnCmd30.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd30.TabIndex = 226
        Me.btnCmd30.UseVisualStyleBackColor = True
        '
        'txtCmd30
        '
        Me.txtCmd30.Location = New System.Drawing.Point(324, 461)
        Me.txtCmd30.Name = "txtCmd30"
        Me.txtCmd30.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd30.TabIndex = 225
        '
        'txtRes2
        '
        Me.txtRes2.Location = New System.Drawing.Point(324, 486)
        Me.txtRes2.Name = "txtRes2"
        Me.txtRes2.Size = New System.Drawing.Size(299, 19)
        Me.txtRes2.TabIndex = 224
        '
        'btnCmd29
        '
        Me.btnCmd29.Location = New System.Drawing.Point(573, 433)
        Me.btnCmd29.Name = "btnCmd29"
        Me.btnCmd29.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd29.TabIndex = 223
        Me.btnCmd29.UseVisualStyleBackColor = True
        '
        'txtCmd29
        '
        Me.txtCmd29.Location = New System.Drawing.Point(324, 436)
        Me.txtCmd29.Name = "txtCmd29"
        Me.txtCmd29.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd29.TabIndex = 222
        '
        'btnCmd28
        '
        Me.btnCmd28.Location = New System.Drawing.Point(573, 408)
        Me.btnCmd28.Name = "btnCmd28"
        Me.btnCmd28.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd28.TabIndex = 221
        Me.btnCmd28.UseVisualStyleBackColor = True
        '
        'txtCmd28
        '
        Me.txtCmd28.Location = New System.Drawing.Point(324, 411)
        Me.txtCmd28.Name = "txtCmd28"
        Me.txtCmd28.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd28.TabIndex = 220
        '
        'btnCmd27
        '
        Me.btnCmd27.Location = New System.Drawing.Point(573, 383)
        Me.btnCmd27.Name = "btnCmd27"
        Me.btnCmd27.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd27.TabIndex = 219
        Me.btnCmd27.UseVisualStyleBackColor = True
        '
        'txtCmd27
        '
        Me.txtCmd27.Location = New System.Drawing.Point(324, 386)
        Me.txtCmd27.Name = "txtCmd27"
        Me.txtCmd27.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd27.TabIndex = 218
        '
        'chkTest
        '
        Me.chkTest.AutoSize = True
        Me.chkTest.Location = New System.Drawing.Point(731, 11)
        Me.chkTest.Name = "chkTest"
        Me.chkTest.Size = New System.Drawing.Size(52, 16)
        Me.chkTest.TabIndex = 217
        Me.chkTest.Text = "TEST"
        Me.chkTest.UseVisualStyleBackColor = True
        Me.chkTest.Visible = False
        '
        'cmbBTchan
        '
        Me.cmbBTchan.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBTchan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBTchan.FormattingEnabled = True
        Me.cmbBTchan.Location = New System.Drawing.Point(46, 417)
        Me.cmbBTchan.Name = "cmbBTchan"
        Me.cmbBTchan.Size = New System.Drawing.Size(75, 20)
        Me.cmbBTchan.Sorted = True
        Me.cmbBTchan.TabIndex = 213
        '
        'btnWriteChan
        '
        Me.btnWriteChan.Location = New System.Drawing.Point(46, 472)
        Me.btnWriteChan.Name = "btnWriteChan"
        Me.btnWriteChan.Size = New System.Drawing.Size(51, 23)
        Me.btnWriteChan.TabIndex = 211
        Me.btnWriteChan.Text = "WRITE"
        Me.btnWriteChan.UseVisualStyleBackColor = True
        '
        'btnReadChan
        '
        Me.btnReadChan.Location = New System.Drawing.Point(46, 443)
        Me.btnReadChan.Name = "btnReadChan"
        Me.btnReadChan.Size = New System.Drawing.Size(51, 23)
        Me.btnReadChan.TabIndex = 210
        Me.btnReadChan.Text = "READ"
        Me.btnReadChan.UseVisualStyleBackColor = True
        '
        'btnBTportReset
        '
        Me.btnBTportReset.Location = New System.Drawing.Point(24, 553)
        Me.btnBTportReset.Name = "btnBTportReset"
        Me.btnBTportReset.Size = New System.Drawing.Size(85, 23)
        Me.btnBTportReset.TabIndex = 208
        Me.btnBTportReset.Text = "治具清除"
        Me.btnBTportReset.UseVisualStyleBackColor = True
        Me.btnBTportReset.Visible = False
        '
        'btnBTserialSaveFile
        '
        Me.btnBTserialSaveFile.Location = New System.Drawing.Point(149, 594)
        Me.btnBTserialSaveFile.Name = "btnBTserialSaveFile"
        Me.btnBTserialSaveFile.Size = New System.Drawing.Size(75, 23)
        Me.btnBTserialSaveFile.TabIndex = 205
        Me.btnBTserialSaveFile.Text = "文件"
        Me.btnBTserialSaveFile.UseVisualStyleBackColor = True
        '
        'txtBTserialSaveFile
        '
        Me.txtBTserialSaveFile.AllowDrop = True
        Me.txtBTserialSaveFile.Location = New System.Drawing.Point(230, 596)
        Me.txtBTserialSaveFile.Name = "txtBTserialSaveFile"
        Me.txtBTserialSaveFile.ReadOnly = True
        Me.txtBTserialSaveFile.Size = New System.Drawing.Size(391, 19)
        Me.txtBTserialSaveFile.TabIndex = 204
        '
        'txtBTserial
        '
        Me.txtBTserial.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBTserial.Location = New System.Drawing.Point(627, 587)
        Me.txtBTserial.MaxLength = 0
        Me.txtBTserial.Name = "txtBTserial"
        Me.txtBTserial.Size = New System.Drawing.Size(109, 28)
        Me.txtBTserial.TabIndex = 203
        '
        'btnBTserialSave
        '
        Me.btnBTserialSave.BackColor = System.Drawing.Color.Transparent
        Me.btnBTserialSave.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBTserialSave.Location = New System.Drawing.Point(742, 566)
        Me.btnBTserialSave.Name = "btnBTserialSave"
        Me.btnBTserialSave.Size = New System.Drawing.Size(127, 49)
        Me.btnBTserialSave.TabIndex = 202
        Me.btnBTserialSave.Text = "保存"
        Me.btnBTserialSave.UseVisualStyleBackColor = False
        '
        'btnHSbtClear
        '
        Me.btnHSbtClear.BackColor = System.Drawing.Color.Transparent
        Me.btnHSbtClear.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHSbtClear.Location = New System.Drawing.Point(641, 351)
        Me.btnHSbtClear.Name = "btnHSbtClear"
        Me.btnHSbtClear.Size = New System.Drawing.Size(230, 97)
        Me.btnHSbtClear.TabIndex = 199
        Me.btnHSbtClear.Text = "清除藍牙配対" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ﾍﾟｱﾘﾝｸﾞｸﾘｱ)"
        Me.btnHSbtClear.UseVisualStyleBackColor = False
        '
        'btnWriteVoxThresh
        '
        Me.btnWriteVoxThresh.Location = New System.Drawing.Point(184, 195)
        Me.btnWriteVoxThresh.Name = "btnWriteVoxThresh"
        Me.btnWriteVoxThresh.Size = New System.Drawing.Size(51, 23)
        Me.btnWriteVoxThresh.TabIndex = 197
        Me.btnWriteVoxThresh.Text = "WRITE"
        Me.btnWriteVoxThresh.UseVisualStyleBackColor = True
        Me.btnWriteVoxThresh.Visible = False
        '
        'btnReadVoxThresh
        '
        Me.btnReadVoxThresh.Location = New System.Drawing.Point(127, 195)
        Me.btnReadVoxThresh.Name = "btnReadVoxThresh"
        Me.btnReadVoxThresh.Size = New System.Drawing.Size(51, 23)
        Me.btnReadVoxThresh.TabIndex = 196
        Me.btnReadVoxThresh.Text = "READ"
        Me.btnReadVoxThresh.UseVisualStyleBackColor = True
        Me.btnReadVoxThresh.Visible = False
        '
        'txtVoxThresh
        '
        Me.txtVoxThresh.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtVoxThresh.Location = New System.Drawing.Point(24, 190)
        Me.txtVoxThresh.MaxLength = 0
        Me.txtVoxThresh.Name = "txtVoxThresh"
        Me.txtVoxThresh.Size = New System.Drawing.Size(97, 28)
        Me.txtVoxThresh.TabIndex = 194
        Me.txtVoxThresh.Visible = False
        '
        'btnBTvox
        '
        Me.btnBTvox.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBTvox.Location = New System.Drawing.Point(24, 105)
        Me.btnBTvox.Name = "btnBTvox"
        Me.btnBTvox.Size = New System.Drawing.Size(321, 79)
        Me.btnBTvox.TabIndex = 193
        Me.btnBTvox.Text = "声控(VOX)"
        Me.btnBTvox.UseVisualStyleBackColor = True
        '
        'btnBTcb
        '
        Me.btnBTcb.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBTcb.Location = New System.Drawing.Point(-85, 104)
        Me.btnBTcb.Name = "btnBTcb"
        Me.btnBTcb.Size = New System.Drawing.Size(166, 79)
        Me.btnBTcb.TabIndex = 192
        Me.btnBTcb.Text = "自己声音確認(CB)"
        Me.btnBTcb.UseVisualStyleBackColor = True
        Me.btnBTcb.Visible = False
        '
        'btnBTpairing
        '
        Me.btnBTpairing.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBTpairing.Location = New System.Drawing.Point(24, 20)
        Me.btnBTpairing.Name = "btnBTpairing"
        Me.btnBTpairing.Size = New System.Drawing.Size(349, 79)
        Me.btnBTpairing.TabIndex = 191
        Me.btnBTpairing.Text = "配対(ペアリング)"
        Me.btnBTpairing.UseVisualStyleBackColor = True
        '
        'lblBTbatt
        '
        Me.lblBTbatt.AutoSize = True
        Me.lblBTbatt.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBTbatt.ForeColor = System.Drawing.SystemColors.Control
        Me.lblBTbatt.Location = New System.Drawing.Point(32, 343)
        Me.lblBTbatt.Name = "lblBTbatt"
        Me.lblBTbatt.Size = New System.Drawing.Size(245, 48)
        Me.lblBTbatt.TabIndex = 190
        Me.lblBTbatt.Text = "電池余量３"
        '
        'lblBTpowerKey
        '
        Me.lblBTpowerKey.AutoSize = True
        Me.lblBTpowerKey.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBTpowerKey.ForeColor = System.Drawing.SystemColors.Control
        Me.lblBTpowerKey.Location = New System.Drawing.Point(508, 181)
        Me.lblBTpowerKey.Name = "lblBTpowerKey"
        Me.lblBTpowerKey.Size = New System.Drawing.Size(219, 64)
        Me.lblBTpowerKey.TabIndex = 187
        Me.lblBTpowerKey.Text = "電源鍵"
        '
        'lblBTptt
        '
        Me.lblBTptt.AutoSize = True
        Me.lblBTptt.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBTptt.ForeColor = System.Drawing.SystemColors.Control
        Me.lblBTptt.Location = New System.Drawing.Point(495, 50)
        Me.lblBTptt.Name = "lblBTptt"
        Me.lblBTptt.Size = New System.Drawing.Size(234, 97)
        Me.lblBTptt.TabIndex = 185
        Me.lblBTptt.Text = "発射"
        '
        'txtBTreply
        '
        Me.txtBTreply.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBTreply.Location = New System.Drawing.Point(24, 519)
        Me.txtBTreply.MaxLength = 0
        Me.txtBTreply.Name = "txtBTreply"
        Me.txtBTreply.Size = New System.Drawing.Size(190, 28)
        Me.txtBTreply.TabIndex = 184
        '
        'lblBTdansen
        '
        Me.lblBTdansen.AutoSize = True
        Me.lblBTdansen.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBTdansen.ForeColor = System.Drawing.SystemColors.Control
        Me.lblBTdansen.Location = New System.Drawing.Point(63, 226)
        Me.lblBTdansen.Name = "lblBTdansen"
        Me.lblBTdansen.Size = New System.Drawing.Size(234, 97)
        Me.lblBTdansen.TabIndex = 183
        Me.lblBTdansen.Text = "断線"
        '
        'lblBTdn
        '
        Me.lblBTdn.AutoSize = True
        Me.lblBTdn.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBTdn.ForeColor = System.Drawing.SystemColors.Control
        Me.lblBTdn.Location = New System.Drawing.Point(379, 208)
        Me.lblBTdn.Name = "lblBTdn"
        Me.lblBTdn.Size = New System.Drawing.Size(138, 97)
        Me.lblBTdn.TabIndex = 182
        Me.lblBTdn.Text = "▼"
        '
        'lblBTup
        '
        Me.lblBTup.AutoSize = True
        Me.lblBTup.Font = New System.Drawing.Font("MS UI Gothic", 72.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBTup.ForeColor = System.Drawing.SystemColors.Control
        Me.lblBTup.Location = New System.Drawing.Point(379, 109)
        Me.lblBTup.Name = "lblBTup"
        Me.lblBTup.Size = New System.Drawing.Size(138, 97)
        Me.lblBTup.TabIndex = 181
        Me.lblBTup.Text = "▲"
        '
        'btnBTstart
        '
        Me.btnBTstart.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBTstart.Location = New System.Drawing.Point(-136, 8)
        Me.btnBTstart.Name = "btnBTstart"
        Me.btnBTstart.Size = New System.Drawing.Size(217, 97)
        Me.btnBTstart.TabIndex = 124
        Me.btnBTstart.Text = "開始"
        Me.btnBTstart.UseVisualStyleBackColor = True
        Me.btnBTstart.Visible = False
        '
        'TabPageNote
        '
        Me.TabPageNote.Controls.Add(Me.txtMemo)
        Me.TabPageNote.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNote.Name = "TabPageNote"
        Me.TabPageNote.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageNote.TabIndex = 8
        Me.TabPageNote.Text = "Note"
        Me.TabPageNote.UseVisualStyleBackColor = True
        '
        'txtMemo
        '
        Me.txtMemo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMemo.Location = New System.Drawing.Point(26, 23)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.ReadOnly = True
        Me.txtMemo.Size = New System.Drawing.Size(987, 590)
        Me.txtMemo.TabIndex = 60
        '
        'TabPageIO
        '
        Me.TabPageIO.Controls.Add(Me.GroupBox4)
        Me.TabPageIO.Controls.Add(Me.btnALLCDB1W)
        Me.TabPageIO.Controls.Add(Me.btnALLCDSYNC)
        Me.TabPageIO.Controls.Add(Me.GroupBox16)
        Me.TabPageIO.Controls.Add(Me.txtVPbackPorchDriver)
        Me.TabPageIO.Controls.Add(Me.Label105)
        Me.TabPageIO.Controls.Add(Me.txtHPbackPorchDriver)
        Me.TabPageIO.Controls.Add(Me.Label104)
        Me.TabPageIO.Controls.Add(Me.txtVPfrontPorchTop)
        Me.TabPageIO.Controls.Add(Me.Label101)
        Me.TabPageIO.Controls.Add(Me.txtVPbackPorch)
        Me.TabPageIO.Controls.Add(Me.Label102)
        Me.TabPageIO.Controls.Add(Me.txtVPfrontPorchLast)
        Me.TabPageIO.Controls.Add(Me.Label103)
        Me.TabPageIO.Controls.Add(Me.txtHPfrontPorchTop)
        Me.TabPageIO.Controls.Add(Me.Label100)
        Me.TabPageIO.Controls.Add(Me.txtHPbackPorch)
        Me.TabPageIO.Controls.Add(Me.Label99)
        Me.TabPageIO.Controls.Add(Me.txtHPfrontPorchLast)
        Me.TabPageIO.Controls.Add(Me.Label98)
        Me.TabPageIO.Controls.Add(Me.Label97)
        Me.TabPageIO.Controls.Add(Me.txtBattTestFreq)
        Me.TabPageIO.Controls.Add(Me.lblBattTestSGon)
        Me.TabPageIO.Controls.Add(Me.btnBattTestStop)
        Me.TabPageIO.Controls.Add(Me.btnBattTestT98start)
        Me.TabPageIO.Controls.Add(Me.btnBattTestFMstart)
        Me.TabPageIO.Controls.Add(Me.Label83)
        Me.TabPageIO.Controls.Add(Me.txtBattTestSGoffTime)
        Me.TabPageIO.Controls.Add(Me.Label82)
        Me.TabPageIO.Controls.Add(Me.txtBattTestSGonTime)
        Me.TabPageIO.Controls.Add(Me.Label45)
        Me.TabPageIO.Controls.Add(Me.txtKeyboardKey)
        Me.TabPageIO.Controls.Add(Me.chkKeyLP)
        Me.TabPageIO.Controls.Add(Me.btnKeyReR)
        Me.TabPageIO.Controls.Add(Me.btnKeyReL)
        Me.TabPageIO.Controls.Add(Me.btnKeyVolR)
        Me.TabPageIO.Controls.Add(Me.btnKeyVolL)
        Me.TabPageIO.Controls.Add(Me.btnKeyFunc)
        Me.TabPageIO.Controls.Add(Me.btnKeyMoni)
        Me.TabPageIO.Controls.Add(Me.btnKeyScan)
        Me.TabPageIO.Controls.Add(Me.btnKeySet)
        Me.TabPageIO.Controls.Add(Me.btnKeyDot)
        Me.TabPageIO.Controls.Add(Me.btnKey0)
        Me.TabPageIO.Controls.Add(Me.btnKeyVM)
        Me.TabPageIO.Controls.Add(Me.btnKey9)
        Me.TabPageIO.Controls.Add(Me.btnKey8)
        Me.TabPageIO.Controls.Add(Me.btnKey7)
        Me.TabPageIO.Controls.Add(Me.btnKeyStep)
        Me.TabPageIO.Controls.Add(Me.btnKey6)
        Me.TabPageIO.Controls.Add(Me.btnKey5)
        Me.TabPageIO.Controls.Add(Me.btnKey4)
        Me.TabPageIO.Controls.Add(Me.btnKeyMode)
        Me.TabPageIO.Controls.Add(Me.btnKey3)
        Me.TabPageIO.Controls.Add(Me.btnKey2)
        Me.TabPageIO.Controls.Add(Me.btnKey1)
        Me.TabPageIO.Controls.Add(Me.chkBMPtoBINonly)
        Me.TabPageIO.Controls.Add(Me.GroupBox3)
        Me.TabPageIO.Controls.Add(Me.txtLCDbmpConvert)
        Me.TabPageIO.Controls.Add(Me.Label2)
        Me.TabPageIO.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIO.Name = "TabPageIO"
        Me.TabPageIO.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageIO.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageIO.TabIndex = 9
        Me.TabPageIO.Text = "I/O"
        Me.TabPageIO.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtRes2485write)
        Me.GroupBox4.Controls.Add(Me.Label115)
        Me.GroupBox4.Controls.Add(Me.cmb2485ref)
        Me.GroupBox4.Controls.Add(Me.btnRead2485)
        Me.GroupBox4.Controls.Add(Me.btnWrite2485)
        Me.GroupBox4.Controls.Add(Me.Label114)
        Me.GroupBox4.Controls.Add(Me.txt2485toc)
        Me.GroupBox4.Controls.Add(Me.Label113)
        Me.GroupBox4.Controls.Add(Me.cmb2485slip)
        Me.GroupBox4.Controls.Add(Me.Label112)
        Me.GroupBox4.Controls.Add(Me.cmb2485fastCp)
        Me.GroupBox4.Controls.Add(Me.Label111)
        Me.GroupBox4.Controls.Add(Me.cmb2485dith)
        Me.GroupBox4.Controls.Add(Me.Label110)
        Me.GroupBox4.Controls.Add(Me.cmb2485deltaSigma)
        Me.GroupBox4.Controls.Add(Me.Label109)
        Me.GroupBox4.Controls.Add(Me.cmb2485mux)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.cmb2485cp)
        Me.GroupBox4.Location = New System.Drawing.Point(833, 343)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(370, 297)
        Me.GroupBox4.TabIndex = 291
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "DJ-X82 LMX2485のRF側"
        '
        'txtRes2485write
        '
        Me.txtRes2485write.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRes2485write.Location = New System.Drawing.Point(153, 251)
        Me.txtRes2485write.MaxLength = 0
        Me.txtRes2485write.Name = "txtRes2485write"
        Me.txtRes2485write.Size = New System.Drawing.Size(79, 28)
        Me.txtRes2485write.TabIndex = 250
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(118, 30)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(65, 12)
        Me.Label115.TabIndex = 249
        Me.Label115.Text = "比較周波数"
        '
        'cmb2485ref
        '
        Me.cmb2485ref.AllowDrop = True
        Me.cmb2485ref.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb2485ref.FormattingEnabled = True
        Me.cmb2485ref.Location = New System.Drawing.Point(189, 27)
        Me.cmb2485ref.Name = "cmb2485ref"
        Me.cmb2485ref.Size = New System.Drawing.Size(162, 20)
        Me.cmb2485ref.TabIndex = 248
        '
        'btnRead2485
        '
        Me.btnRead2485.Location = New System.Drawing.Point(277, 251)
        Me.btnRead2485.Name = "btnRead2485"
        Me.btnRead2485.Size = New System.Drawing.Size(74, 28)
        Me.btnRead2485.TabIndex = 247
        Me.btnRead2485.Text = "読む"
        Me.btnRead2485.UseVisualStyleBackColor = True
        Me.btnRead2485.Visible = False
        '
        'btnWrite2485
        '
        Me.btnWrite2485.Location = New System.Drawing.Point(73, 251)
        Me.btnWrite2485.Name = "btnWrite2485"
        Me.btnWrite2485.Size = New System.Drawing.Size(74, 28)
        Me.btnWrite2485.TabIndex = 246
        Me.btnWrite2485.Text = "書く"
        Me.btnWrite2485.UseVisualStyleBackColor = True
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(13, 212)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(170, 12)
        Me.Label114.TabIndex = 245
        Me.Label114.Text = "RFタイムアウト・カウンタ(0～16383)"
        '
        'txt2485toc
        '
        Me.txt2485toc.Location = New System.Drawing.Point(189, 209)
        Me.txt2485toc.Name = "txt2485toc"
        Me.txt2485toc.Size = New System.Drawing.Size(162, 19)
        Me.txt2485toc.TabIndex = 244
        Me.txt2485toc.Text = "0"
        Me.txt2485toc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(64, 186)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(119, 12)
        Me.Label113.TabIndex = 243
        Me.Label113.Text = "RFサイクル・スリップ低減"
        '
        'cmb2485slip
        '
        Me.cmb2485slip.AllowDrop = True
        Me.cmb2485slip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb2485slip.FormattingEnabled = True
        Me.cmb2485slip.Location = New System.Drawing.Point(189, 183)
        Me.cmb2485slip.Name = "cmb2485slip"
        Me.cmb2485slip.Size = New System.Drawing.Size(162, 20)
        Me.cmb2485slip.TabIndex = 242
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(44, 162)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(139, 12)
        Me.Label112.TabIndex = 241
        Me.Label112.Text = "FastLock時のチャージポンプ"
        '
        'cmb2485fastCp
        '
        Me.cmb2485fastCp.AllowDrop = True
        Me.cmb2485fastCp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb2485fastCp.FormattingEnabled = True
        Me.cmb2485fastCp.Location = New System.Drawing.Point(189, 157)
        Me.cmb2485fastCp.Name = "cmb2485fastCp"
        Me.cmb2485fastCp.Size = New System.Drawing.Size(162, 20)
        Me.cmb2485fastCp.TabIndex = 240
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(126, 134)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(57, 12)
        Me.Label111.TabIndex = 239
        Me.Label111.Text = "ディザリング"
        '
        'cmb2485dith
        '
        Me.cmb2485dith.AllowDrop = True
        Me.cmb2485dith.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb2485dith.FormattingEnabled = True
        Me.cmb2485dith.Location = New System.Drawing.Point(189, 131)
        Me.cmb2485dith.Name = "cmb2485dith"
        Me.cmb2485dith.Size = New System.Drawing.Size(162, 20)
        Me.cmb2485dith.TabIndex = 238
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(90, 108)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(93, 12)
        Me.Label110.TabIndex = 237
        Me.Label110.Text = "フラクショナルモード"
        '
        'cmb2485deltaSigma
        '
        Me.cmb2485deltaSigma.AllowDrop = True
        Me.cmb2485deltaSigma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb2485deltaSigma.FormattingEnabled = True
        Me.cmb2485deltaSigma.Location = New System.Drawing.Point(189, 105)
        Me.cmb2485deltaSigma.Name = "cmb2485deltaSigma"
        Me.cmb2485deltaSigma.Size = New System.Drawing.Size(162, 20)
        Me.cmb2485deltaSigma.TabIndex = 236
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(107, 82)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(76, 12)
        Me.Label109.TabIndex = 235
        Me.Label109.Text = "Ftest/LD出力"
        '
        'cmb2485mux
        '
        Me.cmb2485mux.AllowDrop = True
        Me.cmb2485mux.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb2485mux.FormattingEnabled = True
        Me.cmb2485mux.Location = New System.Drawing.Point(189, 79)
        Me.cmb2485mux.Name = "cmb2485mux"
        Me.cmb2485mux.Size = New System.Drawing.Size(162, 20)
        Me.cmb2485mux.TabIndex = 234
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(71, 57)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(112, 12)
        Me.Label44.TabIndex = 233
        Me.Label44.Text = "RF PLL チャージポンプ"
        '
        'cmb2485cp
        '
        Me.cmb2485cp.AllowDrop = True
        Me.cmb2485cp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb2485cp.FormattingEnabled = True
        Me.cmb2485cp.Location = New System.Drawing.Point(189, 53)
        Me.cmb2485cp.Name = "cmb2485cp"
        Me.cmb2485cp.Size = New System.Drawing.Size(162, 20)
        Me.cmb2485cp.TabIndex = 216
        '
        'btnALLCDB1W
        '
        Me.btnALLCDB1W.Location = New System.Drawing.Point(345, 499)
        Me.btnALLCDB1W.Name = "btnALLCDB1W"
        Me.btnALLCDB1W.Size = New System.Drawing.Size(74, 28)
        Me.btnALLCDB1W.TabIndex = 256
        Me.btnALLCDB1W.Text = "Set LCD"
        Me.btnALLCDB1W.UseVisualStyleBackColor = True
        '
        'btnALLCDSYNC
        '
        Me.btnALLCDSYNC.Location = New System.Drawing.Point(123, 599)
        Me.btnALLCDSYNC.Name = "btnALLCDSYNC"
        Me.btnALLCDSYNC.Size = New System.Drawing.Size(74, 28)
        Me.btnALLCDSYNC.TabIndex = 255
        Me.btnALLCDSYNC.Text = "Set CPU"
        Me.btnALLCDSYNC.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlAM401)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlAM432)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtAM401)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtAM414)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlAM301)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlAM332)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtAM301)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtAM314)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlAM201)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlAM232)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtAM201)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtAM214)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlFM101)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtFM114)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlAM101)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtFM101)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlAM132)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlFM132)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtAM101)
    End Sub

End Class
