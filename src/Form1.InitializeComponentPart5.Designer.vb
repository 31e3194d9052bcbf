Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        grpTexio.Controls.Add(Me.txtTexioInit)
        grpTexio.Controls.Add(Me.lblTexioInit)
        grpTexio.Controls.Add(Me.lblTexioInit26V)
        grpTexio.Controls.Add(Me.txtTexioInit26V)
        grpTexio.Controls.Add(Me.btnTestHowling)
        grpTexio.Controls.Add(Me.btn014tx)
        grpTexio.Location = New System.Drawing.Point(796, 310)
        grpTexio.Name = "grpTexio"
        grpTexio.Size = New System.Drawing.Size(233, 209)
        grpTexio.TabIndex = 231
        grpTexio.TabStop = False
        '
        'txt1kHzExtTerm
        '
        txt1kHzExtTerm.Location = New System.Drawing.Point(104, 171)
        txt1kHzExtTerm.Name = "txt1kHzExtTerm"
        txt1kHzExtTerm.Size = New System.Drawing.Size(100, 19)
        txt1kHzExtTerm.TabIndex = 232
        '
        'btn1kHzExtTerm
        '
        btn1kHzExtTerm.Location = New System.Drawing.Point(12, 169)
        btn1kHzExtTerm.Name = "btn1kHzExtTerm"
        btn1kHzExtTerm.Size = New System.Drawing.Size(86, 23)
        btn1kHzExtTerm.TabIndex = 231
        btn1kHzExtTerm.Text = "1kHz(ExtTrm)"
        btn1kHzExtTerm.UseVisualStyleBackColor = True
        '
        'chkTexio
        '
        chkTexio.AutoSize = True
        chkTexio.Checked = True
        chkTexio.CheckState = System.Windows.Forms.CheckState.Checked
        chkTexio.Location = New System.Drawing.Point(7, 15)
        chkTexio.Name = "chkTexio"
        chkTexio.Size = New System.Drawing.Size(210, 16)
        chkTexio.TabIndex = 181
        chkTexio.Text = "PAR-A Series(TEXIO Power Supply)"
        chkTexio.UseVisualStyleBackColor = True
        '
        'txt1kHz4pole
        '
        txt1kHz4pole.Location = New System.Drawing.Point(104, 146)
        txt1kHz4pole.Name = "txt1kHz4pole"
        txt1kHz4pole.Size = New System.Drawing.Size(100, 19)
        txt1kHz4pole.TabIndex = 230
        '
        'txtPARcorrectionValue
        '
        txtPARcorrectionValue.Enabled = False
        txtPARcorrectionValue.Location = New System.Drawing.Point(122, 61)
        txtPARcorrectionValue.Name = "txtPARcorrectionValue"
        txtPARcorrectionValue.Size = New System.Drawing.Size(45, 19)
        txtPARcorrectionValue.TabIndex = 182
        txtPARcorrectionValue.Text = "0.0"
        '
        'txt1kHzEMS97
        '
        txt1kHzEMS97.Location = New System.Drawing.Point(104, 121)
        txt1kHzEMS97.Name = "txt1kHzEMS97"
        txt1kHzEMS97.Size = New System.Drawing.Size(100, 19)
        txt1kHzEMS97.TabIndex = 229
        '
        'btn1kHz4pole
        '
        btn1kHz4pole.Location = New System.Drawing.Point(12, 144)
        btn1kHz4pole.Name = "btn1kHz4pole"
        btn1kHz4pole.Size = New System.Drawing.Size(86, 23)
        btn1kHz4pole.TabIndex = 228
        btn1kHz4pole.Text = "1kHz(4pole)"
        btn1kHz4pole.UseVisualStyleBackColor = True
        '
        'lblPARcorrectionValue
        '
        lblPARcorrectionValue.AutoSize = True
        lblPARcorrectionValue.Location = New System.Drawing.Point(9, 65)
        lblPARcorrectionValue.Name = "lblPARcorrectionValue"
        lblPARcorrectionValue.Size = New System.Drawing.Size(107, 12)
        lblPARcorrectionValue.TabIndex = 183
        lblPARcorrectionValue.Text = "Correction Value(V)"
        '
        'btn1kHzEMS97
        '
        btn1kHzEMS97.Location = New System.Drawing.Point(12, 119)
        btn1kHzEMS97.Name = "btn1kHzEMS97"
        btn1kHzEMS97.Size = New System.Drawing.Size(86, 23)
        btn1kHzEMS97.TabIndex = 227
        btn1kHzEMS97.Text = "1kHz(EMS97)"
        btn1kHzEMS97.UseVisualStyleBackColor = True
        '
        'txtTexioInit
        '
        txtTexioInit.Enabled = False
        txtTexioInit.Location = New System.Drawing.Point(27, 32)
        txtTexioInit.Name = "txtTexioInit"
        txtTexioInit.Size = New System.Drawing.Size(45, 19)
        txtTexioInit.TabIndex = 184
        txtTexioInit.Text = "8.0"
        '
        'lblTexioInit
        '
        lblTexioInit.AutoSize = True
        lblTexioInit.Location = New System.Drawing.Point(78, 36)
        lblTexioInit.Name = "lblTexioInit"
        lblTexioInit.Size = New System.Drawing.Size(21, 12)
        lblTexioInit.TabIndex = 185
        lblTexioInit.Text = "(V)"
        '
        'lblTexioInit26V
        '
        lblTexioInit26V.AutoSize = True
        lblTexioInit26V.Location = New System.Drawing.Point(167, 36)
        lblTexioInit26V.Name = "lblTexioInit26V"
        lblTexioInit26V.Size = New System.Drawing.Size(21, 12)
        lblTexioInit26V.TabIndex = 226
        lblTexioInit26V.Text = "(V)"
        '
        'txtTexioInit26V
        '
        txtTexioInit26V.Enabled = False
        txtTexioInit26V.Location = New System.Drawing.Point(116, 32)
        txtTexioInit26V.Name = "txtTexioInit26V"
        txtTexioInit26V.Size = New System.Drawing.Size(45, 19)
        txtTexioInit26V.TabIndex = 225
        txtTexioInit26V.Text = "26.4"
        '
        'btnTestHowling
        '
        btnTestHowling.Location = New System.Drawing.Point(11, 90)
        btnTestHowling.Name = "btnTestHowling"
        btnTestHowling.Size = New System.Drawing.Size(61, 23)
        btnTestHowling.TabIndex = 125
        btnTestHowling.Text = "Howling"
        btnTestHowling.UseVisualStyleBackColor = True
        '
        'btn014tx
        '
        btn014tx.Location = New System.Drawing.Point(78, 90)
        btn014tx.Name = "btn014tx"
        btn014tx.Size = New System.Drawing.Size(77, 23)
        btn014tx.TabIndex = 127
        btn014tx.Text = "RF014 stop"
        btn014tx.UseVisualStyleBackColor = True
        '
        'btnTestCSopp
        '
        btnTestCSopp.Location = New System.Drawing.Point(838, 532)
        btnTestCSopp.Name = "btnTestCSopp"
        btnTestCSopp.Size = New System.Drawing.Size(57, 23)
        btnTestCSopp.TabIndex = 224
        btnTestCSopp.Text = "CS opp"
        btnTestCSopp.UseVisualStyleBackColor = True
        '
        'lblFreqTestRx
        '
        lblFreqTestRx.AutoSize = True
        lblFreqTestRx.Location = New System.Drawing.Point(1017, 188)
        lblFreqTestRx.Name = "lblFreqTestRx"
        lblFreqTestRx.Size = New System.Drawing.Size(47, 12)
        lblFreqTestRx.TabIndex = 223
        lblFreqTestRx.Text = "Test RX"
        lblFreqTestRx.Visible = False
        '
        'lblFreqTestTx
        '
        lblFreqTestTx.AutoSize = True
        lblFreqTestTx.Location = New System.Drawing.Point(1017, 130)
        lblFreqTestTx.Name = "lblFreqTestTx"
        lblFreqTestTx.Size = New System.Drawing.Size(46, 12)
        lblFreqTestTx.TabIndex = 222
        lblFreqTestTx.Text = "Test TX"
        lblFreqTestTx.Visible = False
        '
        'lblFreqAdjRx
        '
        lblFreqAdjRx.AutoSize = True
        lblFreqAdjRx.Location = New System.Drawing.Point(1017, 77)
        lblFreqAdjRx.Name = "lblFreqAdjRx"
        lblFreqAdjRx.Size = New System.Drawing.Size(41, 12)
        lblFreqAdjRx.TabIndex = 221
        lblFreqAdjRx.Text = "Adj RX"
        lblFreqAdjRx.Visible = False
        '
        'lblFreqAdjTx
        '
        lblFreqAdjTx.AutoSize = True
        lblFreqAdjTx.Location = New System.Drawing.Point(1017, 28)
        lblFreqAdjTx.Name = "lblFreqAdjTx"
        lblFreqAdjTx.Size = New System.Drawing.Size(40, 12)
        lblFreqAdjTx.TabIndex = 220
        lblFreqAdjTx.Text = "Adj TX"
        lblFreqAdjTx.Visible = False
        '
        'txtFreqTestRx
        '
        txtFreqTestRx.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtFreqTestRx.Location = New System.Drawing.Point(1017, 203)
        txtFreqTestRx.Multiline = True
        txtFreqTestRx.Name = "txtFreqTestRx"
        txtFreqTestRx.Size = New System.Drawing.Size(190, 24)
        txtFreqTestRx.TabIndex = 219
        txtFreqTestRx.Visible = False
        '
        'txtFreqAdjRx
        '
        txtFreqAdjRx.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtFreqAdjRx.Location = New System.Drawing.Point(1017, 92)
        txtFreqAdjRx.Multiline = True
        txtFreqAdjRx.Name = "txtFreqAdjRx"
        txtFreqAdjRx.Size = New System.Drawing.Size(190, 24)
        txtFreqAdjRx.TabIndex = 218
        txtFreqAdjRx.Visible = False
        '
        'txtFreqTestTx
        '
        txtFreqTestTx.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtFreqTestTx.Location = New System.Drawing.Point(1017, 145)
        txtFreqTestTx.Multiline = True
        txtFreqTestTx.Name = "txtFreqTestTx"
        txtFreqTestTx.Size = New System.Drawing.Size(190, 24)
        txtFreqTestTx.TabIndex = 217
        txtFreqTestTx.Visible = False
        '
        'txtFreqAdjTx
        '
        txtFreqAdjTx.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtFreqAdjTx.Location = New System.Drawing.Point(1017, 43)
        txtFreqAdjTx.Multiline = True
        txtFreqAdjTx.Name = "txtFreqAdjTx"
        txtFreqAdjTx.Size = New System.Drawing.Size(190, 24)
        txtFreqAdjTx.TabIndex = 216
        txtFreqAdjTx.Visible = False
        '
        'btnBTvoxADget
        '
        btnBTvoxADget.Location = New System.Drawing.Point(901, 532)
        btnBTvoxADget.Name = "btnBTvoxADget"
        btnBTvoxADget.Size = New System.Drawing.Size(110, 23)
        btnBTvoxADget.TabIndex = 215
        btnBTvoxADget.Text = "BT VOX A/D GET"
        btnBTvoxADget.UseVisualStyleBackColor = True
        btnBTvoxADget.Visible = False
        '
        'TextBox1
        '
        TextBox1.BackColor = System.Drawing.Color.Blue
        TextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        TextBox1.Location = New System.Drawing.Point(256, 555)
        TextBox1.Name = "TextBox1"
        TextBox1.ReadOnly = True
        TextBox1.Size = New System.Drawing.Size(407, 19)
        TextBox1.TabIndex = 214
        TextBox1.Text = "モデル追加時は、カスタムPN9を使うかどうかを確認する"
        TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        TextBox1.Visible = False
        '
        'btnGotoAndStartAging
        '
        btnGotoAndStartAging.Location = New System.Drawing.Point(444, 80)
        btnGotoAndStartAging.Name = "btnGotoAndStartAging"
        btnGotoAndStartAging.Size = New System.Drawing.Size(132, 23)
        btnGotoAndStartAging.TabIndex = 213
        btnGotoAndStartAging.Text = "Goto && start Aging"
        btnGotoAndStartAging.UseVisualStyleBackColor = True
        btnGotoAndStartAging.Visible = False
        '
        'chkAlarmCheck
        '
        chkAlarmCheck.AutoSize = True
        chkAlarmCheck.Location = New System.Drawing.Point(692, 87)
        chkAlarmCheck.Name = "chkAlarmCheck"
        chkAlarmCheck.Size = New System.Drawing.Size(88, 16)
        chkAlarmCheck.TabIndex = 212
        chkAlarmCheck.Text = "Alarm check"
        chkAlarmCheck.UseVisualStyleBackColor = True
        '
        'btnGotoAging
        '
        btnGotoAging.Location = New System.Drawing.Point(340, 80)
        btnGotoAging.Name = "btnGotoAging"
        btnGotoAging.Size = New System.Drawing.Size(98, 23)
        btnGotoAging.TabIndex = 211
        btnGotoAging.Text = "Goto Aging"
        btnGotoAging.UseVisualStyleBackColor = True
        btnGotoAging.Visible = False
        '
        'chkAdjAndTest
        '
        chkAdjAndTest.AutoSize = True
        chkAdjAndTest.Location = New System.Drawing.Point(301, 81)
        chkAdjAndTest.Name = "chkAdjAndTest"
        chkAdjAndTest.Size = New System.Drawing.Size(36, 16)
        chkAdjAndTest.TabIndex = 210
        chkAdjAndTest.Text = "続"
        chkAdjAndTest.UseVisualStyleBackColor = True
        '
        'chkAllCh
        '
        chkAllCh.AutoSize = True
        chkAllCh.Location = New System.Drawing.Point(256, 81)
        chkAllCh.Name = "chkAllCh"
        chkAllCh.Size = New System.Drawing.Size(36, 16)
        chkAllCh.TabIndex = 209
        chkAllCh.Text = "全"
        chkAllCh.UseVisualStyleBackColor = True
        chkAllCh.Visible = False
        '
        'chkDisableMacAddressCheck
        '
        chkDisableMacAddressCheck.AutoSize = True
        chkDisableMacAddressCheck.Enabled = False
        chkDisableMacAddressCheck.Location = New System.Drawing.Point(913, 566)
        chkDisableMacAddressCheck.Name = "chkDisableMacAddressCheck"
        chkDisableMacAddressCheck.Size = New System.Drawing.Size(250, 16)
        chkDisableMacAddressCheck.TabIndex = 190
        chkDisableMacAddressCheck.Text = "Disable(DPX2/S71/S72/M61/M62//BU61D)"
        chkDisableMacAddressCheck.UseVisualStyleBackColor = True
        '
        'lblBBtest
        '
        lblBBtest.AutoSize = True
        lblBBtest.Location = New System.Drawing.Point(1117, 243)
        lblBBtest.Name = "lblBBtest"
        lblBBtest.Size = New System.Drawing.Size(90, 12)
        lblBBtest.TabIndex = 189
        lblBBtest.Text = "BaseBandStatus"
        lblBBtest.Visible = False
        '
        'txtSinc
        '
        txtSinc.BackColor = System.Drawing.Color.Blue
        txtSinc.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtSinc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txtSinc.Location = New System.Drawing.Point(923, 223)
        txtSinc.Name = "txtSinc"
        txtSinc.ReadOnly = True
        txtSinc.Size = New System.Drawing.Size(85, 23)
        txtSinc.TabIndex = 188
        txtSinc.Text = "SINCあり"
        txtSinc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        txtSinc.Visible = False
        '
        'txtNoSinc
        '
        txtNoSinc.BackColor = System.Drawing.Color.Red
        txtNoSinc.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtNoSinc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txtNoSinc.Location = New System.Drawing.Point(923, 194)
        txtNoSinc.Name = "txtNoSinc"
        txtNoSinc.ReadOnly = True
        txtNoSinc.Size = New System.Drawing.Size(85, 23)
        txtNoSinc.TabIndex = 187
        txtNoSinc.Text = "SINCなし"
        txtNoSinc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        txtNoSinc.Visible = False
        '
        'txtTexioSettingVoltage
        '
        txtTexioSettingVoltage.Location = New System.Drawing.Point(792, 52)
        txtTexioSettingVoltage.Name = "txtTexioSettingVoltage"
        txtTexioSettingVoltage.Size = New System.Drawing.Size(100, 19)
        txtTexioSettingVoltage.TabIndex = 180
        '
        'btnOpenClosePWA
        '
        btnOpenClosePWA.Location = New System.Drawing.Point(792, 23)
        btnOpenClosePWA.Name = "btnOpenClosePWA"
        btnOpenClosePWA.Size = New System.Drawing.Size(83, 23)
        btnOpenClosePWA.TabIndex = 179
        btnOpenClosePWA.Text = "OPEN"
        btnOpenClosePWA.UseVisualStyleBackColor = True
        '
        'txtMacAddress
        '
        txtMacAddress.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        txtMacAddress.Location = New System.Drawing.Point(901, 600)
        txtMacAddress.MaxLength = 14
        txtMacAddress.Name = "txtMacAddress"
        txtMacAddress.Size = New System.Drawing.Size(185, 28)
        txtMacAddress.TabIndex = 178
        txtMacAddress.Text = "2442 BC FFFFFF"
        txtMacAddress.Visible = False
        '
        'lblMacAddress
        '
        lblMacAddress.AutoSize = True
        lblMacAddress.Location = New System.Drawing.Point(899, 585)
        lblMacAddress.Name = "lblMacAddress"
        lblMacAddress.Size = New System.Drawing.Size(127, 12)
        lblMacAddress.TabIndex = 142
        lblMacAddress.Text = "Bluetooth MAC address"
        lblMacAddress.Visible = False
        '
        'chkJapanese
        '
        chkJapanese.AutoSize = True
        chkJapanese.Location = New System.Drawing.Point(793, 294)
        chkJapanese.Name = "chkJapanese"
        chkJapanese.Size = New System.Drawing.Size(73, 16)
        chkJapanese.TabIndex = 141
        chkJapanese.Text = "Japanese"
        chkJapanese.UseVisualStyleBackColor = True
        '
        'lbl5Wjudge
        '
        lbl5Wjudge.AutoSize = True
        lbl5Wjudge.Location = New System.Drawing.Point(917, 290)
        lbl5Wjudge.Name = "lbl5Wjudge"
        lbl5Wjudge.Size = New System.Drawing.Size(101, 12)
        lbl5Wjudge.TabIndex = 140
        lbl5Wjudge.Text = "5W judge Min.(mW)"
        '
        'txt5Wjudge
        '
        txt5Wjudge.Enabled = False
        txt5Wjudge.Location = New System.Drawing.Point(1024, 287)
        txt5Wjudge.Name = "txt5Wjudge"
        txt5Wjudge.Size = New System.Drawing.Size(52, 19)
        txt5Wjudge.TabIndex = 139
        txt5Wjudge.Text = "5000"
        '
        'lbl5Wadj
        '
        lbl5Wadj.AutoSize = True
        lbl5Wadj.Location = New System.Drawing.Point(917, 264)
        lbl5Wadj.Name = "lbl5Wadj"
        lbl5Wadj.Size = New System.Drawing.Size(67, 12)
        lbl5Wadj.TabIndex = 138
        lbl5Wadj.Text = "5W adj.(mW)"
        '
        'txt5Wadj
        '
        txt5Wadj.Enabled = False
        txt5Wadj.Location = New System.Drawing.Point(990, 261)
        txt5Wadj.Name = "txt5Wadj"
        txt5Wadj.Size = New System.Drawing.Size(45, 19)
        txt5Wadj.TabIndex = 133
        txt5Wadj.Text = "5100"
        '
        'btnTestMode
        '
        btnTestMode.Location = New System.Drawing.Point(582, 80)
        btnTestMode.Name = "btnTestMode"
        btnTestMode.Size = New System.Drawing.Size(98, 23)
        btnTestMode.TabIndex = 132
        btnTestMode.Text = "Test Mode"
        btnTestMode.UseVisualStyleBackColor = True
        btnTestMode.Visible = False
        '
        'grpModel
        '
        grpModel.Controls.Add(Me.rdoModelM80)
        grpModel.Controls.Add(Me.rdoModelS72)
        grpModel.Controls.Add(Me.rdoModelM62)
        grpModel.Controls.Add(Me.rdoModelBU61D)
        grpModel.Controls.Add(Me.rdoModelM61)
        grpModel.Controls.Add(Me.rdoModelGSCRT)
        grpModel.Controls.Add(Me.rdoModelSTJRT)
        grpModel.Controls.Add(Me.rdoModelGen)
        grpModel.Controls.Add(Me.rdoModelGSCR)
        grpModel.Controls.Add(Me.rdoModelS71)
        grpModel.Controls.Add(Me.rdoModelSTJR)
        grpModel.Controls.Add(Me.rdoModelDPX2)
        grpModel.Controls.Add(Me.rdoModelBU60D)
        grpModel.Controls.Add(Me.rdoModelDC46)
        grpModel.Controls.Add(Me.rdoModelDPX1)
        grpModel.Controls.Add(Me.rdoModelDC15)
        grpModel.Controls.Add(Me.rdoModelBU70D)
        grpModel.Controls.Add(Me.rdoModelM60)
        grpModel.Controls.Add(Me.rdoModelS70)
        grpModel.Location = New System.Drawing.Point(256, 563)
        grpModel.Name = "grpModel"
        grpModel.Size = New System.Drawing.Size(636, 62)
        grpModel.TabIndex = 131
        grpModel.TabStop = False
        '
        'rdoModelM80
        '
        Me.rdoModelM80.AutoSize = True
        Me.rdoModelM80.Location = New System.Drawing.Point(60, 35)
        Me.rdoModelM80.Name = "rdoModelM80"
        Me.rdoModelM80.Size = New System.Drawing.Size(44, 16)
        Me.rdoModelM80.TabIndex = 19
        Me.rdoModelM80.Text = "M80"
        Me.rdoModelM80.UseVisualStyleBackColor = True
        '
        'rdoModelS72
        '
        Me.rdoModelS72.AutoSize = True
        Me.rdoModelS72.Location = New System.Drawing.Point(108, 14)
        Me.rdoModelS72.Name = "rdoModelS72"
        Me.rdoModelS72.Size = New System.Drawing.Size(42, 16)
        Me.rdoModelS72.TabIndex = 18
        Me.rdoModelS72.Text = "S72"
        Me.rdoModelS72.UseVisualStyleBackColor = True
        '
        'rdoModelM62
        '
        Me.rdoModelM62.AutoSize = True
        Me.rdoModelM62.Location = New System.Drawing.Point(156, 35)
        Me.rdoModelM62.Name = "rdoModelM62"
        Me.rdoModelM62.Size = New System.Drawing.Size(44, 16)
        Me.rdoModelM62.TabIndex = 17
        Me.rdoModelM62.Text = "M62"
        Me.rdoModelM62.UseVisualStyleBackColor = True
        '
        'rdoModelBU61D
        '
        Me.rdoModelBU61D.AutoSize = True
        Me.rdoModelBU61D.Location = New System.Drawing.Point(271, 35)
        Me.rdoModelBU61D.Name = "rdoModelBU61D"
        Me.rdoModelBU61D.Size = New System.Drawing.Size(59, 16)
        Me.rdoModelBU61D.TabIndex = 16
        Me.rdoModelBU61D.Text = "BU61D"
        Me.rdoModelBU61D.UseVisualStyleBackColor = True
        '
        'rdoModelM61
        '
        Me.rdoModelM61.AutoSize = True
        Me.rdoModelM61.Location = New System.Drawing.Point(108, 35)
        Me.rdoModelM61.Name = "rdoModelM61"
        Me.rdoModelM61.Size = New System.Drawing.Size(44, 16)
        Me.rdoModelM61.TabIndex = 15
        Me.rdoModelM61.Text = "M61"
        Me.rdoModelM61.UseVisualStyleBackColor = True
        '
        'rdoModelGSCRT
        '
        Me.rdoModelGSCRT.AutoSize = True
        Me.rdoModelGSCRT.Location = New System.Drawing.Point(521, 14)
        Me.rdoModelGSCRT.Name = "rdoModelGSCRT"
        Me.rdoModelGSCRT.Size = New System.Drawing.Size(61, 16)
        Me.rdoModelGSCRT.TabIndex = 14
        Me.rdoModelGSCRT.Text = "GSCRT"
        Me.rdoModelGSCRT.UseVisualStyleBackColor = True
        '
        'rdoModelSTJRT
        '
        Me.rdoModelSTJRT.AutoSize = True
        Me.rdoModelSTJRT.Location = New System.Drawing.Point(398, 14)
        Me.rdoModelSTJRT.Name = "rdoModelSTJRT"
        Me.rdoModelSTJRT.Size = New System.Drawing.Size(59, 16)
        Me.rdoModelSTJRT.TabIndex = 13
        Me.rdoModelSTJRT.Text = "STJRT"
        Me.rdoModelSTJRT.UseVisualStyleBackColor = True
        '
        'rdoModelGen
        '
        Me.rdoModelGen.AutoSize = True
        Me.rdoModelGen.Location = New System.Drawing.Point(456, 35)
        Me.rdoModelGen.Name = "rdoModelGen"
        Me.rdoModelGen.Size = New System.Drawing.Size(45, 16)
        Me.rdoModelGen.TabIndex = 12
        Me.rdoModelGen.Text = "Gen."
        Me.rdoModelGen.UseVisualStyleBackColor = True
        '
        'rdoModelGSCR
        '
        Me.rdoModelGSCR.AutoSize = True
        Me.rdoModelGSCR.Location = New System.Drawing.Point(463, 14)
        Me.rdoModelGSCR.Name = "rdoModelGSCR"
        Me.rdoModelGSCR.Size = New System.Drawing.Size(54, 16)
        Me.rdoModelGSCR.TabIndex = 11
        Me.rdoModelGSCR.Text = "GSCR"
        Me.rdoModelGSCR.UseVisualStyleBackColor = True
        '
        'rdoModelS71
        '
        Me.rdoModelS71.AutoSize = True
        Me.rdoModelS71.Location = New System.Drawing.Point(60, 14)
        Me.rdoModelS71.Name = "rdoModelS71"
        Me.rdoModelS71.Size = New System.Drawing.Size(42, 16)
        Me.rdoModelS71.TabIndex = 10
        Me.rdoModelS71.Text = "S71"
        Me.rdoModelS71.UseVisualStyleBackColor = True
        '
        'rdoModelSTJR
        '
        Me.rdoModelSTJR.AutoSize = True
        Me.rdoModelSTJR.Location = New System.Drawing.Point(340, 14)
        Me.rdoModelSTJR.Name = "rdoModelSTJR"
        Me.rdoModelSTJR.Size = New System.Drawing.Size(52, 16)
        Me.rdoModelSTJR.TabIndex = 9
        Me.rdoModelSTJR.Text = "STJR"
        Me.rdoModelSTJR.UseVisualStyleBackColor = True
        '
        'rdoModelDPX2
        '
        Me.rdoModelDPX2.AutoSize = True
        Me.rdoModelDPX2.Location = New System.Drawing.Point(283, 14)
        Me.rdoModelDPX2.Name = "rdoModelDPX2"
        Me.rdoModelDPX2.Size = New System.Drawing.Size(51, 16)
        Me.rdoModelDPX2.TabIndex = 8
        Me.rdoModelDPX2.Text = "DPX2"
        Me.rdoModelDPX2.UseVisualStyleBackColor = True
        '
        'rdoModelBU60D
        '
        Me.rdoModelBU60D.AutoSize = True
        Me.rdoModelBU60D.Location = New System.Drawing.Point(206, 35)
        Me.rdoModelBU60D.Name = "rdoModelBU60D"
        Me.rdoModelBU60D.Size = New System.Drawing.Size(59, 16)
        Me.rdoModelBU60D.TabIndex = 7
        Me.rdoModelBU60D.Text = "BU60D"
        Me.rdoModelBU60D.UseVisualStyleBackColor = True
        '
        'rdoModelDC46
        '
        Me.rdoModelDC46.AutoSize = True
        Me.rdoModelDC46.Location = New System.Drawing.Point(393, 35)
        Me.rdoModelDC46.Name = "rdoModelDC46"
        Me.rdoModelDC46.Size = New System.Drawing.Size(57, 16)
        Me.rdoModelDC46.TabIndex = 6
        Me.rdoModelDC46.Text = "DC46*"
        Me.rdoModelDC46.UseVisualStyleBackColor = True
        '
        'rdoModelDPX1
        '
        Me.rdoModelDPX1.AutoSize = True
        Me.rdoModelDPX1.Location = New System.Drawing.Point(226, 14)
        Me.rdoModelDPX1.Name = "rdoModelDPX1"
        Me.rdoModelDPX1.Size = New System.Drawing.Size(51, 16)
        Me.rdoModelDPX1.TabIndex = 5
        Me.rdoModelDPX1.Text = "DPX1"
        Me.rdoModelDPX1.UseVisualStyleBackColor = True
        '
        'rdoModelDC15
        '
        Me.rdoModelDC15.AutoSize = True
        Me.rdoModelDC15.Location = New System.Drawing.Point(336, 35)
        Me.rdoModelDC15.Name = "rdoModelDC15"
        Me.rdoModelDC15.Size = New System.Drawing.Size(57, 16)
        Me.rdoModelDC15.TabIndex = 4
        Me.rdoModelDC15.Text = "DC15*"
        Me.rdoModelDC15.UseVisualStyleBackColor = True
        '
        'rdoModelBU70D
        '
        Me.rdoModelBU70D.AutoSize = True
        Me.rdoModelBU70D.Location = New System.Drawing.Point(158, 14)
        Me.rdoModelBU70D.Name = "rdoModelBU70D"
        Me.rdoModelBU70D.Size = New System.Drawing.Size(59, 16)
        Me.rdoModelBU70D.TabIndex = 2
        Me.rdoModelBU70D.Text = "BU70D"
        Me.rdoModelBU70D.UseVisualStyleBackColor = True
        '
        'rdoModelM60
        '
        Me.rdoModelM60.AutoSize = True
        Me.rdoModelM60.Location = New System.Drawing.Point(12, 35)
        Me.rdoModelM60.Name = "rdoModelM60"
        Me.rdoModelM60.Size = New System.Drawing.Size(44, 16)
        Me.rdoModelM60.TabIndex = 1
        Me.rdoModelM60.Text = "M60"
        Me.rdoModelM60.UseVisualStyleBackColor = True
        '
        'rdoModelS70
        '
        Me.rdoModelS70.AutoSize = True
        Me.rdoModelS70.Location = New System.Drawing.Point(12, 14)
        Me.rdoModelS70.Name = "rdoModelS70"
        Me.rdoModelS70.Size = New System.Drawing.Size(42, 16)
        Me.rdoModelS70.TabIndex = 0
        Me.rdoModelS70.Text = "S70"
        Me.rdoModelS70.UseVisualStyleBackColor = True
        '
        'btnSaveCheckedItem
        '
        btnSaveCheckedItem.Location = New System.Drawing.Point(793, 227)
        btnSaveCheckedItem.Name = "btnSaveCheckedItem"
        btnSaveCheckedItem.Size = New System.Drawing.Size(102, 62)
        btnSaveCheckedItem.TabIndex = 130
        btnSaveCheckedItem.Text = "Write to RADIO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Checked Test" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "item only)"
        btnSaveCheckedItem.UseVisualStyleBackColor = True
        '
        'btnReadSave
        '
        btnReadSave.Location = New System.Drawing.Point(793, 167)
        btnReadSave.Name = "btnReadSave"
        btnReadSave.Size = New System.Drawing.Size(102, 58)
        btnReadSave.TabIndex = 128
        btnReadSave.Text = "File Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Radio's ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Test item)"
        btnReadSave.UseVisualStyleBackColor = True
        '
        'btnTestCS
        '
        btnTestCS.Location = New System.Drawing.Point(796, 532)
        btnTestCS.Name = "btnTestCS"
        btnTestCS.Size = New System.Drawing.Size(36, 23)
        btnTestCS.TabIndex = 126
        btnTestCS.Text = "CS"
        btnTestCS.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(923, 173)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(38, 12)
        Label1.TabIndex = 123
        Label1.Text = "Label1"
        Label1.Visible = False
        '
        'btnStop
        '
        btnStop.Enabled = False
        btnStop.Location = New System.Drawing.Point(923, 144)
        btnStop.Name = "btnStop"
        btnStop.Size = New System.Drawing.Size(64, 23)
        btnStop.TabIndex = 124
        btnStop.Text = "STOP"
        btnStop.UseVisualStyleBackColor = True
        btnStop.Visible = False
        '
        'btnSave
        '
        btnSave.Location = New System.Drawing.Point(792, 103)
        btnSave.Name = "btnSave"
        btnSave.Size = New System.Drawing.Size(102, 62)
        btnSave.TabIndex = 123
        btnSave.Text = "File Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Utility's ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Test item)"
        btnSave.UseVisualStyleBackColor = True
        '
        'btnUserReset
        '
        btnUserReset.Location = New System.Drawing.Point(548, 52)
        btnUserReset.Name = "btnUserReset"
        btnUserReset.Size = New System.Drawing.Size(83, 23)
        btnUserReset.TabIndex = 122
        btnUserReset.Text = "User Reset"
        btnUserReset.UseVisualStyleBackColor = True
        '
        'btnAllBlack
        '
        btnAllBlack.Location = New System.Drawing.Point(444, 52)
        btnAllBlack.Name = "btnAllBlack"
        btnAllBlack.Size = New System.Drawing.Size(98, 23)
        btnAllBlack.TabIndex = 121
        btnAllBlack.Text = "ALL Black"
        btnAllBlack.UseVisualStyleBackColor = True
        '
        'btnExitFact
        '
        btnExitFact.Location = New System.Drawing.Point(340, 52)
        btnExitFact.Name = "btnExitFact"
        btnExitFact.Size = New System.Drawing.Size(98, 23)
        btnExitFact.TabIndex = 120
        btnExitFact.Text = "Exit Factory"
        btnExitFact.UseVisualStyleBackColor = True
        '
        'btnClearTextbox
        '
        btnClearTextbox.Location = New System.Drawing.Point(270, 52)
        btnClearTextbox.Name = "btnClearTextbox"
        btnClearTextbox.Size = New System.Drawing.Size(64, 23)
        btnClearTextbox.TabIndex = 119
        btnClearTextbox.Text = "CLEAR"
        btnClearTextbox.UseVisualStyleBackColor = True
        '
        'grpTest
        '
        grpTest.Controls.Add(Me.txtTestATT)
        grpTest.Controls.Add(Me.chkTestATT)
        grpTest.Controls.Add(Me.btnCheckExtTestNGitem)
        grpTest.Controls.Add(Me.btnCheckTestNGitem)
        grpTest.Controls.Add(Me.lblAutoSave)
        grpTest.Controls.Add(Me.txtTestDevBT)
        grpTest.Controls.Add(Me.chkTestDevBT)
        grpTest.Controls.Add(Me.lblMinus3BT)
        grpTest.Controls.Add(Me.lblMinus1BT)
        grpTest.Controls.Add(Me.lblPlus1BT)
        grpTest.Controls.Add(Me.lblPlus3BT)
        grpTest.Controls.Add(Me.txtMinus3BT)
        grpTest.Controls.Add(Me.txtMinus1BT)
        grpTest.Controls.Add(Me.txtPlus3BT)
        grpTest.Controls.Add(Me.txtPlus1BT)
        grpTest.Controls.Add(Me.chkTestFskErrorBT)
        grpTest.Controls.Add(Me.txtTestFskErrorBT)
        grpTest.Controls.Add(Me.chkTestCurrent)
        grpTest.Controls.Add(Me.txtTestCurrent)
        grpTest.Controls.Add(Me.chkTestBatt)
        grpTest.Controls.Add(Me.txtTestBatt)
        grpTest.Controls.Add(Me.txtTestBERbt)
        grpTest.Controls.Add(Me.chkTestBERbt)
        grpTest.Controls.Add(Me.txtTestDev2)
        grpTest.Controls.Add(Me.chkTestDev2)
        grpTest.Controls.Add(Me.txtTestBER26V)
        grpTest.Controls.Add(Me.txtTestFreq2)
        grpTest.Controls.Add(Me.chkTestBER26V)
        grpTest.Controls.Add(Me.chkTestFreq2)
        grpTest.Controls.Add(Me.lblMinus3)
        grpTest.Controls.Add(Me.lblMinus1)
        grpTest.Controls.Add(Me.lblPlus1)
        grpTest.Controls.Add(Me.lblPlus3)
        grpTest.Controls.Add(Me.txtMinus3)
        grpTest.Controls.Add(Me.txtMinus1)
        grpTest.Controls.Add(Me.txtPlus3)
        grpTest.Controls.Add(Me.txtPlus1)
        grpTest.Controls.Add(Me.lblLossTest)
        grpTest.Controls.Add(Me.txtLossTest)
        grpTest.Controls.Add(Me.chkAutoSave)
        grpTest.Controls.Add(Me.txtTestTemp)
        grpTest.Controls.Add(Me.chkTestTemp)
        grpTest.Controls.Add(Me.txtTestSmt2)
        grpTest.Controls.Add(Me.chkTestSmt2)
        grpTest.Controls.Add(Me.btnSelExtTest)
        grpTest.Controls.Add(Me.btnSelNmlTest)
        grpTest.Controls.Add(Me.cmbCHtest)
        grpTest.Controls.Add(Me.chkTestHarmL)
        grpTest.Controls.Add(Me.chkTestHarmM)
        grpTest.Controls.Add(Me.chkTestAcprL)
        grpTest.Controls.Add(Me.chkTestAcprM)
        grpTest.Controls.Add(Me.txtTestAcprH)
        grpTest.Controls.Add(Me.txtTestAcprM)
        grpTest.Controls.Add(Me.txtTestObw)
        grpTest.Controls.Add(Me.chkTestAgc)
        grpTest.Controls.Add(Me.chkTest1KHZ)
        grpTest.Controls.Add(Me.txtTestBER)
        grpTest.Controls.Add(Me.chkTestFskError)
        grpTest.Controls.Add(Me.txtTestCS)
        grpTest.Controls.Add(Me.txtTestAgc)
        grpTest.Controls.Add(Me.txtTestSmt)
        grpTest.Controls.Add(Me.txtTestFskError)
        grpTest.Controls.Add(Me.txtTestSql)
        grpTest.Controls.Add(Me.txtTest1KHZ)
        grpTest.Controls.Add(Me.txtTestDev)
        grpTest.Controls.Add(Me.chkTestAcprH)
        grpTest.Controls.Add(Me.txtTestPowL)
        grpTest.Controls.Add(Me.txtTestAcprL)
        grpTest.Controls.Add(Me.txtTestPowM)
        grpTest.Controls.Add(Me.chkTestObw)
        grpTest.Controls.Add(Me.txtTestPowH)
        grpTest.Controls.Add(Me.txtTestHarmL)
        grpTest.Controls.Add(Me.txtTestFreq)
        grpTest.Controls.Add(Me.chkTestHarmH)
        grpTest.Controls.Add(Me.chkTestBER)
        grpTest.Controls.Add(Me.txtTestHarmM)
        grpTest.Controls.Add(Me.chkTestCS)
        grpTest.Controls.Add(Me.txtTestHarmH)
        grpTest.Controls.Add(Me.chkTestSmt)
        grpTest.Controls.Add(Me.btnTest)
        grpTest.Controls.Add(Me.chkTestSql)
        grpTest.Controls.Add(Me.chkTestFreq)
        grpTest.Controls.Add(Me.chkTestDev)
        grpTest.Controls.Add(Me.chkTestPowH)
        grpTest.Controls.Add(Me.chkTestPowL)
        grpTest.Controls.Add(Me.chkTestPowM)
        grpTest.Location = New System.Drawing.Point(256, 101)
        grpTest.Name = "grpTest"
        grpTest.Size = New System.Drawing.Size(530, 460)
        grpTest.TabIndex = 118
        grpTest.TabStop = False
        '
        'txtTestATT
        '
        Me.txtTestATT.Location = New System.Drawing.Point(417, 126)
        Me.txtTestATT.Name = "txtTestATT"
        Me.txtTestATT.Size = New System.Drawing.Size(100, 19)
        Me.txtTestATT.TabIndex = 174
        '
        'chkTestATT
        '
        Me.chkTestATT.AutoSize = True
        Me.chkTestATT.Location = New System.Drawing.Point(424, 105)
        Me.chkTestATT.Name = "chkTestATT"
        Me.chkTestATT.Size = New System.Drawing.Size(46, 16)
        Me.chkTestATT.TabIndex = 173
        Me.chkTestATT.Text = "ATT"
        Me.chkTestATT.UseVisualStyleBackColor = True
        '
        'btnCheckExtTestNGitem
        '
        Me.btnCheckExtTestNGitem.Location = New System.Drawing.Point(258, 52)
        Me.btnCheckExtTestNGitem.Name = "btnCheckExtTestNGitem"
        Me.btnCheckExtTestNGitem.Size = New System.Drawing.Size(55, 23)
        Me.btnCheckExtTestNGitem.TabIndex = 172
        Me.btnCheckExtTestNGitem.Text = "NG chk"
        Me.btnCheckExtTestNGitem.UseVisualStyleBackColor = True
        '
        'btnCheckTestNGitem
        '
        Me.btnCheckTestNGitem.Location = New System.Drawing.Point(124, 52)
        Me.btnCheckTestNGitem.Name = "btnCheckTestNGitem"
        Me.btnCheckTestNGitem.Size = New System.Drawing.Size(55, 23)
        Me.btnCheckTestNGitem.TabIndex = 171
        Me.btnCheckTestNGitem.Text = "NG chk"
        Me.btnCheckTestNGitem.UseVisualStyleBackColor = True
        '
        'lblAutoSave
        '
        Me.lblAutoSave.AutoSize = True
        Me.lblAutoSave.Location = New System.Drawing.Point(32, 24)
        Me.lblAutoSave.Name = "lblAutoSave"
        Me.lblAutoSave.Size = New System.Drawing.Size(57, 12)
        Me.lblAutoSave.TabIndex = 170
        Me.lblAutoSave.Text = "Auto save"
        '
        'txtTestDevBT
        '
        Me.txtTestDevBT.Location = New System.Drawing.Point(275, 433)
        Me.txtTestDevBT.Name = "txtTestDevBT"
        Me.txtTestDevBT.Size = New System.Drawing.Size(100, 19)
        Me.txtTestDevBT.TabIndex = 169
        '
        'chkTestDevBT
        '
        Me.chkTestDevBT.AutoSize = True
        Me.chkTestDevBT.Location = New System.Drawing.Point(209, 434)
        Me.chkTestDevBT.Name = "chkTestDevBT"
        Me.chkTestDevBT.Size = New System.Drawing.Size(66, 16)
        Me.chkTestDevBT.TabIndex = 168
        Me.chkTestDevBT.Text = "DEV BT"
        Me.chkTestDevBT.UseVisualStyleBackColor = True
        '
        'lblMinus3BT
        '
        Me.lblMinus3BT.AutoSize = True
        Me.lblMinus3BT.Location = New System.Drawing.Point(382, 354)
        Me.lblMinus3BT.Name = "lblMinus3BT"
        Me.lblMinus3BT.Size = New System.Drawing.Size(17, 12)
        Me.lblMinus3BT.TabIndex = 167
        Me.lblMinus3BT.Text = "-3"
        '
        'lblMinus1BT
        '
        Me.lblMinus1BT.AutoSize = True
        Me.lblMinus1BT.Location = New System.Drawing.Point(382, 329)
        Me.lblMinus1BT.Name = "lblMinus1BT"
        Me.lblMinus1BT.Size = New System.Drawing.Size(17, 12)
        Me.lblMinus1BT.TabIndex = 166
        Me.lblMinus1BT.Text = "-1"
        '
        'lblPlus1BT
        '
        Me.lblPlus1BT.AutoSize = True
        Me.lblPlus1BT.Location = New System.Drawing.Point(382, 304)
        Me.lblPlus1BT.Name = "lblPlus1BT"
        Me.lblPlus1BT.Size = New System.Drawing.Size(17, 12)
        Me.lblPlus1BT.TabIndex = 165
        Me.lblPlus1BT.Text = "+1"
        '
        'lblPlus3BT
        '
        Me.lblPlus3BT.AutoSize = True
        Me.lblPlus3BT.Location = New System.Drawing.Point(381, 280)
        Me.lblPlus3BT.Name = "lblPlus3BT"
        Me.lblPlus3BT.Size = New System.Drawing.Size(17, 12)
        Me.lblPlus3BT.TabIndex = 164
        Me.lblPlus3BT.Text = "+3"
        '
        'txtMinus3BT
        '
        Me.txtMinus3BT.Location = New System.Drawing.Point(410, 351)
        Me.txtMinus3BT.Name = "txtMinus3BT"
        Me.txtMinus3BT.Size = New System.Drawing.Size(100, 19)
        Me.txtMinus3BT.TabIndex = 163
        '
        'txtMinus1BT
        '
        Me.txtMinus1BT.Location = New System.Drawing.Point(410, 326)
        Me.txtMinus1BT.Name = "txtMinus1BT"
        Me.txtMinus1BT.Size = New System.Drawing.Size(100, 19)
        Me.txtMinus1BT.TabIndex = 162
        '
        'txtPlus3BT
        '
        Me.txtPlus3BT.Location = New System.Drawing.Point(410, 277)
        Me.txtPlus3BT.Name = "txtPlus3BT"
        Me.txtPlus3BT.Size = New System.Drawing.Size(100, 19)
        Me.txtPlus3BT.TabIndex = 161
        '
        'txtPlus1BT
        '
        Me.txtPlus1BT.Location = New System.Drawing.Point(410, 300)
        Me.txtPlus1BT.Name = "txtPlus1BT"
        Me.txtPlus1BT.Size = New System.Drawing.Size(100, 19)
        Me.txtPlus1BT.TabIndex = 160
        '
        'chkTestFskErrorBT
        '
        Me.chkTestFskErrorBT.AutoSize = True
        Me.chkTestFskErrorBT.Location = New System.Drawing.Point(408, 237)
        Me.chkTestFskErrorBT.Name = "chkTestFskErrorBT"
        Me.chkTestFskErrorBT.Size = New System.Drawing.Size(79, 16)
        Me.chkTestFskErrorBT.TabIndex = 159
        Me.chkTestFskErrorBT.Text = "FSKErr BT"
        Me.chkTestFskErrorBT.UseVisualStyleBackColor = True
        '
        'txtTestFskErrorBT
        '
        Me.txtTestFskErrorBT.Location = New System.Drawing.Point(410, 257)
        Me.txtTestFskErrorBT.Name = "txtTestFskErrorBT"
        Me.txtTestFskErrorBT.Size = New System.Drawing.Size(100, 19)
        Me.txtTestFskErrorBT.TabIndex = 158
        '
        'chkTestCurrent
        '
        Me.chkTestCurrent.AutoSize = True
        Me.chkTestCurrent.Location = New System.Drawing.Point(13, 397)
        Me.chkTestCurrent.Name = "chkTestCurrent"
        Me.chkTestCurrent.Size = New System.Drawing.Size(68, 16)
        Me.chkTestCurrent.TabIndex = 156
        Me.chkTestCurrent.Text = "SBY cur."
        Me.chkTestCurrent.UseVisualStyleBackColor = True
        '
        'txtTestCurrent
        '
        Me.txtTestCurrent.Location = New System.Drawing.Point(79, 395)
        Me.txtTestCurrent.Name = "txtTestCurrent"
        Me.txtTestCurrent.Size = New System.Drawing.Size(100, 19)
        Me.txtTestCurrent.TabIndex = 157
        '
        'chkTestBatt
        '
        Me.chkTestBatt.AutoSize = True
        Me.chkTestBatt.Location = New System.Drawing.Point(13, 379)
        Me.chkTestBatt.Name = "chkTestBatt"
        Me.chkTestBatt.Size = New System.Drawing.Size(62, 16)
        Me.chkTestBatt.TabIndex = 154
        Me.chkTestBatt.Text = "Battery"
        Me.chkTestBatt.UseVisualStyleBackColor = True
        '
        'txtTestBatt
        '
        Me.txtTestBatt.Location = New System.Drawing.Point(79, 377)
        Me.txtTestBatt.Name = "txtTestBatt"
        Me.txtTestBatt.Size = New System.Drawing.Size(100, 19)
        Me.txtTestBatt.TabIndex = 155
        '
        'txtTestBERbt
        '
        Me.txtTestBERbt.Location = New System.Drawing.Point(79, 358)
        Me.txtTestBERbt.Name = "txtTestBERbt"
        Me.txtTestBERbt.Size = New System.Drawing.Size(100, 19)
        Me.txtTestBERbt.TabIndex = 153
        '
        'chkTestBERbt
        '
        Me.chkTestBERbt.AutoSize = True
        Me.chkTestBERbt.Location = New System.Drawing.Point(13, 360)
        Me.chkTestBERbt.Name = "chkTestBERbt"
        Me.chkTestBERbt.Size = New System.Drawing.Size(70, 16)
        Me.chkTestBERbt.TabIndex = 152
        Me.chkTestBERbt.Text = "BER(BT)"
        Me.chkTestBERbt.UseVisualStyleBackColor = True
        '
        'txtTestDev2
        '
        Me.txtTestDev2.Location = New System.Drawing.Point(275, 402)
        Me.txtTestDev2.Name = "txtTestDev2"
        Me.txtTestDev2.Size = New System.Drawing.Size(100, 19)
        Me.txtTestDev2.TabIndex = 151
        Me.txtTestDev2.Visible = False
        '
        'chkTestDev2
        '
        Me.chkTestDev2.AutoSize = True
        Me.chkTestDev2.Location = New System.Drawing.Point(200, 402)
        Me.chkTestDev2.Name = "chkTestDev2"
        Me.chkTestDev2.Size = New System.Drawing.Size(59, 16)
        Me.chkTestDev2.TabIndex = 150
        Me.chkTestDev2.Text = "DEV21"
        Me.chkTestDev2.UseVisualStyleBackColor = True
        Me.chkTestDev2.Visible = False
        '
        'txtTestBER26V
        '
        Me.txtTestBER26V.Location = New System.Drawing.Point(94, 429)
        Me.txtTestBER26V.Name = "txtTestBER26V"
        Me.txtTestBER26V.Size = New System.Drawing.Size(85, 19)
        Me.txtTestBER26V.TabIndex = 149
        '
        'txtTestFreq2
        '
        Me.txtTestFreq2.Location = New System.Drawing.Point(275, 381)
        Me.txtTestFreq2.Name = "txtTestFreq2"
        Me.txtTestFreq2.Size = New System.Drawing.Size(100, 19)
        Me.txtTestFreq2.TabIndex = 147
        '
        'chkTestBER26V
        '
        Me.chkTestBER26V.AutoSize = True
        Me.chkTestBER26V.Location = New System.Drawing.Point(14, 432)
        Me.chkTestBER26V.Name = "chkTestBER26V"
        Me.chkTestBER26V.Size = New System.Drawing.Size(75, 16)
        Me.chkTestBER26V.TabIndex = 148
        Me.chkTestBER26V.Text = "BER(26V)"
        Me.chkTestBER26V.UseVisualStyleBackColor = True
        '
        'chkTestFreq2
        '
        Me.chkTestFreq2.AutoSize = True
        Me.chkTestFreq2.Location = New System.Drawing.Point(200, 383)
        Me.chkTestFreq2.Name = "chkTestFreq2"
        Me.chkTestFreq2.Size = New System.Drawing.Size(66, 16)
        Me.chkTestFreq2.TabIndex = 146
        Me.chkTestFreq2.Text = "Freq RX"
        Me.chkTestFreq2.UseVisualStyleBackColor = True
        '
        'lblMinus3
        '
        Me.lblMinus3.AutoSize = True
        Me.lblMinus3.Location = New System.Drawing.Point(249, 354)
        Me.lblMinus3.Name = "lblMinus3"
        Me.lblMinus3.Size = New System.Drawing.Size(17, 12)
        Me.lblMinus3.TabIndex = 145
        Me.lblMinus3.Text = "-3"
        '
        'lblMinus1
        '
        Me.lblMinus1.AutoSize = True
        Me.lblMinus1.Location = New System.Drawing.Point(249, 329)
        Me.lblMinus1.Name = "lblMinus1"
        Me.lblMinus1.Size = New System.Drawing.Size(17, 12)
        Me.lblMinus1.TabIndex = 144
        Me.lblMinus1.Text = "-1"
        '
        'lblPlus1
        '
        Me.lblPlus1.AutoSize = True
        Me.lblPlus1.Location = New System.Drawing.Point(249, 304)
        Me.lblPlus1.Name = "lblPlus1"
        Me.lblPlus1.Size = New System.Drawing.Size(17, 12)
        Me.lblPlus1.TabIndex = 143
        Me.lblPlus1.Text = "+1"
        '
        'lblPlus3
        '
        Me.lblPlus3.AutoSize = True
        Me.lblPlus3.Location = New System.Drawing.Point(248, 280)
        Me.lblPlus3.Name = "lblPlus3"
        Me.lblPlus3.Size = New System.Drawing.Size(17, 12)
        Me.lblPlus3.TabIndex = 142
        Me.lblPlus3.Text = "+3"
        '
        'txtMinus3
        '
        Me.txtMinus3.Location = New System.Drawing.Point(275, 351)
        Me.txtMinus3.Name = "txtMinus3"
        Me.txtMinus3.Size = New System.Drawing.Size(100, 19)
        Me.txtMinus3.TabIndex = 141
        '
        'txtMinus1
        '
        Me.txtMinus1.Location = New System.Drawing.Point(275, 326)
        Me.txtMinus1.Name = "txtMinus1"
        Me.txtMinus1.Size = New System.Drawing.Size(100, 19)
        Me.txtMinus1.TabIndex = 140
        '
        'txtPlus3
        '
        Me.txtPlus3.Location = New System.Drawing.Point(275, 277)
        Me.txtPlus3.Name = "txtPlus3"
        Me.txtPlus3.Size = New System.Drawing.Size(100, 19)
        Me.txtPlus3.TabIndex = 139
        '
        'txtPlus1
        '
        Me.txtPlus1.Location = New System.Drawing.Point(275, 300)
        Me.txtPlus1.Name = "txtPlus1"
        Me.txtPlus1.Size = New System.Drawing.Size(100, 19)
        Me.txtPlus1.TabIndex = 138
        '
        'lblLossTest
        '
        Me.lblLossTest.AutoSize = True
        Me.lblLossTest.Location = New System.Drawing.Point(380, 56)
        Me.lblLossTest.Name = "lblLossTest"
        Me.lblLossTest.Size = New System.Drawing.Size(51, 12)
        Me.lblLossTest.TabIndex = 137
        Me.lblLossTest.Text = "Loss(dB)"
        '
        'txtLossTest
        '
        Me.txtLossTest.Enabled = False
        Me.txtLossTest.Location = New System.Drawing.Point(326, 52)
        Me.txtLossTest.Name = "txtLossTest"
        Me.txtLossTest.Size = New System.Drawing.Size(49, 19)
        Me.txtLossTest.TabIndex = 136
        Me.txtLossTest.Text = "0"
        Me.txtLossTest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAutoSave
        '
        Me.chkAutoSave.AutoSize = True
        Me.chkAutoSave.Checked = True
        Me.chkAutoSave.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoSave.Enabled = False
        Me.chkAutoSave.Location = New System.Drawing.Point(14, 23)
        Me.chkAutoSave.Name = "chkAutoSave"
        Me.chkAutoSave.Size = New System.Drawing.Size(15, 14)
        Me.chkAutoSave.TabIndex = 130
        Me.chkAutoSave.UseVisualStyleBackColor = True
        '
        'txtTestTemp
        '
        Me.txtTestTemp.Location = New System.Drawing.Point(79, 82)
        Me.txtTestTemp.Name = "txtTestTemp"
        Me.txtTestTemp.Size = New System.Drawing.Size(100, 19)
        Me.txtTestTemp.TabIndex = 129
        '
        'chkTestTemp
        '
        Me.chkTestTemp.AutoSize = True
        Me.chkTestTemp.Location = New System.Drawing.Point(13, 84)
        Me.chkTestTemp.Name = "chkTestTemp"
        Me.chkTestTemp.Size = New System.Drawing.Size(54, 16)
        Me.chkTestTemp.TabIndex = 128
        Me.chkTestTemp.Text = "Temp."
        Me.chkTestTemp.UseVisualStyleBackColor = True
        '
        'txtTestSmt2
        '
        Me.txtTestSmt2.Location = New System.Drawing.Point(79, 267)
        Me.txtTestSmt2.Name = "txtTestSmt2"
        Me.txtTestSmt2.Size = New System.Drawing.Size(100, 19)
        Me.txtTestSmt2.TabIndex = 127
        '
        'chkTestSmt2
        '
        Me.chkTestSmt2.AutoSize = True
        Me.chkTestSmt2.Location = New System.Drawing.Point(13, 269)
        Me.chkTestSmt2.Name = "chkTestSmt2"
        Me.chkTestSmt2.Size = New System.Drawing.Size(53, 16)
        Me.chkTestSmt2.TabIndex = 126
        Me.chkTestSmt2.Text = "SMT2"
        Me.chkTestSmt2.UseVisualStyleBackColor = True
        '
        'btnSelExtTest
        '
        Me.btnSelExtTest.Location = New System.Drawing.Point(188, 52)
        Me.btnSelExtTest.Name = "btnSelExtTest"
        Me.btnSelExtTest.Size = New System.Drawing.Size(64, 23)
        Me.btnSelExtTest.TabIndex = 125
        Me.btnSelExtTest.Text = "Check"
        Me.btnSelExtTest.UseVisualStyleBackColor = True
        '
        'btnSelNmlTest
        '
        Me.btnSelNmlTest.Location = New System.Drawing.Point(14, 53)
        Me.btnSelNmlTest.Name = "btnSelNmlTest"
        Me.btnSelNmlTest.Size = New System.Drawing.Size(64, 23)
        Me.btnSelNmlTest.TabIndex = 124
        Me.btnSelNmlTest.Text = "Check"
        Me.btnSelNmlTest.UseVisualStyleBackColor = True
        '
        'cmbCHtest
        '
        Me.cmbCHtest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCHtest.FormattingEnabled = True
        Me.cmbCHtest.Location = New System.Drawing.Point(162, 19)
        Me.cmbCHtest.Name = "cmbCHtest"
        Me.cmbCHtest.Size = New System.Drawing.Size(213, 20)
        Me.cmbCHtest.TabIndex = 123
        '
        'chkTestHarmL
        '
        Me.chkTestHarmL.AutoSize = True
        Me.chkTestHarmL.Location = New System.Drawing.Point(192, 229)
        Me.chkTestHarmL.Name = "chkTestHarmL"
        Me.chkTestHarmL.Size = New System.Drawing.Size(71, 16)
        Me.chkTestHarmL.TabIndex = 122
        Me.chkTestHarmL.Text = "HARM.-L"
        Me.chkTestHarmL.UseVisualStyleBackColor = True
        '
        'chkTestHarmM
        '
        Me.chkTestHarmM.AutoSize = True
        Me.chkTestHarmM.Location = New System.Drawing.Point(192, 207)
        Me.chkTestHarmM.Name = "chkTestHarmM"
        Me.chkTestHarmM.Size = New System.Drawing.Size(74, 16)
        Me.chkTestHarmM.TabIndex = 121
        Me.chkTestHarmM.Text = "HARM.-M"
        Me.chkTestHarmM.UseVisualStyleBackColor = True
        '
        'chkTestAcprL
        '
        Me.chkTestAcprL.AutoSize = True
        Me.chkTestAcprL.Location = New System.Drawing.Point(192, 156)
        Me.chkTestAcprL.Name = "chkTestAcprL"
        Me.chkTestAcprL.Size = New System.Drawing.Size(67, 16)
        Me.chkTestAcprL.TabIndex = 120
        Me.chkTestAcprL.Text = "ACPR-L"
        Me.chkTestAcprL.UseVisualStyleBackColor = True
        '
        'chkTestAcprM
        '
        Me.chkTestAcprM.AutoSize = True
        Me.chkTestAcprM.Location = New System.Drawing.Point(192, 132)
        Me.chkTestAcprM.Name = "chkTestAcprM"
        Me.chkTestAcprM.Size = New System.Drawing.Size(70, 16)
        Me.chkTestAcprM.TabIndex = 119
        Me.chkTestAcprM.Text = "ACPR-M"
        Me.chkTestAcprM.UseVisualStyleBackColor = True
        '
        'txtTestAcprH
        '
        Me.txtTestAcprH.Location = New System.Drawing.Point(275, 105)
        Me.txtTestAcprH.Name = "txtTestAcprH"
        Me.txtTestAcprH.Size = New System.Drawing.Size(100, 19)
        Me.txtTestAcprH.TabIndex = 118
        '
        'txtTestAcprM
        '
        Me.txtTestAcprM.Location = New System.Drawing.Point(275, 131)
        Me.txtTestAcprM.Name = "txtTestAcprM"
        Me.txtTestAcprM.Size = New System.Drawing.Size(100, 19)
        Me.txtTestAcprM.TabIndex = 117
        '
        'txtTestObw
        '
        Me.txtTestObw.Location = New System.Drawing.Point(275, 80)
        Me.txtTestObw.Name = "txtTestObw"
        Me.txtTestObw.Size = New System.Drawing.Size(100, 19)
        Me.txtTestObw.TabIndex = 105
        '
        'chkTestAgc
        '
        Me.chkTestAgc.AutoSize = True
        Me.chkTestAgc.Location = New System.Drawing.Point(13, 325)
        Me.chkTestAgc.Name = "chkTestAgc"
        Me.chkTestAgc.Size = New System.Drawing.Size(48, 16)
        Me.chkTestAgc.TabIndex = 76
        Me.chkTestAgc.Text = "AGC"
        Me.chkTestAgc.UseVisualStyleBackColor = True
        '
        'chkTest1KHZ
        '
        Me.chkTest1KHZ.AutoSize = True
        Me.chkTest1KHZ.Location = New System.Drawing.Point(13, 341)
        Me.chkTest1KHZ.Name = "chkTest1KHZ"
        Me.chkTest1KHZ.Size = New System.Drawing.Size(49, 16)
        Me.chkTest1KHZ.TabIndex = 80
        Me.chkTest1KHZ.Text = "1kHz"
        Me.chkTest1KHZ.UseVisualStyleBackColor = True
        '
        'txtTestBER
        '
        Me.txtTestBER.Location = New System.Drawing.Point(79, 304)
        Me.txtTestBER.Name = "txtTestBER"
        Me.txtTestBER.Size = New System.Drawing.Size(100, 19)
        Me.txtTestBER.TabIndex = 102
        '
        'chkTestFskError
        '
        Me.chkTestFskError.AutoSize = True
        Me.chkTestFskError.Location = New System.Drawing.Point(192, 257)
        Me.chkTestFskError.Name = "chkTestFskError"
        Me.chkTestFskError.Size = New System.Drawing.Size(60, 16)
        Me.chkTestFskError.TabIndex = 114
        Me.chkTestFskError.Text = "FSKErr"
        Me.chkTestFskError.UseVisualStyleBackColor = True
        '
        'txtTestCS
        '
        Me.txtTestCS.Location = New System.Drawing.Point(79, 286)
        Me.txtTestCS.Name = "txtTestCS"
        Me.txtTestCS.Size = New System.Drawing.Size(100, 19)
        Me.txtTestCS.TabIndex = 90
        '
        'txtTestAgc
        '
        Me.txtTestAgc.Location = New System.Drawing.Point(79, 322)
        Me.txtTestAgc.Name = "txtTestAgc"
        Me.txtTestAgc.Size = New System.Drawing.Size(100, 19)
        Me.txtTestAgc.TabIndex = 87
        '
        'txtTestSmt
        '
        Me.txtTestSmt.Location = New System.Drawing.Point(79, 242)
        Me.txtTestSmt.Name = "txtTestSmt"
        Me.txtTestSmt.Size = New System.Drawing.Size(100, 19)
        Me.txtTestSmt.TabIndex = 89
        '
        'txtTestFskError
        '
        Me.txtTestFskError.Location = New System.Drawing.Point(275, 257)
        Me.txtTestFskError.Name = "txtTestFskError"
        Me.txtTestFskError.Size = New System.Drawing.Size(100, 19)
        Me.txtTestFskError.TabIndex = 113
        '
        'txtTestSql
        '
        Me.txtTestSql.Location = New System.Drawing.Point(79, 220)
        Me.txtTestSql.Name = "txtTestSql"
        Me.txtTestSql.Size = New System.Drawing.Size(100, 19)
        Me.txtTestSql.TabIndex = 88
        '
        'txtTest1KHZ
        '
        Me.txtTest1KHZ.Location = New System.Drawing.Point(79, 339)
        Me.txtTest1KHZ.Name = "txtTest1KHZ"
        Me.txtTest1KHZ.Size = New System.Drawing.Size(100, 19)
        Me.txtTest1KHZ.TabIndex = 91
        '
        'txtTestDev
        '
        Me.txtTestDev.Location = New System.Drawing.Point(79, 195)
        Me.txtTestDev.Name = "txtTestDev"
        Me.txtTestDev.Size = New System.Drawing.Size(100, 19)
        Me.txtTestDev.TabIndex = 86
        '
        'chkTestAcprH
        '
        Me.chkTestAcprH.AutoSize = True
        Me.chkTestAcprH.Location = New System.Drawing.Point(192, 107)
        Me.chkTestAcprH.Name = "chkTestAcprH"
        Me.chkTestAcprH.Size = New System.Drawing.Size(69, 16)
        Me.chkTestAcprH.TabIndex = 112
        Me.chkTestAcprH.Text = "ACPR-H"
        Me.chkTestAcprH.UseVisualStyleBackColor = True
        '
        'txtTestPowL
        '
        Me.txtTestPowL.Location = New System.Drawing.Point(79, 172)
        Me.txtTestPowL.Name = "txtTestPowL"
        Me.txtTestPowL.Size = New System.Drawing.Size(100, 19)
        Me.txtTestPowL.TabIndex = 85
        '
        'txtTestAcprL
        '
        Me.txtTestAcprL.Location = New System.Drawing.Point(275, 156)
        Me.txtTestAcprL.Name = "txtTestAcprL"
        Me.txtTestAcprL.Size = New System.Drawing.Size(100, 19)
        Me.txtTestAcprL.TabIndex = 106
        '
        'txtTestPowM
        '
        Me.txtTestPowM.Location = New System.Drawing.Point(79, 150)
        Me.txtTestPowM.Name = "txtTestPowM"
        Me.txtTestPowM.Size = New System.Drawing.Size(100, 19)
        Me.txtTestPowM.TabIndex = 84
        '
        'chkTestObw
        '
        Me.chkTestObw.AutoSize = True
        Me.chkTestObw.Location = New System.Drawing.Point(192, 84)
        Me.chkTestObw.Name = "chkTestObw"
        Me.chkTestObw.Size = New System.Drawing.Size(49, 16)
        Me.chkTestObw.TabIndex = 111
        Me.chkTestObw.Text = "OBW"
        Me.chkTestObw.UseVisualStyleBackColor = True
        '
        'txtTestPowH
        '
        Me.txtTestPowH.Location = New System.Drawing.Point(79, 128)
        Me.txtTestPowH.Name = "txtTestPowH"
        Me.txtTestPowH.Size = New System.Drawing.Size(100, 19)
        Me.txtTestPowH.TabIndex = 83
        '
        'txtTestHarmL
        '
        Me.txtTestHarmL.Location = New System.Drawing.Point(275, 231)
        Me.txtTestHarmL.Name = "txtTestHarmL"
        Me.txtTestHarmL.Size = New System.Drawing.Size(100, 19)
        Me.txtTestHarmL.TabIndex = 107
        '
        'txtTestFreq
        '
        Me.txtTestFreq.Location = New System.Drawing.Point(79, 106)
        Me.txtTestFreq.Name = "txtTestFreq"
        Me.txtTestFreq.Size = New System.Drawing.Size(100, 19)
        Me.txtTestFreq.TabIndex = 82
        '
        'chkTestHarmH
        '
        Me.chkTestHarmH.AutoSize = True
        Me.chkTestHarmH.Location = New System.Drawing.Point(192, 181)
        Me.chkTestHarmH.Name = "chkTestHarmH"
        Me.chkTestHarmH.Size = New System.Drawing.Size(73, 16)
        Me.chkTestHarmH.TabIndex = 110
        Me.chkTestHarmH.Text = "HARM.-H"
        Me.chkTestHarmH.UseVisualStyleBackColor = True
        '
        'chkTestBER
        '
        Me.chkTestBER.AutoSize = True
        Me.chkTestBER.Location = New System.Drawing.Point(13, 306)
        Me.chkTestBER.Name = "chkTestBER"
        Me.chkTestBER.Size = New System.Drawing.Size(47, 16)
        Me.chkTestBER.TabIndex = 81
        Me.chkTestBER.Text = "BER"
        Me.chkTestBER.UseVisualStyleBackColor = True
        '
        'txtTestHarmM
        '
        Me.txtTestHarmM.Location = New System.Drawing.Point(275, 206)
        Me.txtTestHarmM.Name = "txtTestHarmM"
        Me.txtTestHarmM.Size = New System.Drawing.Size(100, 19)
        Me.txtTestHarmM.TabIndex = 108
        '
        'chkTestCS
        '
        Me.chkTestCS.AutoSize = True
        Me.chkTestCS.Location = New System.Drawing.Point(13, 288)
        Me.chkTestCS.Name = "chkTestCS"
        Me.chkTestCS.Size = New System.Drawing.Size(39, 16)
        Me.chkTestCS.TabIndex = 79
        Me.chkTestCS.Text = "CS"
        Me.chkTestCS.UseVisualStyleBackColor = True
        '
        'txtTestHarmH
        '
        Me.txtTestHarmH.Location = New System.Drawing.Point(275, 181)
        Me.txtTestHarmH.Name = "txtTestHarmH"
        Me.txtTestHarmH.Size = New System.Drawing.Size(100, 19)
        Me.txtTestHarmH.TabIndex = 109
        '
        'chkTestSmt
        '
        Me.chkTestSmt.AutoSize = True
        Me.chkTestSmt.Location = New System.Drawing.Point(13, 244)
        Me.chkTestSmt.Name = "chkTestSmt"
        Me.chkTestSmt.Size = New System.Drawing.Size(47, 16)
        Me.chkTestSmt.TabIndex = 78
        Me.chkTestSmt.Text = "SMT"
        Me.chkTestSmt.UseVisualStyleBackColor = True
        '
        'btnTest
        '
        Me.btnTest.Enabled = False
        Me.btnTest.Location = New System.Drawing.Point(96, 19)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(64, 23)
        Me.btnTest.TabIndex = 51
        Me.btnTest.Text = "Test"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'chkTestSql
        '
        Me.chkTestSql.AutoSize = True
        Me.chkTestSql.Location = New System.Drawing.Point(13, 222)
        Me.chkTestSql.Name = "chkTestSql"
        Me.chkTestSql.Size = New System.Drawing.Size(45, 16)
        Me.chkTestSql.TabIndex = 77
        Me.chkTestSql.Text = "SQL"
        Me.chkTestSql.UseVisualStyleBackColor = True
        '
        'chkTestFreq
        '
        Me.chkTestFreq.AutoSize = True
        Me.chkTestFreq.Location = New System.Drawing.Point(13, 108)
        Me.chkTestFreq.Name = "chkTestFreq"
        Me.chkTestFreq.Size = New System.Drawing.Size(47, 16)
        Me.chkTestFreq.TabIndex = 71
        Me.chkTestFreq.Text = "Freq"
        Me.chkTestFreq.UseVisualStyleBackColor = True
        '
        'chkTestDev
        '
        Me.chkTestDev.AutoSize = True
        Me.chkTestDev.Location = New System.Drawing.Point(13, 196)
        Me.chkTestDev.Name = "chkTestDev"
        Me.chkTestDev.Size = New System.Drawing.Size(47, 16)
        Me.chkTestDev.TabIndex = 75
        Me.chkTestDev.Text = "DEV"
        Me.chkTestDev.UseVisualStyleBackColor = True
        '
        'chkTestPowH
        '
        Me.chkTestPowH.AutoSize = True
        Me.chkTestPowH.Location = New System.Drawing.Point(13, 130)
        Me.chkTestPowH.Name = "chkTestPowH"
        Me.chkTestPowH.Size = New System.Drawing.Size(62, 16)
        Me.chkTestPowH.TabIndex = 72
        Me.chkTestPowH.Text = "POW-H"
        Me.chkTestPowH.UseVisualStyleBackColor = True
        '
        'chkTestPowL
        '
        Me.chkTestPowL.AutoSize = True
        Me.chkTestPowL.Location = New System.Drawing.Point(13, 174)
        Me.chkTestPowL.Name = "chkTestPowL"
        Me.chkTestPowL.Size = New System.Drawing.Size(60, 16)
        Me.chkTestPowL.TabIndex = 74
        Me.chkTestPowL.Text = "POW-L"
        Me.chkTestPowL.UseVisualStyleBackColor = True
        '
        'chkTestPowM
        '
        Me.chkTestPowM.AutoSize = True
        Me.chkTestPowM.Location = New System.Drawing.Point(13, 152)
        Me.chkTestPowM.Name = "chkTestPowM"
        Me.chkTestPowM.Size = New System.Drawing.Size(63, 16)
        Me.chkTestPowM.TabIndex = 73
        Me.chkTestPowM.Text = "POW-M"
        Me.chkTestPowM.UseVisualStyleBackColor = True
        '
        'grpAdj
        '
        grpAdj.Controls.Add(Me.txtAdjBtwVox)
        grpAdj.Controls.Add(Me.chkAdjBtwVox)
        grpAdj.Controls.Add(Me.chkAdjDevBT)
        grpAdj.Controls.Add(Me.txtAdjDevBT)
        grpAdj.Controls.Add(Me.txtAdjBatt2)
        grpAdj.Controls.Add(Me.chkAdjBatt2)
        grpAdj.Controls.Add(Me.txtAdjBERbt)
        grpAdj.Controls.Add(Me.chkAdjBERbt)
        grpAdj.Controls.Add(Me.chkAdjDev2)
        grpAdj.Controls.Add(Me.txtAdjVox)
    End Sub

End Class
