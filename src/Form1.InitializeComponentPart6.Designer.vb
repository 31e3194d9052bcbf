Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.chkBRAMEBEX = New System.Windows.Forms.CheckBox()
        '
        'grpAdj
        '
        grpAdj.Controls.Add(Me.txtAdjDev2)
        grpAdj.Controls.Add(Me.chkAdjVox)
        grpAdj.Controls.Add(Me.txtAdjFreq2)
        grpAdj.Controls.Add(Me.chkAdjFreq2)
        grpAdj.Controls.Add(Me.chkAdjCSopp)
        grpAdj.Controls.Add(Me.txtAdjCSopp)
        grpAdj.Controls.Add(Me.lblLossAdj)
        grpAdj.Controls.Add(Me.txtLossAdj)
        grpAdj.Controls.Add(Me.chkAdjAGCstop)
        grpAdj.Controls.Add(Me.txtAdjAGCstop)
        grpAdj.Controls.Add(Me.txtAdjBER)
        grpAdj.Controls.Add(Me.chkAdjBER)
        grpAdj.Controls.Add(Me.chkAdjSmt21)
        grpAdj.Controls.Add(Me.chkAdjSmt212)
        grpAdj.Controls.Add(Me.txtAdjSmt212)
        grpAdj.Controls.Add(Me.txtAdjSmt21)
        grpAdj.Controls.Add(Me.btnSelAdj)
        grpAdj.Controls.Add(Me.txtAdjBatt1)
        grpAdj.Controls.Add(Me.chkAdjBatt1)
        grpAdj.Controls.Add(Me.chkAdjSens)
        grpAdj.Controls.Add(Me.txtAdjSens)
        grpAdj.Controls.Add(Me.txtAdjFreq)
        grpAdj.Controls.Add(Me.btnAdj)
        grpAdj.Controls.Add(Me.chkAdjFreq)
        grpAdj.Controls.Add(Me.chkAdjPowH)
        grpAdj.Controls.Add(Me.cmbCHadj)
        grpAdj.Controls.Add(Me.chkAdjPowM)
        grpAdj.Controls.Add(Me.chkAdjPowL)
        grpAdj.Controls.Add(Me.chkAdjDev)
        grpAdj.Controls.Add(Me.chkAdjAGCstart)
        grpAdj.Controls.Add(Me.chkAdjSql1)
        grpAdj.Controls.Add(Me.chkAdjSql9)
        grpAdj.Controls.Add(Me.chkAdjSmt1)
        grpAdj.Controls.Add(Me.chkAdjSmt3)
        grpAdj.Controls.Add(Me.chkAdjCS)
        grpAdj.Controls.Add(Me.txtAdjCS)
        grpAdj.Controls.Add(Me.txtAdjPowH)
        grpAdj.Controls.Add(Me.txtAdjPowM)
        grpAdj.Controls.Add(Me.txtAdjSmt3)
        grpAdj.Controls.Add(Me.txtAdjPowL)
        grpAdj.Controls.Add(Me.txtAdjSmt1)
        grpAdj.Controls.Add(Me.txtAdjDev)
        grpAdj.Controls.Add(Me.txtAdjSql9)
        grpAdj.Controls.Add(Me.txtAdjAGCstart)
        grpAdj.Controls.Add(Me.txtAdjSql1)
        grpAdj.Location = New System.Drawing.Point(17, 52)
        grpAdj.Name = "grpAdj"
        grpAdj.Size = New System.Drawing.Size(222, 606)
        grpAdj.TabIndex = 117
        grpAdj.TabStop = False
        '
        'txtAdjBtwVox
        '
        Me.txtAdjBtwVox.Location = New System.Drawing.Point(100, 581)
        Me.txtAdjBtwVox.Name = "txtAdjBtwVox"
        Me.txtAdjBtwVox.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjBtwVox.TabIndex = 186
        '
        'chkAdjBtwVox
        '
        Me.chkAdjBtwVox.AutoSize = True
        Me.chkAdjBtwVox.Location = New System.Drawing.Point(28, 581)
        Me.chkAdjBtwVox.Name = "chkAdjBtwVox"
        Me.chkAdjBtwVox.Size = New System.Drawing.Size(75, 16)
        Me.chkAdjBtwVox.TabIndex = 185
        Me.chkAdjBtwVox.Text = "BTW VOX"
        Me.chkAdjBtwVox.UseVisualStyleBackColor = True
        '
        'chkAdjDevBT
        '
        Me.chkAdjDevBT.AutoSize = True
        Me.chkAdjDevBT.Location = New System.Drawing.Point(28, 559)
        Me.chkAdjDevBT.Name = "chkAdjDevBT"
        Me.chkAdjDevBT.Size = New System.Drawing.Size(66, 16)
        Me.chkAdjDevBT.TabIndex = 183
        Me.chkAdjDevBT.Text = "DEV BT"
        Me.chkAdjDevBT.UseVisualStyleBackColor = True
        '
        'txtAdjDevBT
        '
        Me.txtAdjDevBT.Location = New System.Drawing.Point(98, 556)
        Me.txtAdjDevBT.Name = "txtAdjDevBT"
        Me.txtAdjDevBT.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjDevBT.TabIndex = 184
        '
        'txtAdjBatt2
        '
        Me.txtAdjBatt2.Location = New System.Drawing.Point(98, 545)
        Me.txtAdjBatt2.Name = "txtAdjBatt2"
        Me.txtAdjBatt2.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjBatt2.TabIndex = 182
        '
        'chkAdjBatt2
        '
        Me.chkAdjBatt2.AutoSize = True
        Me.chkAdjBatt2.Location = New System.Drawing.Point(26, 545)
        Me.chkAdjBatt2.Name = "chkAdjBatt2"
        Me.chkAdjBatt2.Size = New System.Drawing.Size(84, 16)
        Me.chkAdjBatt2.TabIndex = 181
        Me.chkAdjBatt2.Text = "Bt. Term[V]"
        Me.chkAdjBatt2.UseVisualStyleBackColor = True
        '
        'txtAdjBERbt
        '
        Me.txtAdjBERbt.Location = New System.Drawing.Point(96, 463)
        Me.txtAdjBERbt.Name = "txtAdjBERbt"
        Me.txtAdjBERbt.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjBERbt.TabIndex = 145
        '
        'chkAdjBERbt
        '
        Me.chkAdjBERbt.AutoSize = True
        Me.chkAdjBERbt.Location = New System.Drawing.Point(26, 466)
        Me.chkAdjBERbt.Name = "chkAdjBERbt"
        Me.chkAdjBERbt.Size = New System.Drawing.Size(70, 16)
        Me.chkAdjBERbt.TabIndex = 144
        Me.chkAdjBERbt.Text = "BER(BT)"
        Me.chkAdjBERbt.UseVisualStyleBackColor = True
        '
        'chkAdjDev2
        '
        Me.chkAdjDev2.AutoSize = True
        Me.chkAdjDev2.Location = New System.Drawing.Point(26, 533)
        Me.chkAdjDev2.Name = "chkAdjDev2"
        Me.chkAdjDev2.Size = New System.Drawing.Size(77, 16)
        Me.chkAdjDev2.TabIndex = 142
        Me.chkAdjDev2.Text = "DEV 21.25"
        Me.chkAdjDev2.UseVisualStyleBackColor = True
        Me.chkAdjDev2.Visible = False
        '
        'txtAdjVox
        '
        Me.txtAdjVox.Location = New System.Drawing.Point(96, 522)
        Me.txtAdjVox.Name = "txtAdjVox"
        Me.txtAdjVox.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjVox.TabIndex = 141
        '
        'txtAdjDev2
        '
        Me.txtAdjDev2.Location = New System.Drawing.Point(96, 530)
        Me.txtAdjDev2.Name = "txtAdjDev2"
        Me.txtAdjDev2.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjDev2.TabIndex = 143
        Me.txtAdjDev2.Visible = False
        '
        'chkAdjVox
        '
        Me.chkAdjVox.AutoSize = True
        Me.chkAdjVox.Location = New System.Drawing.Point(26, 526)
        Me.chkAdjVox.Name = "chkAdjVox"
        Me.chkAdjVox.Size = New System.Drawing.Size(47, 16)
        Me.chkAdjVox.TabIndex = 140
        Me.chkAdjVox.Text = "VOX"
        Me.chkAdjVox.UseVisualStyleBackColor = True
        '
        'txtAdjFreq2
        '
        Me.txtAdjFreq2.Location = New System.Drawing.Point(96, 500)
        Me.txtAdjFreq2.Name = "txtAdjFreq2"
        Me.txtAdjFreq2.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjFreq2.TabIndex = 139
        '
        'chkAdjFreq2
        '
        Me.chkAdjFreq2.AutoSize = True
        Me.chkAdjFreq2.Location = New System.Drawing.Point(26, 504)
        Me.chkAdjFreq2.Name = "chkAdjFreq2"
        Me.chkAdjFreq2.Size = New System.Drawing.Size(66, 16)
        Me.chkAdjFreq2.TabIndex = 138
        Me.chkAdjFreq2.Text = "Freq RX"
        Me.chkAdjFreq2.UseVisualStyleBackColor = True
        '
        'chkAdjCSopp
        '
        Me.chkAdjCSopp.AutoSize = True
        Me.chkAdjCSopp.Location = New System.Drawing.Point(26, 311)
        Me.chkAdjCSopp.Name = "chkAdjCSopp"
        Me.chkAdjCSopp.Size = New System.Drawing.Size(61, 16)
        Me.chkAdjCSopp.TabIndex = 137
        Me.chkAdjCSopp.Text = "CS opp"
        Me.chkAdjCSopp.UseVisualStyleBackColor = True
        '
        'txtAdjCSopp
        '
        Me.txtAdjCSopp.Location = New System.Drawing.Point(98, 309)
        Me.txtAdjCSopp.Name = "txtAdjCSopp"
        Me.txtAdjCSopp.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjCSopp.TabIndex = 136
        '
        'lblLossAdj
        '
        Me.lblLossAdj.AutoSize = True
        Me.lblLossAdj.Location = New System.Drawing.Point(88, 54)
        Me.lblLossAdj.Name = "lblLossAdj"
        Me.lblLossAdj.Size = New System.Drawing.Size(51, 12)
        Me.lblLossAdj.TabIndex = 135
        Me.lblLossAdj.Text = "Loss(dB)"
        '
        'txtLossAdj
        '
        Me.txtLossAdj.Enabled = False
        Me.txtLossAdj.Location = New System.Drawing.Point(145, 49)
        Me.txtLossAdj.Name = "txtLossAdj"
        Me.txtLossAdj.Size = New System.Drawing.Size(71, 19)
        Me.txtLossAdj.TabIndex = 134
        Me.txtLossAdj.Text = "0"
        Me.txtLossAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAdjAGCstop
        '
        Me.chkAdjAGCstop.AutoSize = True
        Me.chkAdjAGCstop.Location = New System.Drawing.Point(24, 217)
        Me.chkAdjAGCstop.Name = "chkAdjAGCstop"
        Me.chkAdjAGCstop.Size = New System.Drawing.Size(66, 16)
        Me.chkAdjAGCstop.TabIndex = 132
        Me.chkAdjAGCstop.Text = "AGC off"
        Me.chkAdjAGCstop.UseVisualStyleBackColor = True
        '
        'txtAdjAGCstop
        '
        Me.txtAdjAGCstop.Location = New System.Drawing.Point(95, 214)
        Me.txtAdjAGCstop.Name = "txtAdjAGCstop"
        Me.txtAdjAGCstop.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjAGCstop.TabIndex = 133
        '
        'txtAdjBER
        '
        Me.txtAdjBER.Location = New System.Drawing.Point(96, 483)
        Me.txtAdjBER.Name = "txtAdjBER"
        Me.txtAdjBER.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjBER.TabIndex = 131
        '
        'chkAdjBER
        '
        Me.chkAdjBER.AutoSize = True
        Me.chkAdjBER.Location = New System.Drawing.Point(26, 486)
        Me.chkAdjBER.Name = "chkAdjBER"
        Me.chkAdjBER.Size = New System.Drawing.Size(47, 16)
        Me.chkAdjBER.TabIndex = 130
        Me.chkAdjBER.Text = "BER"
        Me.chkAdjBER.UseVisualStyleBackColor = True
        '
        'chkAdjSmt21
        '
        Me.chkAdjSmt21.AutoSize = True
        Me.chkAdjSmt21.Location = New System.Drawing.Point(25, 385)
        Me.chkAdjSmt21.Name = "chkAdjSmt21"
        Me.chkAdjSmt21.Size = New System.Drawing.Size(65, 16)
        Me.chkAdjSmt21.TabIndex = 126
        Me.chkAdjSmt21.Text = "SMT2-1"
        Me.chkAdjSmt21.UseVisualStyleBackColor = True
        '
        'chkAdjSmt212
        '
        Me.chkAdjSmt212.AutoSize = True
        Me.chkAdjSmt212.Location = New System.Drawing.Point(25, 407)
        Me.chkAdjSmt212.Name = "chkAdjSmt212"
        Me.chkAdjSmt212.Size = New System.Drawing.Size(71, 16)
        Me.chkAdjSmt212.TabIndex = 127
        Me.chkAdjSmt212.Text = "SMT2-12"
        Me.chkAdjSmt212.UseVisualStyleBackColor = True
        '
        'txtAdjSmt212
        '
        Me.txtAdjSmt212.Location = New System.Drawing.Point(96, 405)
        Me.txtAdjSmt212.Name = "txtAdjSmt212"
        Me.txtAdjSmt212.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjSmt212.TabIndex = 129
        '
        'txtAdjSmt21
        '
        Me.txtAdjSmt21.Location = New System.Drawing.Point(96, 382)
        Me.txtAdjSmt21.Name = "txtAdjSmt21"
        Me.txtAdjSmt21.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjSmt21.TabIndex = 128
        '
        'btnSelAdj
        '
        Me.btnSelAdj.Location = New System.Drawing.Point(15, 51)
        Me.btnSelAdj.Name = "btnSelAdj"
        Me.btnSelAdj.Size = New System.Drawing.Size(64, 23)
        Me.btnSelAdj.TabIndex = 125
        Me.btnSelAdj.Text = "Check"
        Me.btnSelAdj.UseVisualStyleBackColor = True
        '
        'txtAdjBatt1
        '
        Me.txtAdjBatt1.Location = New System.Drawing.Point(98, 438)
        Me.txtAdjBatt1.Name = "txtAdjBatt1"
        Me.txtAdjBatt1.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjBatt1.TabIndex = 119
        '
        'chkAdjBatt1
        '
        Me.chkAdjBatt1.AutoSize = True
        Me.chkAdjBatt1.Location = New System.Drawing.Point(27, 438)
        Me.chkAdjBatt1.Name = "chkAdjBatt1"
        Me.chkAdjBatt1.Size = New System.Drawing.Size(58, 16)
        Me.chkAdjBatt1.TabIndex = 118
        Me.chkAdjBatt1.Text = "Bt. [V]"
        Me.chkAdjBatt1.UseVisualStyleBackColor = True
        '
        'chkAdjSens
        '
        Me.chkAdjSens.AutoSize = True
        Me.chkAdjSens.Location = New System.Drawing.Point(28, 426)
        Me.chkAdjSens.Name = "chkAdjSens"
        Me.chkAdjSens.Size = New System.Drawing.Size(53, 16)
        Me.chkAdjSens.TabIndex = 116
        Me.chkAdjSens.Text = "SENS"
        Me.chkAdjSens.UseVisualStyleBackColor = True
        '
        'txtAdjSens
        '
        Me.txtAdjSens.Location = New System.Drawing.Point(98, 423)
        Me.txtAdjSens.Name = "txtAdjSens"
        Me.txtAdjSens.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjSens.TabIndex = 117
        '
        'txtAdjFreq
        '
        Me.txtAdjFreq.Location = New System.Drawing.Point(95, 78)
        Me.txtAdjFreq.Name = "txtAdjFreq"
        Me.txtAdjFreq.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjFreq.TabIndex = 92
        '
        'btnAdj
        '
        Me.btnAdj.Enabled = False
        Me.btnAdj.Location = New System.Drawing.Point(15, 22)
        Me.btnAdj.Name = "btnAdj"
        Me.btnAdj.Size = New System.Drawing.Size(54, 23)
        Me.btnAdj.TabIndex = 50
        Me.btnAdj.Text = "Adjust"
        Me.btnAdj.UseVisualStyleBackColor = True
        '
        'chkAdjFreq
        '
        Me.chkAdjFreq.AutoSize = True
        Me.chkAdjFreq.Location = New System.Drawing.Point(25, 82)
        Me.chkAdjFreq.Name = "chkAdjFreq"
        Me.chkAdjFreq.Size = New System.Drawing.Size(47, 16)
        Me.chkAdjFreq.TabIndex = 60
        Me.chkAdjFreq.Text = "Freq"
        Me.chkAdjFreq.UseVisualStyleBackColor = True
        '
        'chkAdjPowH
        '
        Me.chkAdjPowH.AutoSize = True
        Me.chkAdjPowH.Location = New System.Drawing.Point(25, 104)
        Me.chkAdjPowH.Name = "chkAdjPowH"
        Me.chkAdjPowH.Size = New System.Drawing.Size(62, 16)
        Me.chkAdjPowH.TabIndex = 61
        Me.chkAdjPowH.Text = "POW-H"
        Me.chkAdjPowH.UseVisualStyleBackColor = True
        '
        'cmbCHadj
        '
        Me.cmbCHadj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCHadj.FormattingEnabled = True
        Me.cmbCHadj.Location = New System.Drawing.Point(75, 22)
        Me.cmbCHadj.Name = "cmbCHadj"
        Me.cmbCHadj.Size = New System.Drawing.Size(141, 20)
        Me.cmbCHadj.TabIndex = 59
        '
        'chkAdjPowM
        '
        Me.chkAdjPowM.AutoSize = True
        Me.chkAdjPowM.Location = New System.Drawing.Point(25, 126)
        Me.chkAdjPowM.Name = "chkAdjPowM"
        Me.chkAdjPowM.Size = New System.Drawing.Size(63, 16)
        Me.chkAdjPowM.TabIndex = 62
        Me.chkAdjPowM.Text = "POW-M"
        Me.chkAdjPowM.UseVisualStyleBackColor = True
        '
        'chkAdjPowL
        '
        Me.chkAdjPowL.AutoSize = True
        Me.chkAdjPowL.Location = New System.Drawing.Point(25, 148)
        Me.chkAdjPowL.Name = "chkAdjPowL"
        Me.chkAdjPowL.Size = New System.Drawing.Size(60, 16)
        Me.chkAdjPowL.TabIndex = 63
        Me.chkAdjPowL.Text = "POW-L"
        Me.chkAdjPowL.UseVisualStyleBackColor = True
        '
        'chkAdjDev
        '
        Me.chkAdjDev.AutoSize = True
        Me.chkAdjDev.Location = New System.Drawing.Point(25, 170)
        Me.chkAdjDev.Name = "chkAdjDev"
        Me.chkAdjDev.Size = New System.Drawing.Size(47, 16)
        Me.chkAdjDev.TabIndex = 64
        Me.chkAdjDev.Text = "DEV"
        Me.chkAdjDev.UseVisualStyleBackColor = True
        '
        'chkAdjAGCstart
        '
        Me.chkAdjAGCstart.AutoSize = True
        Me.chkAdjAGCstart.Location = New System.Drawing.Point(25, 194)
        Me.chkAdjAGCstart.Name = "chkAdjAGCstart"
        Me.chkAdjAGCstart.Size = New System.Drawing.Size(64, 16)
        Me.chkAdjAGCstart.TabIndex = 65
        Me.chkAdjAGCstart.Text = "AGC on"
        Me.chkAdjAGCstart.UseVisualStyleBackColor = True
        '
        'chkAdjSql1
        '
        Me.chkAdjSql1.AutoSize = True
        Me.chkAdjSql1.Location = New System.Drawing.Point(27, 242)
        Me.chkAdjSql1.Name = "chkAdjSql1"
        Me.chkAdjSql1.Size = New System.Drawing.Size(51, 16)
        Me.chkAdjSql1.TabIndex = 66
        Me.chkAdjSql1.Text = "SQL1"
        Me.chkAdjSql1.UseVisualStyleBackColor = True
        '
        'chkAdjSql9
        '
        Me.chkAdjSql9.AutoSize = True
        Me.chkAdjSql9.Location = New System.Drawing.Point(27, 264)
        Me.chkAdjSql9.Name = "chkAdjSql9"
        Me.chkAdjSql9.Size = New System.Drawing.Size(51, 16)
        Me.chkAdjSql9.TabIndex = 67
        Me.chkAdjSql9.Text = "SQL9"
        Me.chkAdjSql9.UseVisualStyleBackColor = True
        '
        'chkAdjSmt1
        '
        Me.chkAdjSmt1.AutoSize = True
        Me.chkAdjSmt1.Location = New System.Drawing.Point(27, 337)
        Me.chkAdjSmt1.Name = "chkAdjSmt1"
        Me.chkAdjSmt1.Size = New System.Drawing.Size(53, 16)
        Me.chkAdjSmt1.TabIndex = 68
        Me.chkAdjSmt1.Text = "SMT1"
        Me.chkAdjSmt1.UseVisualStyleBackColor = True
        '
        'chkAdjSmt3
        '
        Me.chkAdjSmt3.AutoSize = True
        Me.chkAdjSmt3.Location = New System.Drawing.Point(27, 359)
        Me.chkAdjSmt3.Name = "chkAdjSmt3"
        Me.chkAdjSmt3.Size = New System.Drawing.Size(53, 16)
        Me.chkAdjSmt3.TabIndex = 69
        Me.chkAdjSmt3.Text = "SMT3"
        Me.chkAdjSmt3.UseVisualStyleBackColor = True
        '
        'chkAdjCS
        '
        Me.chkAdjCS.AutoSize = True
        Me.chkAdjCS.Location = New System.Drawing.Point(26, 289)
        Me.chkAdjCS.Name = "chkAdjCS"
        Me.chkAdjCS.Size = New System.Drawing.Size(39, 16)
        Me.chkAdjCS.TabIndex = 70
        Me.chkAdjCS.Text = "CS"
        Me.chkAdjCS.UseVisualStyleBackColor = True
        '
        'txtAdjCS
        '
        Me.txtAdjCS.Location = New System.Drawing.Point(96, 286)
        Me.txtAdjCS.Name = "txtAdjCS"
        Me.txtAdjCS.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjCS.TabIndex = 103
        '
        'txtAdjPowH
        '
        Me.txtAdjPowH.Location = New System.Drawing.Point(95, 100)
        Me.txtAdjPowH.Name = "txtAdjPowH"
        Me.txtAdjPowH.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjPowH.TabIndex = 93
        '
        'txtAdjPowM
        '
        Me.txtAdjPowM.Location = New System.Drawing.Point(95, 122)
        Me.txtAdjPowM.Name = "txtAdjPowM"
        Me.txtAdjPowM.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjPowM.TabIndex = 94
        '
        'txtAdjSmt3
        '
        Me.txtAdjSmt3.Location = New System.Drawing.Point(98, 357)
        Me.txtAdjSmt3.Name = "txtAdjSmt3"
        Me.txtAdjSmt3.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjSmt3.TabIndex = 101
        '
        'txtAdjPowL
        '
        Me.txtAdjPowL.Location = New System.Drawing.Point(95, 144)
        Me.txtAdjPowL.Name = "txtAdjPowL"
        Me.txtAdjPowL.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjPowL.TabIndex = 95
        '
        'txtAdjSmt1
        '
        Me.txtAdjSmt1.Location = New System.Drawing.Point(98, 334)
        Me.txtAdjSmt1.Name = "txtAdjSmt1"
        Me.txtAdjSmt1.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjSmt1.TabIndex = 100
        '
        'txtAdjDev
        '
        Me.txtAdjDev.Location = New System.Drawing.Point(95, 167)
        Me.txtAdjDev.Name = "txtAdjDev"
        Me.txtAdjDev.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjDev.TabIndex = 96
        '
        'txtAdjSql9
        '
        Me.txtAdjSql9.Location = New System.Drawing.Point(98, 261)
        Me.txtAdjSql9.Name = "txtAdjSql9"
        Me.txtAdjSql9.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjSql9.TabIndex = 99
        '
        'txtAdjAGCstart
        '
        Me.txtAdjAGCstart.Location = New System.Drawing.Point(96, 191)
        Me.txtAdjAGCstart.Name = "txtAdjAGCstart"
        Me.txtAdjAGCstart.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjAGCstart.TabIndex = 97
        '
        'txtAdjSql1
        '
        Me.txtAdjSql1.Location = New System.Drawing.Point(98, 239)
        Me.txtAdjSql1.Name = "txtAdjSql1"
        Me.txtAdjSql1.Size = New System.Drawing.Size(100, 19)
        Me.txtAdjSql1.TabIndex = 98
        '
        'txtProgress
        '
        Me.txtProgress.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtProgress.Location = New System.Drawing.Point(17, 15)
        Me.txtProgress.Multiline = True
        Me.txtProgress.Name = "txtProgress"
        Me.txtProgress.Size = New System.Drawing.Size(590, 31)
        Me.txtProgress.TabIndex = 57
        '
        'txt014dev
        '
        Me.txt014dev.Location = New System.Drawing.Point(923, 116)
        Me.txt014dev.Multiline = True
        Me.txt014dev.Name = "txt014dev"
        Me.txt014dev.Size = New System.Drawing.Size(88, 24)
        Me.txt014dev.TabIndex = 56
        Me.txt014dev.Visible = False
        '
        'txt014fskErr
        '
        Me.txt014fskErr.Location = New System.Drawing.Point(923, 86)
        Me.txt014fskErr.Multiline = True
        Me.txt014fskErr.Name = "txt014fskErr"
        Me.txt014fskErr.Size = New System.Drawing.Size(88, 24)
        Me.txt014fskErr.TabIndex = 55
        Me.txt014fskErr.Visible = False
        '
        'txt014Pow
        '
        Me.txt014Pow.Location = New System.Drawing.Point(923, 56)
        Me.txt014Pow.Multiline = True
        Me.txt014Pow.Name = "txt014Pow"
        Me.txt014Pow.Size = New System.Drawing.Size(88, 24)
        Me.txt014Pow.TabIndex = 54
        Me.txt014Pow.Visible = False
        '
        'txtRF014ser
        '
        Me.txtRF014ser.Location = New System.Drawing.Point(638, 15)
        Me.txtRF014ser.Name = "txtRF014ser"
        Me.txtRF014ser.Size = New System.Drawing.Size(100, 19)
        Me.txtRF014ser.TabIndex = 53
        '
        'txt014freq
        '
        Me.txt014freq.Location = New System.Drawing.Point(923, 26)
        Me.txt014freq.Multiline = True
        Me.txt014freq.Name = "txt014freq"
        Me.txt014freq.Size = New System.Drawing.Size(88, 24)
        Me.txt014freq.TabIndex = 52
        Me.txt014freq.Visible = False
        '
        'TabPageDataTest
        '
        Me.TabPageDataTest.Controls.Add(Me.btnTxTestALT26)
        Me.TabPageDataTest.Controls.Add(Me.Label50)
        Me.TabPageDataTest.Controls.Add(Me.btnSaveTimestamp)
        Me.TabPageDataTest.Controls.Add(Me.btnFileTxRxTest)
        Me.TabPageDataTest.Controls.Add(Me.txtSaveFileNameTxRxTest)
        Me.TabPageDataTest.Controls.Add(Me.chk1100byte)
        Me.TabPageDataTest.Controls.Add(Me.txtRetryCount)
        Me.TabPageDataTest.Controls.Add(Me.GroupBox8)
        Me.TabPageDataTest.Controls.Add(Me.btnTxTestSTJRT)
        Me.TabPageDataTest.Controls.Add(Me.btnRxTestSTJRT)
        Me.TabPageDataTest.Controls.Add(Me.btnTxRxTestSTJRT)
        Me.TabPageDataTest.Controls.Add(Me.btnRxTestSTJR)
        Me.TabPageDataTest.Controls.Add(Me.GroupBox2)
        Me.TabPageDataTest.Controls.Add(Me.chkNonStop)
        Me.TabPageDataTest.Controls.Add(Me.lblMaxDelay)
        Me.TabPageDataTest.Controls.Add(Me.txtMaxDelay)
        Me.TabPageDataTest.Controls.Add(Me.chkSameCharacter)
        Me.TabPageDataTest.Controls.Add(Me.cmbBaud3)
        Me.TabPageDataTest.Controls.Add(Me.cmbBaud2)
        Me.TabPageDataTest.Controls.Add(Me.chk1024)
        Me.TabPageDataTest.Controls.Add(Me.Label7)
        Me.TabPageDataTest.Controls.Add(Me.Label8)
        Me.TabPageDataTest.Controls.Add(Me.txtCTSRTS2)
        Me.TabPageDataTest.Controls.Add(Me.btnTestCTSRTS2)
        Me.TabPageDataTest.Controls.Add(Me.txtCTSRTS)
        Me.TabPageDataTest.Controls.Add(Me.btnTestCTSRTS)
        Me.TabPageDataTest.Controls.Add(Me.btnTxRxTest)
        Me.TabPageDataTest.Controls.Add(Me.Label6)
        Me.TabPageDataTest.Controls.Add(Me.Label5)
        Me.TabPageDataTest.Controls.Add(Me.cmbCom2)
        Me.TabPageDataTest.Controls.Add(Me.Label4)
        Me.TabPageDataTest.Controls.Add(Me.txtPassBorder)
        Me.TabPageDataTest.Controls.Add(Me.lblTxRxTest)
        Me.TabPageDataTest.Controls.Add(Me.chkBRAMEBEX)
        Me.TabPageDataTest.Controls.Add(Me.txtTestStatus)
        Me.TabPageDataTest.Controls.Add(Me.txtTestCounter)
        Me.TabPageDataTest.Controls.Add(Me.btnStopTest)
        Me.TabPageDataTest.Controls.Add(Me.btnRxTest)
        Me.TabPageDataTest.Controls.Add(Me.btnTxTest)
        Me.TabPageDataTest.Controls.Add(Me.txtTestRx)
        Me.TabPageDataTest.Controls.Add(Me.cmbCom3)
        Me.TabPageDataTest.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDataTest.Name = "TabPageDataTest"
        Me.TabPageDataTest.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageDataTest.TabIndex = 4
        Me.TabPageDataTest.Text = "TX & RX test"
        Me.TabPageDataTest.UseVisualStyleBackColor = True
        '
        'btnTxTestALT26
        '
        Me.btnTxTestALT26.Location = New System.Drawing.Point(38, 354)
        Me.btnTxTestALT26.Name = "btnTxTestALT26"
        Me.btnTxTestALT26.Size = New System.Drawing.Size(143, 23)
        Me.btnTxTestALT26.TabIndex = 409
        Me.btnTxTestALT26.Text = "ALT26 TX test"
        Me.btnTxTestALT26.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(107, 556)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(217, 12)
        Me.Label50.TabIndex = 408
        Me.Label50.Text = "受信した時刻情報のみファイルに保存していく"
        '
        'btnSaveTimestamp
        '
        Me.btnSaveTimestamp.Location = New System.Drawing.Point(382, 551)
        Me.btnSaveTimestamp.Name = "btnSaveTimestamp"
        Me.btnSaveTimestamp.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveTimestamp.TabIndex = 407
        Me.btnSaveTimestamp.Text = "Save TIME"
        Me.btnSaveTimestamp.UseVisualStyleBackColor = True
        Me.btnSaveTimestamp.Visible = False
        '
        'btnFileTxRxTest
        '
        Me.btnFileTxRxTest.Location = New System.Drawing.Point(26, 551)
        Me.btnFileTxRxTest.Name = "btnFileTxRxTest"
        Me.btnFileTxRxTest.Size = New System.Drawing.Size(75, 23)
        Me.btnFileTxRxTest.TabIndex = 406
        Me.btnFileTxRxTest.Text = "File"
        Me.btnFileTxRxTest.UseVisualStyleBackColor = True
        '
        'txtSaveFileNameTxRxTest
        '
        Me.txtSaveFileNameTxRxTest.AllowDrop = True
        Me.txtSaveFileNameTxRxTest.Location = New System.Drawing.Point(26, 580)
        Me.txtSaveFileNameTxRxTest.Name = "txtSaveFileNameTxRxTest"
        Me.txtSaveFileNameTxRxTest.ReadOnly = True
        Me.txtSaveFileNameTxRxTest.Size = New System.Drawing.Size(431, 19)
        Me.txtSaveFileNameTxRxTest.TabIndex = 405
        '
        'chk1100byte
        '
        Me.chk1100byte.AutoSize = True
        Me.chk1100byte.Location = New System.Drawing.Point(364, 158)
        Me.chk1100byte.Name = "chk1100byte"
        Me.chk1100byte.Size = New System.Drawing.Size(82, 16)
        Me.chk1100byte.TabIndex = 204
        Me.chk1100byte.Text = "1100bytes-"
        Me.chk1100byte.UseVisualStyleBackColor = True
        '
        'txtRetryCount
        '
        Me.txtRetryCount.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRetryCount.Location = New System.Drawing.Point(207, 291)
        Me.txtRetryCount.MaxLength = 3
        Me.txtRetryCount.Name = "txtRetryCount"
        Me.txtRetryCount.Size = New System.Drawing.Size(69, 28)
        Me.txtRetryCount.TabIndex = 203
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rdoRetry2)
        Me.GroupBox8.Controls.Add(Me.rdoRetry1)
        Me.GroupBox8.Controls.Add(Me.rdoRetry0)
        Me.GroupBox8.Location = New System.Drawing.Point(38, 81)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(153, 44)
        Me.GroupBox8.TabIndex = 202
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "リトライ"
        '
        'rdoRetry2
        '
        Me.rdoRetry2.AutoSize = True
        Me.rdoRetry2.Location = New System.Drawing.Point(96, 14)
        Me.rdoRetry2.Name = "rdoRetry2"
        Me.rdoRetry2.Size = New System.Drawing.Size(41, 16)
        Me.rdoRetry2.TabIndex = 11
        Me.rdoRetry2.Text = "2回"
        Me.rdoRetry2.UseVisualStyleBackColor = True
        '
        'rdoRetry1
        '
        Me.rdoRetry1.AutoSize = True
        Me.rdoRetry1.Location = New System.Drawing.Point(53, 14)
        Me.rdoRetry1.Name = "rdoRetry1"
        Me.rdoRetry1.Size = New System.Drawing.Size(41, 16)
        Me.rdoRetry1.TabIndex = 10
        Me.rdoRetry1.Text = "1回"
        Me.rdoRetry1.UseVisualStyleBackColor = True
        '
        'rdoRetry0
        '
        Me.rdoRetry0.AutoSize = True
        Me.rdoRetry0.Checked = True
        Me.rdoRetry0.Location = New System.Drawing.Point(12, 14)
        Me.rdoRetry0.Name = "rdoRetry0"
        Me.rdoRetry0.Size = New System.Drawing.Size(42, 16)
        Me.rdoRetry0.TabIndex = 0
        Me.rdoRetry0.TabStop = True
        Me.rdoRetry0.Text = "なし"
        Me.rdoRetry0.UseVisualStyleBackColor = True
        '
        'btnTxTestSTJRT
        '
        Me.btnTxTestSTJRT.Location = New System.Drawing.Point(38, 279)
        Me.btnTxTestSTJRT.Name = "btnTxTestSTJRT"
        Me.btnTxTestSTJRT.Size = New System.Drawing.Size(143, 23)
        Me.btnTxTestSTJRT.TabIndex = 201
        Me.btnTxTestSTJRT.Text = "STJRT TX test"
        Me.btnTxTestSTJRT.UseVisualStyleBackColor = True
        '
        'btnRxTestSTJRT
        '
        Me.btnRxTestSTJRT.Location = New System.Drawing.Point(38, 250)
        Me.btnRxTestSTJRT.Name = "btnRxTestSTJRT"
        Me.btnRxTestSTJRT.Size = New System.Drawing.Size(143, 23)
        Me.btnRxTestSTJRT.TabIndex = 200
        Me.btnRxTestSTJRT.Text = "STJRT RX test"
        Me.btnRxTestSTJRT.UseVisualStyleBackColor = True
        '
        'btnTxRxTestSTJRT
        '
        Me.btnTxRxTestSTJRT.Location = New System.Drawing.Point(38, 308)
        Me.btnTxRxTestSTJRT.Name = "btnTxRxTestSTJRT"
        Me.btnTxRxTestSTJRT.Size = New System.Drawing.Size(143, 40)
        Me.btnTxRxTestSTJRT.TabIndex = 199
        Me.btnTxRxTestSTJRT.Text = "STJRT TX && RX test"
        Me.btnTxRxTestSTJRT.UseVisualStyleBackColor = True
        '
        'btnRxTestSTJR
        '
        Me.btnRxTestSTJR.Location = New System.Drawing.Point(38, 221)
        Me.btnRxTestSTJR.Name = "btnRxTestSTJR"
        Me.btnRxTestSTJR.Size = New System.Drawing.Size(143, 23)
        Me.btnRxTestSTJR.TabIndex = 198
        Me.btnRxTestSTJR.Text = "STJR2 RX test"
        Me.btnRxTestSTJR.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnTxRxModeALT26)
        Me.GroupBox2.Controls.Add(Me.btnTxRxModeCSR)
        Me.GroupBox2.Controls.Add(Me.btnTxRxModeDRARALIN)
        Me.GroupBox2.Location = New System.Drawing.Point(38, 123)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(153, 84)
        Me.GroupBox2.TabIndex = 197
        Me.GroupBox2.TabStop = False
        '
        'btnTxRxModeALT26
        '
        Me.btnTxRxModeALT26.AutoSize = True
        Me.btnTxRxModeALT26.Location = New System.Drawing.Point(12, 58)
        Me.btnTxRxModeALT26.Name = "btnTxRxModeALT26"
        Me.btnTxRxModeALT26.Size = New System.Drawing.Size(136, 16)
        Me.btnTxRxModeALT26.TabIndex = 11
        Me.btnTxRxModeALT26.Text = "ALT26(UDCH 22Byte)"
        Me.btnTxRxModeALT26.UseVisualStyleBackColor = True
        '
        'btnTxRxModeCSR
        '
        Me.btnTxRxModeCSR.AutoSize = True
        Me.btnTxRxModeCSR.Location = New System.Drawing.Point(12, 36)
        Me.btnTxRxModeCSR.Name = "btnTxRxModeCSR"
        Me.btnTxRxModeCSR.Size = New System.Drawing.Size(104, 16)
        Me.btnTxRxModeCSR.TabIndex = 10
        Me.btnTxRxModeCSR.Text = "CSR (400bytes)"
        Me.btnTxRxModeCSR.UseVisualStyleBackColor = True
        '
        'btnTxRxModeDRARALIN
        '
        Me.btnTxRxModeDRARALIN.AutoSize = True
        Me.btnTxRxModeDRARALIN.Checked = True
        Me.btnTxRxModeDRARALIN.Location = New System.Drawing.Point(12, 14)
        Me.btnTxRxModeDRARALIN.Name = "btnTxRxModeDRARALIN"
        Me.btnTxRxModeDRARALIN.Size = New System.Drawing.Size(122, 16)
        Me.btnTxRxModeDRARALIN.TabIndex = 0
        Me.btnTxRxModeDRARALIN.TabStop = True
        Me.btnTxRxModeDRARALIN.Text = "DRARALIN (512bytes)"
        Me.btnTxRxModeDRARALIN.UseVisualStyleBackColor = True
        '
        'chkNonStop
        '
        Me.chkNonStop.AutoSize = True
        Me.chkNonStop.Location = New System.Drawing.Point(249, 158)
        Me.chkNonStop.Name = "chkNonStop"
        Me.chkNonStop.Size = New System.Drawing.Size(70, 16)
        Me.chkNonStop.TabIndex = 196
        Me.chkNonStop.Text = "Non stop"
        Me.chkNonStop.UseVisualStyleBackColor = True
        '
        'lblMaxDelay
        '
        Me.lblMaxDelay.AutoSize = True
        Me.lblMaxDelay.Location = New System.Drawing.Point(206, 257)
        Me.lblMaxDelay.Name = "lblMaxDelay"
        Me.lblMaxDelay.Size = New System.Drawing.Size(59, 12)
        Me.lblMaxDelay.TabIndex = 195
        Me.lblMaxDelay.Text = "Max Delay"
        '
        'txtMaxDelay
        '
        Me.txtMaxDelay.Enabled = False
        Me.txtMaxDelay.Location = New System.Drawing.Point(272, 254)
        Me.txtMaxDelay.MaxLength = 3
        Me.txtMaxDelay.Name = "txtMaxDelay"
        Me.txtMaxDelay.Size = New System.Drawing.Size(40, 19)
        Me.txtMaxDelay.TabIndex = 194
        Me.txtMaxDelay.Text = "5"
        '
        'chkSameCharacter
        '
        Me.chkSameCharacter.AutoSize = True
        Me.chkSameCharacter.Location = New System.Drawing.Point(249, 136)
        Me.chkSameCharacter.Name = "chkSameCharacter"
        Me.chkSameCharacter.Size = New System.Drawing.Size(104, 16)
        Me.chkSameCharacter.TabIndex = 193
        Me.chkSameCharacter.Text = "Same character"
        Me.chkSameCharacter.UseVisualStyleBackColor = True
        '
        'cmbBaud3
        '
        Me.cmbBaud3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaud3.FormattingEnabled = True
        Me.cmbBaud3.Location = New System.Drawing.Point(364, 78)
        Me.cmbBaud3.Name = "cmbBaud3"
        Me.cmbBaud3.Size = New System.Drawing.Size(75, 20)
        Me.cmbBaud3.TabIndex = 192
        '
        'cmbBaud2
        '
        Me.cmbBaud2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaud2.FormattingEnabled = True
        Me.cmbBaud2.Location = New System.Drawing.Point(364, 52)
        Me.cmbBaud2.Name = "cmbBaud2"
        Me.cmbBaud2.Size = New System.Drawing.Size(75, 20)
        Me.cmbBaud2.TabIndex = 191
        '
        'chk1024
        '
        Me.chk1024.AutoSize = True
        Me.chk1024.Location = New System.Drawing.Point(364, 136)
        Me.chk1024.Name = "chk1024"
        Me.chk1024.Size = New System.Drawing.Size(76, 16)
        Me.chk1024.TabIndex = 189
        Me.chk1024.Text = "1024bytes"
        Me.chk1024.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(110, 453)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 12)
        Me.Label7.TabIndex = 188
        Me.Label7.Text = "DUT2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(110, 427)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 12)
        Me.Label8.TabIndex = 187
        Me.Label8.Text = "DUT1"
        '
        'txtCTSRTS2
        '
        Me.txtCTSRTS2.Location = New System.Drawing.Point(231, 450)
        Me.txtCTSRTS2.MaxLength = 3
        Me.txtCTSRTS2.Name = "txtCTSRTS2"
        Me.txtCTSRTS2.ReadOnly = True
        Me.txtCTSRTS2.Size = New System.Drawing.Size(208, 19)
        Me.txtCTSRTS2.TabIndex = 186
        '
        'btnTestCTSRTS2
        '
        Me.btnTestCTSRTS2.Location = New System.Drawing.Point(150, 448)
        Me.btnTestCTSRTS2.Name = "btnTestCTSRTS2"
        Me.btnTestCTSRTS2.Size = New System.Drawing.Size(75, 23)
        Me.btnTestCTSRTS2.TabIndex = 185
        Me.btnTestCTSRTS2.Text = "CTS RTS"
        Me.btnTestCTSRTS2.UseVisualStyleBackColor = True
        '
        'txtCTSRTS
        '
        Me.txtCTSRTS.Location = New System.Drawing.Point(231, 425)
        Me.txtCTSRTS.MaxLength = 3
        Me.txtCTSRTS.Name = "txtCTSRTS"
        Me.txtCTSRTS.ReadOnly = True
        Me.txtCTSRTS.Size = New System.Drawing.Size(208, 19)
        Me.txtCTSRTS.TabIndex = 184
        '
        'btnTestCTSRTS
        '
        Me.btnTestCTSRTS.Location = New System.Drawing.Point(150, 423)
        Me.btnTestCTSRTS.Name = "btnTestCTSRTS"
        Me.btnTestCTSRTS.Size = New System.Drawing.Size(75, 23)
        Me.btnTestCTSRTS.TabIndex = 183
        Me.btnTestCTSRTS.Text = "CTS RTS"
        Me.btnTestCTSRTS.UseVisualStyleBackColor = True
        '
        'btnTxRxTest
        '
        Me.btnTxRxTest.Location = New System.Drawing.Point(364, 179)
        Me.btnTxRxTest.Name = "btnTxRxTest"
        Me.btnTxRxTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTxRxTest.TabIndex = 182
        Me.btnTxRxTest.Text = "TX && RX test"
        Me.btnTxRxTest.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(205, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 12)
        Me.Label6.TabIndex = 181
        Me.Label6.Text = "DUT2(JIG)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(230, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 12)
        Me.Label5.TabIndex = 180
        Me.Label5.Text = "DUT1"
        '
        'cmbCom2
        '
        Me.cmbCom2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCom2.FormattingEnabled = True
        Me.cmbCom2.Location = New System.Drawing.Point(274, 52)
        Me.cmbCom2.Name = "cmbCom2"
        Me.cmbCom2.Size = New System.Drawing.Size(75, 20)
        Me.cmbCom2.Sorted = True
        Me.cmbCom2.TabIndex = 179
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(229, 380)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 12)
        Me.Label4.TabIndex = 178
        Me.Label4.Text = "acceptance criterion"
        '
        'txtPassBorder
        '
        Me.txtPassBorder.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPassBorder.Location = New System.Drawing.Point(344, 369)
        Me.txtPassBorder.MaxLength = 3
        Me.txtPassBorder.Name = "txtPassBorder"
        Me.txtPassBorder.Size = New System.Drawing.Size(95, 28)
        Me.txtPassBorder.TabIndex = 177
        Me.txtPassBorder.Text = "100"
        '
        'lblTxRxTest
        '
        Me.lblTxRxTest.AutoSize = True
        Me.lblTxRxTest.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTxRxTest.ForeColor = System.Drawing.Color.Red
        Me.lblTxRxTest.Location = New System.Drawing.Point(318, 239)
        Me.lblTxRxTest.Name = "lblTxRxTest"
        Me.lblTxRxTest.Size = New System.Drawing.Size(31, 21)
        Me.lblTxRxTest.TabIndex = 176
        Me.lblTxRxTest.Text = "●"
        Me.lblTxRxTest.Visible = False
        '
        'chkBRAMEBEX
        '
        Me.chkBRAMEBEX.AutoSize = True
        Me.chkBRAMEBEX.Location = New System.Drawing.Point(364, 114)
        Me.chkBRAMEBEX.Name = "chkBRAMEBEX"
        Me.chkBRAMEBEX.Size = New System.Drawing.Size(93, 16)
        Me.chkBRAMEBEX.TabIndex = 175
        Me.chkBRAMEBEX.Text = ">ab (for BRAMEBEX)"
        Me.chkBRAMEBEX.UseVisualStyleBackColor = True
        '
        'txtTestStatus
        '
        Me.txtTestStatus.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTestStatus.Location = New System.Drawing.Point(207, 320)
        Me.txtTestStatus.MaxLength = 0
        Me.txtTestStatus.Name = "txtTestStatus"
        Me.txtTestStatus.Size = New System.Drawing.Size(232, 28)
        Me.txtTestStatus.TabIndex = 170
        '
        'txtTestCounter
        '
        Me.txtTestCounter.Location = New System.Drawing.Point(322, 266)
        Me.txtTestCounter.MaxLength = 3
        Me.txtTestCounter.Name = "txtTestCounter"
        Me.txtTestCounter.Size = New System.Drawing.Size(117, 19)
        Me.txtTestCounter.TabIndex = 169
        '
        'btnStopTest
        '
        Me.btnStopTest.Enabled = False
        Me.btnStopTest.Location = New System.Drawing.Point(364, 291)
        Me.btnStopTest.Name = "btnStopTest"
        Me.btnStopTest.Size = New System.Drawing.Size(75, 23)
        Me.btnStopTest.TabIndex = 168
        Me.btnStopTest.Text = "stop"
        Me.btnStopTest.UseVisualStyleBackColor = True
        '
        'btnRxTest
        '
        Me.btnRxTest.Location = New System.Drawing.Point(364, 237)
        Me.btnRxTest.Name = "btnRxTest"
        Me.btnRxTest.Size = New System.Drawing.Size(75, 23)
        Me.btnRxTest.TabIndex = 167
        Me.btnRxTest.Text = "RX test"
        Me.btnRxTest.UseVisualStyleBackColor = True
        '
        'btnTxTest
        '
        Me.btnTxTest.Location = New System.Drawing.Point(364, 208)
        Me.btnTxTest.Name = "btnTxTest"
        Me.btnTxTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTxTest.TabIndex = 166
        Me.btnTxTest.Text = "TX test"
        Me.btnTxTest.UseVisualStyleBackColor = True
        '
        'txtTestRx
        '
        Me.txtTestRx.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTestRx.Location = New System.Drawing.Point(486, 84)
        Me.txtTestRx.MaxLength = 3
        Me.txtTestRx.Multiline = True
        Me.txtTestRx.Name = "txtTestRx"
        Me.txtTestRx.Size = New System.Drawing.Size(508, 515)
        Me.txtTestRx.TabIndex = 164
        '
        'cmbCom3
        '
        Me.cmbCom3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCom3.FormattingEnabled = True
        Me.cmbCom3.Location = New System.Drawing.Point(274, 78)
        Me.cmbCom3.Name = "cmbCom3"
        Me.cmbCom3.Size = New System.Drawing.Size(75, 20)
        Me.cmbCom3.Sorted = True
        Me.cmbCom3.TabIndex = 4
        '
        'TabPageSound
        '
        Me.TabPageSound.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPageSound.Controls.Add(Me.Label42)
        Me.TabPageSound.Controls.Add(Me.txtLastVoiceNumber)
        Me.TabPageSound.Controls.Add(Me.btnVer2)
        Me.TabPageSound.Controls.Add(Me.btnVoiceAndFirmware)
        Me.TabPageSound.Controls.Add(Me.btnFlashX1_3)
        Me.TabPageSound.Controls.Add(Me.pbar3)
        Me.TabPageSound.Controls.Add(Me.chkShuttle)
        Me.TabPageSound.Controls.Add(Me.txtSoundDummy)
        Me.TabPageSound.Controls.Add(Me.txtMOTx1_3)
        Me.TabPageSound.Controls.Add(Me.chkOnlyINFO)
        Me.TabPageSound.Controls.Add(Me.btnSoundFile)
        Me.TabPageSound.Controls.Add(Me.cmdAddSound)
        Me.TabPageSound.Controls.Add(Me.GroupBox11)
        Me.TabPageSound.Controls.Add(Me.GroupBox6)
        Me.TabPageSound.Controls.Add(Me.GroupBox55)
        Me.TabPageSound.Controls.Add(Me.GroupBox56)
        Me.TabPageSound.Controls.Add(Me.GroupBox57)
        Me.TabPageSound.Controls.Add(Me.GroupBox58)
        Me.TabPageSound.Controls.Add(Me.GroupBox54)
        Me.TabPageSound.Controls.Add(Me.GroupBox53)
        Me.TabPageSound.Controls.Add(Me.GroupBox52)
        Me.TabPageSound.Controls.Add(Me.cmdCheckSound)
        Me.TabPageSound.Controls.Add(Me.cmdResetSound)
        Me.TabPageSound.Controls.Add(Me.GroupBox10)
        Me.TabPageSound.Controls.Add(Me.GroupBox9)
        Me.TabPageSound.Controls.Add(Me.cmdEraseSound)
        Me.TabPageSound.Controls.Add(Me.cmdWriteSound)
        Me.TabPageSound.Controls.Add(Me.GroupBox7)
        Me.TabPageSound.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSound.Name = "TabPageSound"
        Me.TabPageSound.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSound.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageSound.TabIndex = 6
        Me.TabPageSound.Text = "Sound "
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(883, 590)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(47, 12)
        Me.Label42.TabIndex = 162
        Me.Label42.Text = "Last No."
        '
        'txtLastVoiceNumber
        '
        Me.txtLastVoiceNumber.Location = New System.Drawing.Point(936, 587)
        Me.txtLastVoiceNumber.Name = "txtLastVoiceNumber"
        Me.txtLastVoiceNumber.Size = New System.Drawing.Size(70, 19)
        Me.txtLastVoiceNumber.TabIndex = 161
        '
        'btnVer2
        '
        Me.btnVer2.Location = New System.Drawing.Point(716, 596)
        Me.btnVer2.Name = "btnVer2"
        Me.btnVer2.Size = New System.Drawing.Size(46, 22)
        Me.btnVer2.TabIndex = 160
        Me.btnVer2.Text = "Ver."
        Me.btnVer2.UseVisualStyleBackColor = True
        '
        'btnVoiceAndFirmware
        '
        Me.btnVoiceAndFirmware.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnVoiceAndFirmware.Location = New System.Drawing.Point(522, 571)
        Me.btnVoiceAndFirmware.Name = "btnVoiceAndFirmware"
        Me.btnVoiceAndFirmware.Size = New System.Drawing.Size(192, 47)
        Me.btnVoiceAndFirmware.TabIndex = 159
        Me.btnVoiceAndFirmware.Text = "VOICE && Firmware"
        Me.btnVoiceAndFirmware.UseVisualStyleBackColor = True
        '
        'btnFlashX1_3
        '
        Me.btnFlashX1_3.Enabled = False
        Me.btnFlashX1_3.Location = New System.Drawing.Point(12, 596)
        Me.btnFlashX1_3.Name = "btnFlashX1_3"
        Me.btnFlashX1_3.Size = New System.Drawing.Size(123, 23)
        Me.btnFlashX1_3.TabIndex = 157
        Me.btnFlashX1_3.Text = "DPX1 Firm up"
        Me.btnFlashX1_3.UseVisualStyleBackColor = True
        '
        'pbar3
        '
        Me.pbar3.Location = New System.Drawing.Point(141, 567)
        Me.pbar3.Name = "pbar3"
        Me.pbar3.Size = New System.Drawing.Size(365, 28)
        Me.pbar3.Step = 1
        Me.pbar3.TabIndex = 158
        Me.pbar3.Visible = False
        '
        'chkShuttle
        '
        Me.chkShuttle.AutoSize = True
        Me.chkShuttle.Location = New System.Drawing.Point(810, 574)
        Me.chkShuttle.Name = "chkShuttle"
        Me.chkShuttle.Size = New System.Drawing.Size(59, 16)
        Me.chkShuttle.TabIndex = 157
        Me.chkShuttle.Text = "shuttle"
        Me.chkShuttle.UseVisualStyleBackColor = True
        '
        'txtSoundDummy
        '
        Me.txtSoundDummy.Location = New System.Drawing.Point(729, 560)
        Me.txtSoundDummy.Name = "txtSoundDummy"
        Me.txtSoundDummy.Size = New System.Drawing.Size(70, 19)
        Me.txtSoundDummy.TabIndex = 156
        '
        'txtMOTx1_3
        '
        Me.txtMOTx1_3.AllowDrop = True
        Me.txtMOTx1_3.Location = New System.Drawing.Point(12, 571)
        Me.txtMOTx1_3.Name = "txtMOTx1_3"
        Me.txtMOTx1_3.ReadOnly = True
        Me.txtMOTx1_3.Size = New System.Drawing.Size(123, 19)
        Me.txtMOTx1_3.TabIndex = 157
        '
        'chkOnlyINFO
        '
        Me.chkOnlyINFO.AutoSize = True
        Me.chkOnlyINFO.Location = New System.Drawing.Point(810, 556)
        Me.chkOnlyINFO.Name = "chkOnlyINFO"
        Me.chkOnlyINFO.Size = New System.Drawing.Size(75, 16)
        Me.chkOnlyINFO.TabIndex = 52
        Me.chkOnlyINFO.Text = "only INFO"
        Me.chkOnlyINFO.UseVisualStyleBackColor = True
        '
        'btnSoundFile
        '
        Me.btnSoundFile.Location = New System.Drawing.Point(935, 560)
        Me.btnSoundFile.Name = "btnSoundFile"
        Me.btnSoundFile.Size = New System.Drawing.Size(71, 22)
        Me.btnSoundFile.TabIndex = 155
        Me.btnSoundFile.Text = "Voice File"
        Me.btnSoundFile.UseVisualStyleBackColor = True
        '
        'cmdAddSound
        '
        Me.cmdAddSound.Location = New System.Drawing.Point(810, 503)
        Me.cmdAddSound.Name = "cmdAddSound"
        Me.cmdAddSound.Size = New System.Drawing.Size(46, 47)
        Me.cmdAddSound.TabIndex = 154
        Me.cmdAddSound.Text = "Add" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Write"
        Me.cmdAddSound.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cmdSoundCodeRead)
        Me.GroupBox11.Controls.Add(Me.txtSoundCodeRead)
        Me.GroupBox11.Location = New System.Drawing.Point(723, 492)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(80, 69)
        Me.GroupBox11.TabIndex = 153
        Me.GroupBox11.TabStop = False
        '
        'cmdSoundCodeRead
        '
        Me.cmdSoundCodeRead.Location = New System.Drawing.Point(5, 12)
        Me.cmdSoundCodeRead.Name = "cmdSoundCodeRead"
        Me.cmdSoundCodeRead.Size = New System.Drawing.Size(70, 22)
        Me.cmdSoundCodeRead.TabIndex = 142
        Me.cmdSoundCodeRead.Text = "CodeRead"
        Me.cmdSoundCodeRead.UseVisualStyleBackColor = True
        '
        'txtSoundCodeRead
        '
        Me.txtSoundCodeRead.Location = New System.Drawing.Point(5, 43)
        Me.txtSoundCodeRead.Name = "txtSoundCodeRead"
        Me.txtSoundCodeRead.Size = New System.Drawing.Size(70, 19)
        Me.txtSoundCodeRead.TabIndex = 141
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtSoundCode)
        Me.GroupBox6.Controls.Add(Me.Label377)
        Me.GroupBox6.Controls.Add(Me.txtSoundState)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.txtSoundModel)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.txtSoundMax)
        Me.GroupBox6.Location = New System.Drawing.Point(514, 492)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(206, 69)
        Me.GroupBox6.TabIndex = 152
        Me.GroupBox6.TabStop = False
        '
        'txtSoundCode
        '
        Me.txtSoundCode.Location = New System.Drawing.Point(130, 43)
        Me.txtSoundCode.Name = "txtSoundCode"
        Me.txtSoundCode.Size = New System.Drawing.Size(70, 19)
        Me.txtSoundCode.TabIndex = 144
        '
        'Label377
        '
        Me.Label377.AutoSize = True
        Me.Label377.Location = New System.Drawing.Point(92, 46)
        Me.Label377.Name = "Label377"
        Me.Label377.Size = New System.Drawing.Size(31, 12)
        Me.Label377.TabIndex = 143
        Me.Label377.Text = "Code"
        '
        'txtSoundState
        '
        Me.txtSoundState.Location = New System.Drawing.Point(46, 43)
        Me.txtSoundState.Name = "txtSoundState"
        Me.txtSoundState.Size = New System.Drawing.Size(39, 19)
        Me.txtSoundState.TabIndex = 139
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 46)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 12)
        Me.Label26.TabIndex = 140
        Me.Label26.Text = "Status"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(92, 14)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 12)
        Me.Label28.TabIndex = 142
        Me.Label28.Text = "Model"
        '
        'txtSoundModel
        '
        Me.txtSoundModel.Location = New System.Drawing.Point(130, 11)
        Me.txtSoundModel.Name = "txtSoundModel"
        Me.txtSoundModel.Size = New System.Drawing.Size(70, 19)
        Me.txtSoundModel.TabIndex = 141
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 12)
        Me.Label27.TabIndex = 140
        Me.Label27.Text = "MAX"
        '
        'txtSoundMax
        '
        Me.txtSoundMax.Location = New System.Drawing.Point(46, 11)
        Me.txtSoundMax.Name = "txtSoundMax"
        Me.txtSoundMax.Size = New System.Drawing.Size(39, 19)
        Me.txtSoundMax.TabIndex = 139
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.txtSound195)
        Me.GroupBox55.Controls.Add(Me.txtSound185)
        Me.GroupBox55.Controls.Add(Me.txtSound194)
        Me.GroupBox55.Controls.Add(Me.txtSound184)
        Me.GroupBox55.Controls.Add(Me.txtSound193)
        Me.GroupBox55.Controls.Add(Me.txtSound183)
        Me.GroupBox55.Controls.Add(Me.txtSound192)
        Me.GroupBox55.Controls.Add(Me.txtSound182)
        Me.GroupBox55.Controls.Add(Me.txtSound191)
        Me.GroupBox55.Controls.Add(Me.txtSound181)
        Me.GroupBox55.Controls.Add(Me.txtSound190)
        Me.GroupBox55.Controls.Add(Me.txtSound200)
        Me.GroupBox55.Controls.Add(Me.txtSound180)
        Me.GroupBox55.Controls.Add(Me.txtSound189)
        Me.GroupBox55.Controls.Add(Me.txtSound199)
        Me.GroupBox55.Controls.Add(Me.txtSound176)
        Me.GroupBox55.Controls.Add(Me.txtSound188)
        Me.GroupBox55.Controls.Add(Me.txtSound198)
        Me.GroupBox55.Controls.Add(Me.txtSound179)
        Me.GroupBox55.Controls.Add(Me.txtSound187)
        Me.GroupBox55.Controls.Add(Me.txtSound197)
        Me.GroupBox55.Controls.Add(Me.Label253)
        Me.GroupBox55.Controls.Add(Me.txtSound186)
        Me.GroupBox55.Controls.Add(Me.txtSound196)
        Me.GroupBox55.Controls.Add(Me.txtSound178)
        Me.GroupBox55.Controls.Add(Me.Label254)
        Me.GroupBox55.Controls.Add(Me.Label255)
        Me.GroupBox55.Controls.Add(Me.Label256)
        Me.GroupBox55.Controls.Add(Me.Label257)
        Me.GroupBox55.Controls.Add(Me.Label258)
        Me.GroupBox55.Controls.Add(Me.Label259)
        Me.GroupBox55.Controls.Add(Me.txtSound177)
        Me.GroupBox55.Controls.Add(Me.Label260)
        Me.GroupBox55.Controls.Add(Me.Label261)
        Me.GroupBox55.Controls.Add(Me.Label262)
        Me.GroupBox55.Controls.Add(Me.Label263)
        Me.GroupBox55.Controls.Add(Me.Label264)
        Me.GroupBox55.Controls.Add(Me.Label265)
        Me.GroupBox55.Controls.Add(Me.Label266)
        Me.GroupBox55.Controls.Add(Me.Label267)
        Me.GroupBox55.Controls.Add(Me.Label268)
        Me.GroupBox55.Controls.Add(Me.Label269)
        Me.GroupBox55.Controls.Add(Me.Label270)
        Me.GroupBox55.Controls.Add(Me.Label271)
        Me.GroupBox55.Controls.Add(Me.Label272)
        Me.GroupBox55.Controls.Add(Me.Label273)
        Me.GroupBox55.Controls.Add(Me.Label274)
        Me.GroupBox55.Controls.Add(Me.Label275)
        Me.GroupBox55.Controls.Add(Me.Label276)
        Me.GroupBox55.Controls.Add(Me.Label277)
        Me.GroupBox55.Location = New System.Drawing.Point(898, 1)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(126, 492)
        Me.GroupBox55.TabIndex = 151
        Me.GroupBox55.TabStop = False
        '
        'txtSound195
        '
        Me.txtSound195.Location = New System.Drawing.Point(27, 374)
        Me.txtSound195.Name = "txtSound195"
        Me.txtSound195.Size = New System.Drawing.Size(93, 19)
        Me.txtSound195.TabIndex = 133
        '
        'txtSound185
        '
        Me.txtSound185.Location = New System.Drawing.Point(27, 184)
        Me.txtSound185.Name = "txtSound185"
        Me.txtSound185.Size = New System.Drawing.Size(93, 19)
        Me.txtSound185.TabIndex = 123
        '
        'txtSound194
        '
        Me.txtSound194.Location = New System.Drawing.Point(27, 355)
        Me.txtSound194.Name = "txtSound194"
        Me.txtSound194.Size = New System.Drawing.Size(93, 19)
        Me.txtSound194.TabIndex = 132
        '
        'txtSound184
        '
        Me.txtSound184.Location = New System.Drawing.Point(27, 165)
        Me.txtSound184.Name = "txtSound184"
        Me.txtSound184.Size = New System.Drawing.Size(93, 19)
        Me.txtSound184.TabIndex = 122
        '
        'txtSound193
        '
        Me.txtSound193.Location = New System.Drawing.Point(27, 336)
        Me.txtSound193.Name = "txtSound193"
        Me.txtSound193.Size = New System.Drawing.Size(93, 19)
        Me.txtSound193.TabIndex = 131
        '
        'txtSound183
        '
        Me.txtSound183.Location = New System.Drawing.Point(27, 146)
        Me.txtSound183.Name = "txtSound183"
        Me.txtSound183.Size = New System.Drawing.Size(93, 19)
        Me.txtSound183.TabIndex = 121
        '
        'txtSound192
        '
        Me.txtSound192.Location = New System.Drawing.Point(27, 317)
        Me.txtSound192.Name = "txtSound192"
        Me.txtSound192.Size = New System.Drawing.Size(93, 19)
        Me.txtSound192.TabIndex = 130
        '
        'txtSound182
        '
        Me.txtSound182.Location = New System.Drawing.Point(27, 127)
        Me.txtSound182.Name = "txtSound182"
        Me.txtSound182.Size = New System.Drawing.Size(93, 19)
        Me.txtSound182.TabIndex = 120
        '
        'txtSound191
        '
        Me.txtSound191.Location = New System.Drawing.Point(27, 298)
        Me.txtSound191.Name = "txtSound191"
        Me.txtSound191.Size = New System.Drawing.Size(93, 19)
        Me.txtSound191.TabIndex = 129
        '
        'txtSound181
        '
        Me.txtSound181.Location = New System.Drawing.Point(27, 108)
        Me.txtSound181.Name = "txtSound181"
        Me.txtSound181.Size = New System.Drawing.Size(93, 19)
        Me.txtSound181.TabIndex = 119
        '
        'txtSound190
        '
        Me.txtSound190.Location = New System.Drawing.Point(27, 279)
        Me.txtSound190.Name = "txtSound190"
        Me.txtSound190.Size = New System.Drawing.Size(93, 19)
        Me.txtSound190.TabIndex = 128
        '
        'txtSound200
        '
        Me.txtSound200.Location = New System.Drawing.Point(27, 469)
        Me.txtSound200.Name = "txtSound200"
        Me.txtSound200.Size = New System.Drawing.Size(93, 19)
        Me.txtSound200.TabIndex = 138
        '
        'txtSound180
        '
        Me.txtSound180.Location = New System.Drawing.Point(27, 89)
        Me.txtSound180.Name = "txtSound180"
        Me.txtSound180.Size = New System.Drawing.Size(93, 19)
        Me.txtSound180.TabIndex = 118
        '
        'txtSound189
        '
        Me.txtSound189.Location = New System.Drawing.Point(27, 260)
        Me.txtSound189.Name = "txtSound189"
        Me.txtSound189.Size = New System.Drawing.Size(93, 19)
        Me.txtSound189.TabIndex = 127
        '
        'txtSound199
        '
        Me.txtSound199.Location = New System.Drawing.Point(27, 450)
        Me.txtSound199.Name = "txtSound199"
        Me.txtSound199.Size = New System.Drawing.Size(93, 19)
        Me.txtSound199.TabIndex = 137
        '
        'txtSound176
        '
        Me.txtSound176.Location = New System.Drawing.Point(27, 13)
        Me.txtSound176.Name = "txtSound176"
        Me.txtSound176.Size = New System.Drawing.Size(93, 19)
        Me.txtSound176.TabIndex = 0
        '
        'txtSound188
        '
        Me.txtSound188.Location = New System.Drawing.Point(27, 241)
        Me.txtSound188.Name = "txtSound188"
        Me.txtSound188.Size = New System.Drawing.Size(93, 19)
        Me.txtSound188.TabIndex = 126
        '
        'txtSound198
        '
        Me.txtSound198.Location = New System.Drawing.Point(27, 431)
        Me.txtSound198.Name = "txtSound198"
        Me.txtSound198.Size = New System.Drawing.Size(93, 19)
        Me.txtSound198.TabIndex = 136
        '
        'txtSound179
        '
        Me.txtSound179.Location = New System.Drawing.Point(27, 70)
        Me.txtSound179.Name = "txtSound179"
        Me.txtSound179.Size = New System.Drawing.Size(93, 19)
        Me.txtSound179.TabIndex = 117
        '
        'txtSound187
        '
        Me.txtSound187.Location = New System.Drawing.Point(27, 222)
        Me.txtSound187.Name = "txtSound187"
        Me.txtSound187.Size = New System.Drawing.Size(93, 19)
        Me.txtSound187.TabIndex = 125
        '
        'txtSound197
        '
        Me.txtSound197.Location = New System.Drawing.Point(27, 412)
        Me.txtSound197.Name = "txtSound197"
        Me.txtSound197.Size = New System.Drawing.Size(93, 19)
        Me.txtSound197.TabIndex = 135
        '
        'Label253
        '
        Me.Label253.AutoSize = True
        Me.Label253.Location = New System.Drawing.Point(4, 16)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(23, 12)
        Me.Label253.TabIndex = 25
        Me.Label253.Text = "176"
        '
        'txtSound186
        '
        Me.txtSound186.Location = New System.Drawing.Point(27, 203)
        Me.txtSound186.Name = "txtSound186"
        Me.txtSound186.Size = New System.Drawing.Size(93, 19)
        Me.txtSound186.TabIndex = 124
        '
        'txtSound196
        '
        Me.txtSound196.Location = New System.Drawing.Point(27, 393)
        Me.txtSound196.Name = "txtSound196"
        Me.txtSound196.Size = New System.Drawing.Size(93, 19)
        Me.txtSound196.TabIndex = 134
        '
        'txtSound178
        '
        Me.txtSound178.Location = New System.Drawing.Point(27, 51)
        Me.txtSound178.Name = "txtSound178"
        Me.txtSound178.Size = New System.Drawing.Size(93, 19)
        Me.txtSound178.TabIndex = 116
        '
        'Label254
        '
        Me.Label254.AutoSize = True
        Me.Label254.Location = New System.Drawing.Point(4, 206)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(23, 12)
        Me.Label254.TabIndex = 25
        Me.Label254.Text = "186"
        '
        'Label255
        '
        Me.Label255.AutoSize = True
    End Sub

End Class
