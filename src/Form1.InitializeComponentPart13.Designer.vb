Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart13()
        GroupBox17.Controls.Add(Me.txtX100sqlMode4)
        GroupBox17.Controls.Add(Me.chkX100sqlMode4)
        GroupBox17.Controls.Add(Me.txtX100sqlMode3)
        GroupBox17.Controls.Add(Me.chkX100sqlMode3)
        GroupBox17.Controls.Add(Me.txtX100sqlMode2)
        GroupBox17.Controls.Add(Me.chkX100sqlMode2)
        GroupBox17.Controls.Add(Me.txtX100sqlMode1)
        GroupBox17.Controls.Add(Me.chkX100sqlMode1)
        GroupBox17.Controls.Add(Me.txtX100sqlMode0)
        GroupBox17.Controls.Add(Me.chkX100sqlMode0)
        GroupBox17.Controls.Add(Me.chkX100fmSenseBand4)
        GroupBox17.Controls.Add(Me.txtX100fmSenseBand4)
        GroupBox17.Controls.Add(Me.chkX100fmSenseBand3)
        GroupBox17.Controls.Add(Me.txtX100fmSenseBand3)
        GroupBox17.Controls.Add(Me.chkX100fmSenseBand2)
        GroupBox17.Controls.Add(Me.txtX100fmSenseBand2)
        GroupBox17.Controls.Add(Me.chkX100fmSenseBand1)
        GroupBox17.Controls.Add(Me.txtX100fmSenseBand1)
        GroupBox17.Controls.Add(Me.chkX100nfmSenseBand4)
        GroupBox17.Controls.Add(Me.txtX100nfmSenseBand4)
        GroupBox17.Controls.Add(Me.chkX100nfmSenseBand3)
        GroupBox17.Controls.Add(Me.txtX100nfmSenseBand3)
        GroupBox17.Controls.Add(Me.chkX100nfmSenseBand2)
        GroupBox17.Controls.Add(Me.txtX100nfmSenseBand2)
        GroupBox17.Controls.Add(Me.chkX100nfmSenseBand1)
        GroupBox17.Controls.Add(Me.txtX100nfmSenseBand1)
        GroupBox17.Controls.Add(Me.chkX100amSenseBand4)
        GroupBox17.Controls.Add(Me.txtX100amSenseBand4)
        GroupBox17.Controls.Add(Me.chkX100amSenseBand3)
        GroupBox17.Controls.Add(Me.txtX100amSenseBand3)
        GroupBox17.Controls.Add(Me.chkX100amSenseBand2)
        GroupBox17.Controls.Add(Me.txtX100amSenseBand2)
        GroupBox17.Controls.Add(Me.chkX100amSenseBand1)
        GroupBox17.Controls.Add(Me.txtX100amSenseBand1)
        GroupBox17.Controls.Add(Me.lblDetailedSINAD)
        GroupBox17.Controls.Add(Me.chkDetailedSINAD)
        GroupBox17.Controls.Add(Me.btnCheckX100testNGitem)
        GroupBox17.Controls.Add(Me.chkX100clockShiftOn)
        GroupBox17.Controls.Add(Me.chkX100attOn)
        GroupBox17.Controls.Add(Me.lblAutoSaveX100)
        GroupBox17.Controls.Add(Me.chkAutoSaveX100)
        GroupBox17.Controls.Add(Me.chkX100wfmSense)
        GroupBox17.Controls.Add(Me.chkX100wfmSmeter)
        GroupBox17.Controls.Add(Me.txtX100clockShiftOn)
        GroupBox17.Controls.Add(Me.chkX100fmDist)
        GroupBox17.Controls.Add(Me.chkX100fmSN)
        GroupBox17.Controls.Add(Me.txtX100attOn)
        GroupBox17.Controls.Add(Me.chkX100extAF)
        GroupBox17.Controls.Add(Me.btnTestX100)
        GroupBox17.Controls.Add(Me.chkX100ctcss)
        GroupBox17.Controls.Add(Me.chkX100dcs)
        GroupBox17.Controls.Add(Me.btnCheckX100test)
        GroupBox17.Controls.Add(Me.txtX100wfmSense)
        GroupBox17.Controls.Add(Me.txtX100wfmSmeter)
        GroupBox17.Controls.Add(Me.txtX100clockShift)
        GroupBox17.Controls.Add(Me.txtX100fcount)
        GroupBox17.Controls.Add(Me.txtX100att)
        GroupBox17.Controls.Add(Me.txtX100berQPSKfree)
        GroupBox17.Controls.Add(Me.txtX100berQPSKband4)
        GroupBox17.Controls.Add(Me.txtX100berQPSKband3)
        GroupBox17.Controls.Add(Me.txtX100berQPSKband2)
        GroupBox17.Controls.Add(Me.txtX100fmDist)
        GroupBox17.Controls.Add(Me.txtX100berQPSKband1)
        GroupBox17.Controls.Add(Me.txtX100berT98free)
        GroupBox17.Controls.Add(Me.txtX100fmSN)
        GroupBox17.Controls.Add(Me.txtX100berT98band4)
        GroupBox17.Controls.Add(Me.txtX100berT98band3)
        GroupBox17.Controls.Add(Me.txtX100extAF)
        GroupBox17.Controls.Add(Me.txtX100berT98band2)
        GroupBox17.Controls.Add(Me.txtX100berT98band1)
        GroupBox17.Controls.Add(Me.txtX100ctcss)
        GroupBox17.Controls.Add(Me.txtX100dcs)
        GroupBox17.Controls.Add(Me.chkX100berQPSKfree)
        GroupBox17.Controls.Add(Me.chkX100berQPSKband4)
        GroupBox17.Controls.Add(Me.chkX100berQPSKband3)
        GroupBox17.Controls.Add(Me.chkX100berQPSKband2)
        GroupBox17.Controls.Add(Me.chkX100berQPSKband1)
        GroupBox17.Controls.Add(Me.chkX100berT98free)
        GroupBox17.Controls.Add(Me.chkX100berT98band4)
        GroupBox17.Controls.Add(Me.chkX100berT98band3)
        GroupBox17.Controls.Add(Me.chkX100berT98band2)
        GroupBox17.Controls.Add(Me.chkX100berT98band1)
        GroupBox17.Controls.Add(Me.chkX100clockShift)
        GroupBox17.Controls.Add(Me.chkX100fcount)
        GroupBox17.Controls.Add(Me.chkX100att)
        GroupBox17.Location = New System.Drawing.Point(466, 43)
        GroupBox17.Name = "GroupBox17"
        GroupBox17.Size = New System.Drawing.Size(719, 589)
        GroupBox17.TabIndex = 291
        GroupBox17.TabStop = False
        '
        'chkAlertBeepAfterFactTest
        '
        chkAlertBeepAfterFactTest.AutoSize = True
        chkAlertBeepAfterFactTest.Checked = True
        chkAlertBeepAfterFactTest.CheckState = CheckState.Checked
        chkAlertBeepAfterFactTest.Location = New System.Drawing.Point(182, 19)
        chkAlertBeepAfterFactTest.Name = "chkAlertBeepAfterFactTest"
        chkAlertBeepAfterFactTest.Size = New System.Drawing.Size(215, 16)
        chkAlertBeepAfterFactTest.TabIndex = 630
        chkAlertBeepAfterFactTest.Text = "検査終了時に本体からBEEP音を鳴らす"
        chkAlertBeepAfterFactTest.UseVisualStyleBackColor = True
        '
        'btnTestHowling2
        '
        btnTestHowling2.Location = New System.Drawing.Point(497, 517)
        btnTestHowling2.Name = "btnTestHowling2"
        btnTestHowling2.Size = New System.Drawing.Size(61, 23)
        btnTestHowling2.TabIndex = 505
        btnTestHowling2.Text = "Howling"
        btnTestHowling2.UseVisualStyleBackColor = True
        '
        'txtX100smtMode9
        '
        txtX100smtMode9.Location = New System.Drawing.Point(571, 262)
        txtX100smtMode9.Name = "txtX100smtMode9"
        txtX100smtMode9.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode9.TabIndex = 629
        '
        'chkX100smtMode9
        '
        chkX100smtMode9.AutoSize = True
        chkX100smtMode9.Location = New System.Drawing.Point(476, 264)
        chkX100smtMode9.Name = "chkX100smtMode9"
        chkX100smtMode9.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode9.TabIndex = 628
        chkX100smtMode9.Text = "MODE9 SMT"
        chkX100smtMode9.UseVisualStyleBackColor = True
        '
        'btnDisconnectRF035
        '
        btnDisconnectRF035.Location = New System.Drawing.Point(497, 546)
        btnDisconnectRF035.Name = "btnDisconnectRF035"
        btnDisconnectRF035.Size = New System.Drawing.Size(85, 23)
        btnDisconnectRF035.TabIndex = 507
        btnDisconnectRF035.Text = "Disconnect"
        btnDisconnectRF035.UseVisualStyleBackColor = True
        '
        'txtX100smtMode8
        '
        txtX100smtMode8.Location = New System.Drawing.Point(571, 240)
        txtX100smtMode8.Name = "txtX100smtMode8"
        txtX100smtMode8.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode8.TabIndex = 627
        '
        'chkX100smtMode8
        '
        chkX100smtMode8.AutoSize = True
        chkX100smtMode8.Location = New System.Drawing.Point(476, 242)
        chkX100smtMode8.Name = "chkX100smtMode8"
        chkX100smtMode8.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode8.TabIndex = 626
        chkX100smtMode8.Text = "MODE8 SMT"
        chkX100smtMode8.UseVisualStyleBackColor = True
        '
        'txtX100smtMode7
        '
        txtX100smtMode7.Location = New System.Drawing.Point(571, 218)
        txtX100smtMode7.Name = "txtX100smtMode7"
        txtX100smtMode7.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode7.TabIndex = 625
        '
        'chkX100smtMode7
        '
        chkX100smtMode7.AutoSize = True
        chkX100smtMode7.Location = New System.Drawing.Point(476, 220)
        chkX100smtMode7.Name = "chkX100smtMode7"
        chkX100smtMode7.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode7.TabIndex = 624
        chkX100smtMode7.Text = "MODE7 SMT"
        chkX100smtMode7.UseVisualStyleBackColor = True
        '
        'txtX100smtMode6
        '
        txtX100smtMode6.Location = New System.Drawing.Point(571, 196)
        txtX100smtMode6.Name = "txtX100smtMode6"
        txtX100smtMode6.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode6.TabIndex = 623
        '
        'chkX100smtMode6
        '
        chkX100smtMode6.AutoSize = True
        chkX100smtMode6.Location = New System.Drawing.Point(476, 198)
        chkX100smtMode6.Name = "chkX100smtMode6"
        chkX100smtMode6.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode6.TabIndex = 622
        chkX100smtMode6.Text = "MODE6 SMT"
        chkX100smtMode6.UseVisualStyleBackColor = True
        '
        'txtX100smtMode5
        '
        txtX100smtMode5.Location = New System.Drawing.Point(571, 174)
        txtX100smtMode5.Name = "txtX100smtMode5"
        txtX100smtMode5.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode5.TabIndex = 621
        '
        'chkX100smtMode5
        '
        chkX100smtMode5.AutoSize = True
        chkX100smtMode5.Location = New System.Drawing.Point(476, 176)
        chkX100smtMode5.Name = "chkX100smtMode5"
        chkX100smtMode5.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode5.TabIndex = 620
        chkX100smtMode5.Text = "MODE5 SMT"
        chkX100smtMode5.UseVisualStyleBackColor = True
        '
        'txtX100smtMode4
        '
        txtX100smtMode4.Location = New System.Drawing.Point(571, 152)
        txtX100smtMode4.Name = "txtX100smtMode4"
        txtX100smtMode4.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode4.TabIndex = 619
        '
        'chkX100smtMode4
        '
        chkX100smtMode4.AutoSize = True
        chkX100smtMode4.Location = New System.Drawing.Point(476, 154)
        chkX100smtMode4.Name = "chkX100smtMode4"
        chkX100smtMode4.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode4.TabIndex = 618
        chkX100smtMode4.Text = "MODE4 SMT"
        chkX100smtMode4.UseVisualStyleBackColor = True
        '
        'txtX100smtMode3
        '
        txtX100smtMode3.Location = New System.Drawing.Point(571, 130)
        txtX100smtMode3.Name = "txtX100smtMode3"
        txtX100smtMode3.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode3.TabIndex = 617
        '
        'chkX100smtMode3
        '
        chkX100smtMode3.AutoSize = True
        chkX100smtMode3.Location = New System.Drawing.Point(476, 132)
        chkX100smtMode3.Name = "chkX100smtMode3"
        chkX100smtMode3.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode3.TabIndex = 616
        chkX100smtMode3.Text = "MODE3 SMT"
        chkX100smtMode3.UseVisualStyleBackColor = True
        '
        'txtX100smtMode2
        '
        txtX100smtMode2.Location = New System.Drawing.Point(571, 108)
        txtX100smtMode2.Name = "txtX100smtMode2"
        txtX100smtMode2.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode2.TabIndex = 615
        '
        'chkX100smtMode2
        '
        chkX100smtMode2.AutoSize = True
        chkX100smtMode2.Location = New System.Drawing.Point(476, 110)
        chkX100smtMode2.Name = "chkX100smtMode2"
        chkX100smtMode2.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode2.TabIndex = 614
        chkX100smtMode2.Text = "MODE2 SMT"
        chkX100smtMode2.UseVisualStyleBackColor = True
        '
        'txtX100smtMode1
        '
        txtX100smtMode1.Location = New System.Drawing.Point(571, 86)
        txtX100smtMode1.Name = "txtX100smtMode1"
        txtX100smtMode1.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode1.TabIndex = 613
        '
        'chkX100smtMode1
        '
        chkX100smtMode1.AutoSize = True
        chkX100smtMode1.Location = New System.Drawing.Point(476, 88)
        chkX100smtMode1.Name = "chkX100smtMode1"
        chkX100smtMode1.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode1.TabIndex = 612
        chkX100smtMode1.Text = "MODE1 SMT"
        chkX100smtMode1.UseVisualStyleBackColor = True
        '
        'txtX100smtMode0
        '
        txtX100smtMode0.Location = New System.Drawing.Point(571, 64)
        txtX100smtMode0.Name = "txtX100smtMode0"
        txtX100smtMode0.Size = New System.Drawing.Size(125, 19)
        txtX100smtMode0.TabIndex = 611
        '
        'chkX100smtMode0
        '
        chkX100smtMode0.AutoSize = True
        chkX100smtMode0.Location = New System.Drawing.Point(476, 66)
        chkX100smtMode0.Name = "chkX100smtMode0"
        chkX100smtMode0.Size = New System.Drawing.Size(89, 16)
        chkX100smtMode0.TabIndex = 610
        chkX100smtMode0.Text = "MODE0 SMT"
        chkX100smtMode0.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode9
        '
        txtX100sqlMode9.Location = New System.Drawing.Point(357, 521)
        txtX100sqlMode9.Name = "txtX100sqlMode9"
        txtX100sqlMode9.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode9.TabIndex = 609
        '
        'chkX100sqlMode9
        '
        chkX100sqlMode9.AutoSize = True
        chkX100sqlMode9.Location = New System.Drawing.Point(262, 523)
        chkX100sqlMode9.Name = "chkX100sqlMode9"
        chkX100sqlMode9.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode9.TabIndex = 608
        chkX100sqlMode9.Text = "MODE9 SQL"
        chkX100sqlMode9.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode8
        '
        txtX100sqlMode8.Location = New System.Drawing.Point(357, 499)
        txtX100sqlMode8.Name = "txtX100sqlMode8"
        txtX100sqlMode8.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode8.TabIndex = 607
        '
        'chkX100sqlMode8
        '
        chkX100sqlMode8.AutoSize = True
        chkX100sqlMode8.Location = New System.Drawing.Point(262, 501)
        chkX100sqlMode8.Name = "chkX100sqlMode8"
        chkX100sqlMode8.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode8.TabIndex = 606
        chkX100sqlMode8.Text = "MODE8 SQL"
        chkX100sqlMode8.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode7
        '
        txtX100sqlMode7.Location = New System.Drawing.Point(357, 477)
        txtX100sqlMode7.Name = "txtX100sqlMode7"
        txtX100sqlMode7.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode7.TabIndex = 585
        '
        'chkX100sqlMode7
        '
        chkX100sqlMode7.AutoSize = True
        chkX100sqlMode7.Location = New System.Drawing.Point(262, 479)
        chkX100sqlMode7.Name = "chkX100sqlMode7"
        chkX100sqlMode7.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode7.TabIndex = 584
        chkX100sqlMode7.Text = "MODE7 SQL"
        chkX100sqlMode7.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode6
        '
        txtX100sqlMode6.Location = New System.Drawing.Point(357, 455)
        txtX100sqlMode6.Name = "txtX100sqlMode6"
        txtX100sqlMode6.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode6.TabIndex = 583
        '
        'chkX100sqlMode6
        '
        chkX100sqlMode6.AutoSize = True
        chkX100sqlMode6.Location = New System.Drawing.Point(262, 457)
        chkX100sqlMode6.Name = "chkX100sqlMode6"
        chkX100sqlMode6.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode6.TabIndex = 582
        chkX100sqlMode6.Text = "MODE6 SQL"
        chkX100sqlMode6.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode5
        '
        txtX100sqlMode5.Location = New System.Drawing.Point(357, 433)
        txtX100sqlMode5.Name = "txtX100sqlMode5"
        txtX100sqlMode5.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode5.TabIndex = 581
        '
        'chkX100sqlMode5
        '
        chkX100sqlMode5.AutoSize = True
        chkX100sqlMode5.Location = New System.Drawing.Point(262, 435)
        chkX100sqlMode5.Name = "chkX100sqlMode5"
        chkX100sqlMode5.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode5.TabIndex = 580
        chkX100sqlMode5.Text = "MODE5 SQL"
        chkX100sqlMode5.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode4
        '
        txtX100sqlMode4.Location = New System.Drawing.Point(357, 411)
        txtX100sqlMode4.Name = "txtX100sqlMode4"
        txtX100sqlMode4.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode4.TabIndex = 579
        '
        'chkX100sqlMode4
        '
        chkX100sqlMode4.AutoSize = True
        chkX100sqlMode4.Location = New System.Drawing.Point(262, 413)
        chkX100sqlMode4.Name = "chkX100sqlMode4"
        chkX100sqlMode4.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode4.TabIndex = 578
        chkX100sqlMode4.Text = "MODE4 SQL"
        chkX100sqlMode4.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode3
        '
        txtX100sqlMode3.Location = New System.Drawing.Point(357, 389)
        txtX100sqlMode3.Name = "txtX100sqlMode3"
        txtX100sqlMode3.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode3.TabIndex = 577
        '
        'chkX100sqlMode3
        '
        chkX100sqlMode3.AutoSize = True
        chkX100sqlMode3.Location = New System.Drawing.Point(262, 391)
        chkX100sqlMode3.Name = "chkX100sqlMode3"
        chkX100sqlMode3.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode3.TabIndex = 576
        chkX100sqlMode3.Text = "MODE3 SQL"
        chkX100sqlMode3.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode2
        '
        txtX100sqlMode2.Location = New System.Drawing.Point(357, 367)
        txtX100sqlMode2.Name = "txtX100sqlMode2"
        txtX100sqlMode2.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode2.TabIndex = 575
        '
        'chkX100sqlMode2
        '
        chkX100sqlMode2.AutoSize = True
        chkX100sqlMode2.Location = New System.Drawing.Point(262, 369)
        chkX100sqlMode2.Name = "chkX100sqlMode2"
        chkX100sqlMode2.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode2.TabIndex = 574
        chkX100sqlMode2.Text = "MODE2 SQL"
        chkX100sqlMode2.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode1
        '
        txtX100sqlMode1.Location = New System.Drawing.Point(357, 345)
        txtX100sqlMode1.Name = "txtX100sqlMode1"
        txtX100sqlMode1.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode1.TabIndex = 573
        '
        'chkX100sqlMode1
        '
        chkX100sqlMode1.AutoSize = True
        chkX100sqlMode1.Location = New System.Drawing.Point(262, 347)
        chkX100sqlMode1.Name = "chkX100sqlMode1"
        chkX100sqlMode1.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode1.TabIndex = 572
        chkX100sqlMode1.Text = "MODE1 SQL"
        chkX100sqlMode1.UseVisualStyleBackColor = True
        '
        'txtX100sqlMode0
        '
        txtX100sqlMode0.Location = New System.Drawing.Point(357, 323)
        txtX100sqlMode0.Name = "txtX100sqlMode0"
        txtX100sqlMode0.Size = New System.Drawing.Size(120, 19)
        txtX100sqlMode0.TabIndex = 571
        '
        'chkX100sqlMode0
        '
        chkX100sqlMode0.AutoSize = True
        chkX100sqlMode0.Location = New System.Drawing.Point(262, 325)
        chkX100sqlMode0.Name = "chkX100sqlMode0"
        chkX100sqlMode0.Size = New System.Drawing.Size(87, 16)
        chkX100sqlMode0.TabIndex = 570
        chkX100sqlMode0.Text = "MODE0 SQL"
        chkX100sqlMode0.UseVisualStyleBackColor = True
        '
        'chkX100fmSenseBand4
        '
        chkX100fmSenseBand4.AutoSize = True
        chkX100fmSenseBand4.Location = New System.Drawing.Point(21, 191)
        chkX100fmSenseBand4.Name = "chkX100fmSenseBand4"
        chkX100fmSenseBand4.Size = New System.Drawing.Size(122, 16)
        chkX100fmSenseBand4.TabIndex = 568
        chkX100fmSenseBand4.Text = "FM SENSE BAND4"
        chkX100fmSenseBand4.UseVisualStyleBackColor = True
        '
        'txtX100fmSenseBand4
        '
        txtX100fmSenseBand4.Location = New System.Drawing.Point(158, 189)
        txtX100fmSenseBand4.Name = "txtX100fmSenseBand4"
        txtX100fmSenseBand4.Size = New System.Drawing.Size(68, 19)
        txtX100fmSenseBand4.TabIndex = 569
        '
        'chkX100fmSenseBand3
        '
        chkX100fmSenseBand3.AutoSize = True
        chkX100fmSenseBand3.Location = New System.Drawing.Point(21, 169)
        chkX100fmSenseBand3.Name = "chkX100fmSenseBand3"
        chkX100fmSenseBand3.Size = New System.Drawing.Size(122, 16)
        chkX100fmSenseBand3.TabIndex = 566
        chkX100fmSenseBand3.Text = "FM SENSE BAND3"
        chkX100fmSenseBand3.UseVisualStyleBackColor = True
        '
        'txtX100fmSenseBand3
        '
        txtX100fmSenseBand3.Location = New System.Drawing.Point(158, 167)
        txtX100fmSenseBand3.Name = "txtX100fmSenseBand3"
        txtX100fmSenseBand3.Size = New System.Drawing.Size(68, 19)
        txtX100fmSenseBand3.TabIndex = 567
        '
        'chkX100fmSenseBand2
        '
        chkX100fmSenseBand2.AutoSize = True
        chkX100fmSenseBand2.Location = New System.Drawing.Point(21, 147)
        chkX100fmSenseBand2.Name = "chkX100fmSenseBand2"
        chkX100fmSenseBand2.Size = New System.Drawing.Size(122, 16)
        chkX100fmSenseBand2.TabIndex = 564
        chkX100fmSenseBand2.Text = "FM SENSE BAND2"
        chkX100fmSenseBand2.UseVisualStyleBackColor = True
        '
        'txtX100fmSenseBand2
        '
        txtX100fmSenseBand2.Location = New System.Drawing.Point(158, 145)
        txtX100fmSenseBand2.Name = "txtX100fmSenseBand2"
        txtX100fmSenseBand2.Size = New System.Drawing.Size(68, 19)
        txtX100fmSenseBand2.TabIndex = 565
        '
        'chkX100fmSenseBand1
        '
        chkX100fmSenseBand1.AutoSize = True
        chkX100fmSenseBand1.Location = New System.Drawing.Point(21, 125)
        chkX100fmSenseBand1.Name = "chkX100fmSenseBand1"
        chkX100fmSenseBand1.Size = New System.Drawing.Size(122, 16)
        chkX100fmSenseBand1.TabIndex = 562
        chkX100fmSenseBand1.Text = "FM SENSE BAND1"
        chkX100fmSenseBand1.UseVisualStyleBackColor = True
        '
        'txtX100fmSenseBand1
        '
        txtX100fmSenseBand1.Location = New System.Drawing.Point(158, 123)
        txtX100fmSenseBand1.Name = "txtX100fmSenseBand1"
        txtX100fmSenseBand1.Size = New System.Drawing.Size(68, 19)
        txtX100fmSenseBand1.TabIndex = 563
        '
        'chkX100nfmSenseBand4
        '
        chkX100nfmSenseBand4.AutoSize = True
        chkX100nfmSenseBand4.Location = New System.Drawing.Point(21, 299)
        chkX100nfmSenseBand4.Name = "chkX100nfmSenseBand4"
        chkX100nfmSenseBand4.Size = New System.Drawing.Size(130, 16)
        chkX100nfmSenseBand4.TabIndex = 560
        chkX100nfmSenseBand4.Text = "NFM SENSE BAND4"
        chkX100nfmSenseBand4.UseVisualStyleBackColor = True
        '
        'txtX100nfmSenseBand4
        '
        txtX100nfmSenseBand4.Location = New System.Drawing.Point(158, 297)
        txtX100nfmSenseBand4.Name = "txtX100nfmSenseBand4"
        txtX100nfmSenseBand4.Size = New System.Drawing.Size(68, 19)
        txtX100nfmSenseBand4.TabIndex = 561
        '
        'chkX100nfmSenseBand3
        '
        chkX100nfmSenseBand3.AutoSize = True
        chkX100nfmSenseBand3.Location = New System.Drawing.Point(21, 277)
        chkX100nfmSenseBand3.Name = "chkX100nfmSenseBand3"
        chkX100nfmSenseBand3.Size = New System.Drawing.Size(130, 16)
        chkX100nfmSenseBand3.TabIndex = 558
        chkX100nfmSenseBand3.Text = "NFM SENSE BAND3"
        chkX100nfmSenseBand3.UseVisualStyleBackColor = True
        '
        'txtX100nfmSenseBand3
        '
        txtX100nfmSenseBand3.Location = New System.Drawing.Point(158, 275)
        txtX100nfmSenseBand3.Name = "txtX100nfmSenseBand3"
        txtX100nfmSenseBand3.Size = New System.Drawing.Size(68, 19)
        txtX100nfmSenseBand3.TabIndex = 559
        '
        'chkX100nfmSenseBand2
        '
        chkX100nfmSenseBand2.AutoSize = True
        chkX100nfmSenseBand2.Location = New System.Drawing.Point(21, 255)
        chkX100nfmSenseBand2.Name = "chkX100nfmSenseBand2"
        chkX100nfmSenseBand2.Size = New System.Drawing.Size(130, 16)
        chkX100nfmSenseBand2.TabIndex = 556
        chkX100nfmSenseBand2.Text = "NFM SENSE BAND2"
        chkX100nfmSenseBand2.UseVisualStyleBackColor = True
        '
        'txtX100nfmSenseBand2
        '
        txtX100nfmSenseBand2.Location = New System.Drawing.Point(158, 253)
        txtX100nfmSenseBand2.Name = "txtX100nfmSenseBand2"
        txtX100nfmSenseBand2.Size = New System.Drawing.Size(68, 19)
        txtX100nfmSenseBand2.TabIndex = 557
        '
        'chkX100nfmSenseBand1
        '
        chkX100nfmSenseBand1.AutoSize = True
        chkX100nfmSenseBand1.Location = New System.Drawing.Point(21, 233)
        chkX100nfmSenseBand1.Name = "chkX100nfmSenseBand1"
        chkX100nfmSenseBand1.Size = New System.Drawing.Size(130, 16)
        chkX100nfmSenseBand1.TabIndex = 554
        chkX100nfmSenseBand1.Text = "NFM SENSE BAND1"
        chkX100nfmSenseBand1.UseVisualStyleBackColor = True
        '
        'txtX100nfmSenseBand1
        '
        txtX100nfmSenseBand1.Location = New System.Drawing.Point(158, 231)
        txtX100nfmSenseBand1.Name = "txtX100nfmSenseBand1"
        txtX100nfmSenseBand1.Size = New System.Drawing.Size(68, 19)
        txtX100nfmSenseBand1.TabIndex = 555
        '
        'chkX100amSenseBand4
        '
        chkX100amSenseBand4.AutoSize = True
        chkX100amSenseBand4.Location = New System.Drawing.Point(21, 540)
        chkX100amSenseBand4.Name = "chkX100amSenseBand4"
        chkX100amSenseBand4.Size = New System.Drawing.Size(123, 16)
        chkX100amSenseBand4.TabIndex = 552
        chkX100amSenseBand4.Text = "AM SENSE BAND4"
        chkX100amSenseBand4.UseVisualStyleBackColor = True
        '
        'txtX100amSenseBand4
        '
        txtX100amSenseBand4.Location = New System.Drawing.Point(158, 538)
        txtX100amSenseBand4.Name = "txtX100amSenseBand4"
        txtX100amSenseBand4.Size = New System.Drawing.Size(68, 19)
        txtX100amSenseBand4.TabIndex = 553
        '
        'chkX100amSenseBand3
        '
        chkX100amSenseBand3.AutoSize = True
        chkX100amSenseBand3.Location = New System.Drawing.Point(21, 518)
        chkX100amSenseBand3.Name = "chkX100amSenseBand3"
        chkX100amSenseBand3.Size = New System.Drawing.Size(123, 16)
        chkX100amSenseBand3.TabIndex = 550
        chkX100amSenseBand3.Text = "AM SENSE BAND3"
        chkX100amSenseBand3.UseVisualStyleBackColor = True
        '
        'txtX100amSenseBand3
        '
        txtX100amSenseBand3.Location = New System.Drawing.Point(158, 516)
        txtX100amSenseBand3.Name = "txtX100amSenseBand3"
        txtX100amSenseBand3.Size = New System.Drawing.Size(68, 19)
        txtX100amSenseBand3.TabIndex = 551
        '
        'chkX100amSenseBand2
        '
        chkX100amSenseBand2.AutoSize = True
        chkX100amSenseBand2.Location = New System.Drawing.Point(21, 496)
        chkX100amSenseBand2.Name = "chkX100amSenseBand2"
        chkX100amSenseBand2.Size = New System.Drawing.Size(123, 16)
        chkX100amSenseBand2.TabIndex = 548
        chkX100amSenseBand2.Text = "AM SENSE BAND2"
        chkX100amSenseBand2.UseVisualStyleBackColor = True
        '
        'txtX100amSenseBand2
        '
        txtX100amSenseBand2.Location = New System.Drawing.Point(158, 494)
        txtX100amSenseBand2.Name = "txtX100amSenseBand2"
        txtX100amSenseBand2.Size = New System.Drawing.Size(68, 19)
        txtX100amSenseBand2.TabIndex = 549
        '
        'chkX100amSenseBand1
        '
        chkX100amSenseBand1.AutoSize = True
        chkX100amSenseBand1.Location = New System.Drawing.Point(21, 474)
        chkX100amSenseBand1.Name = "chkX100amSenseBand1"
        chkX100amSenseBand1.Size = New System.Drawing.Size(123, 16)
        chkX100amSenseBand1.TabIndex = 544
        chkX100amSenseBand1.Text = "AM SENSE BAND1"
        chkX100amSenseBand1.UseVisualStyleBackColor = True
        '
        'txtX100amSenseBand1
        '
        txtX100amSenseBand1.Location = New System.Drawing.Point(158, 472)
        txtX100amSenseBand1.Name = "txtX100amSenseBand1"
        txtX100amSenseBand1.Size = New System.Drawing.Size(68, 19)
        txtX100amSenseBand1.TabIndex = 545
        '
        'lblDetailedSINAD
        '
        lblDetailedSINAD.AutoSize = True
        lblDetailedSINAD.Location = New System.Drawing.Point(424, 21)
        lblDetailedSINAD.Name = "lblDetailedSINAD"
        lblDetailedSINAD.Size = New System.Drawing.Size(70, 12)
        lblDetailedSINAD.TabIndex = 540
        lblDetailedSINAD.Text = "詳しいSINAD"
        '
        'chkDetailedSINAD
        '
        chkDetailedSINAD.AutoSize = True
        chkDetailedSINAD.Enabled = False
        chkDetailedSINAD.Location = New System.Drawing.Point(403, 20)
        chkDetailedSINAD.Name = "chkDetailedSINAD"
        chkDetailedSINAD.Size = New System.Drawing.Size(15, 14)
        chkDetailedSINAD.TabIndex = 541
        chkDetailedSINAD.UseVisualStyleBackColor = True
        '
        'btnCheckX100testNGitem
        '
        btnCheckX100testNGitem.Location = New System.Drawing.Point(92, 42)
        btnCheckX100testNGitem.Name = "btnCheckX100testNGitem"
        btnCheckX100testNGitem.Size = New System.Drawing.Size(112, 23)
        btnCheckX100testNGitem.TabIndex = 539
        btnCheckX100testNGitem.Text = "Check NG item"
        btnCheckX100testNGitem.UseVisualStyleBackColor = True
        '
        'chkX100clockShiftOn
        '
        chkX100clockShiftOn.AutoSize = True
        chkX100clockShiftOn.Enabled = False
        chkX100clockShiftOn.Location = New System.Drawing.Point(497, 479)
        chkX100clockShiftOn.Name = "chkX100clockShiftOn"
        chkX100clockShiftOn.Size = New System.Drawing.Size(117, 16)
        chkX100clockShiftOn.TabIndex = 538
        chkX100clockShiftOn.Text = "CLOCK SHIFT ON"
        chkX100clockShiftOn.UseVisualStyleBackColor = True
        '
        'chkX100attOn
        '
        chkX100attOn.AutoSize = True
        chkX100attOn.Enabled = False
        chkX100attOn.Location = New System.Drawing.Point(497, 407)
        chkX100attOn.Name = "chkX100attOn"
        chkX100attOn.Size = New System.Drawing.Size(66, 16)
        chkX100attOn.TabIndex = 537
        chkX100attOn.Text = "ATT ON"
        chkX100attOn.UseVisualStyleBackColor = True
        '
        'lblAutoSaveX100
        '
        lblAutoSaveX100.AutoSize = True
        lblAutoSaveX100.Location = New System.Drawing.Point(44, 21)
        lblAutoSaveX100.Name = "lblAutoSaveX100"
        lblAutoSaveX100.Size = New System.Drawing.Size(57, 12)
        lblAutoSaveX100.TabIndex = 362
        lblAutoSaveX100.Text = "Auto save"
        '
        'chkAutoSaveX100
        '
        chkAutoSaveX100.AutoSize = True
        chkAutoSaveX100.Checked = True
        chkAutoSaveX100.CheckState = CheckState.Checked
        chkAutoSaveX100.Enabled = False
        chkAutoSaveX100.Location = New System.Drawing.Point(23, 20)
        chkAutoSaveX100.Name = "chkAutoSaveX100"
        chkAutoSaveX100.Size = New System.Drawing.Size(15, 14)
        chkAutoSaveX100.TabIndex = 535
        chkAutoSaveX100.UseVisualStyleBackColor = True
        '
        'chkX100wfmSense
        '
        chkX100wfmSense.AutoSize = True
        chkX100wfmSense.Location = New System.Drawing.Point(21, 71)
        chkX100wfmSense.Name = "chkX100wfmSense"
        chkX100wfmSense.Size = New System.Drawing.Size(89, 16)
        chkX100wfmSense.TabIndex = 366
        chkX100wfmSense.Text = "WFM SENSE"
        chkX100wfmSense.UseVisualStyleBackColor = True
        '
        'chkX100wfmSmeter
        '
        chkX100wfmSmeter.AutoSize = True
        chkX100wfmSmeter.Location = New System.Drawing.Point(21, 93)
        chkX100wfmSmeter.Name = "chkX100wfmSmeter"
        chkX100wfmSmeter.Size = New System.Drawing.Size(98, 16)
        chkX100wfmSmeter.TabIndex = 367
        chkX100wfmSmeter.Text = "WFM SMETER"
        chkX100wfmSmeter.UseVisualStyleBackColor = True
        '
        'txtX100clockShiftOn
        '
        txtX100clockShiftOn.Location = New System.Drawing.Point(628, 478)
        txtX100clockShiftOn.Name = "txtX100clockShiftOn"
        txtX100clockShiftOn.Size = New System.Drawing.Size(68, 19)
        txtX100clockShiftOn.TabIndex = 534
        '
        'chkX100fmDist
        '
        chkX100fmDist.AutoSize = True
        chkX100fmDist.Location = New System.Drawing.Point(23, 343)
        chkX100fmDist.Name = "chkX100fmDist"
        chkX100fmDist.Size = New System.Drawing.Size(111, 16)
        chkX100fmDist.TabIndex = 372
        chkX100fmDist.Text = "FM DISTORTION"
        chkX100fmDist.UseVisualStyleBackColor = True
        '
        'chkX100fmSN
        '
        chkX100fmSN.AutoSize = True
        chkX100fmSN.Location = New System.Drawing.Point(23, 365)
        chkX100fmSN.Name = "chkX100fmSN"
        chkX100fmSN.Size = New System.Drawing.Size(65, 16)
        chkX100fmSN.TabIndex = 373
        chkX100fmSN.Text = "FM S/N"
        chkX100fmSN.UseVisualStyleBackColor = True
        '
        'txtX100attOn
        '
        txtX100attOn.Location = New System.Drawing.Point(628, 407)
        txtX100attOn.Name = "txtX100attOn"
        txtX100attOn.Size = New System.Drawing.Size(68, 19)
        txtX100attOn.TabIndex = 504
        '
        'chkX100extAF
        '
        chkX100extAF.AutoSize = True
        chkX100extAF.Location = New System.Drawing.Point(23, 387)
        chkX100extAF.Name = "chkX100extAF"
        chkX100extAF.Size = New System.Drawing.Size(64, 16)
        chkX100extAF.TabIndex = 374
        chkX100extAF.Text = "EXT AF"
        chkX100extAF.UseVisualStyleBackColor = True
        '
        'btnTestX100
        '
        btnTestX100.Location = New System.Drawing.Point(105, 12)
        btnTestX100.Name = "btnTestX100"
        btnTestX100.Size = New System.Drawing.Size(71, 28)
        btnTestX100.TabIndex = 483
        btnTestX100.Text = "Test start"
        btnTestX100.UseVisualStyleBackColor = True
        '
        'chkX100ctcss
        '
        chkX100ctcss.AutoSize = True
        chkX100ctcss.Location = New System.Drawing.Point(23, 409)
        chkX100ctcss.Name = "chkX100ctcss"
        chkX100ctcss.Size = New System.Drawing.Size(61, 16)
        chkX100ctcss.TabIndex = 375
        chkX100ctcss.Text = "CTCSS"
        chkX100ctcss.UseVisualStyleBackColor = True
        '
        'chkX100dcs
        '
        chkX100dcs.AutoSize = True
        chkX100dcs.Location = New System.Drawing.Point(23, 431)
        chkX100dcs.Name = "chkX100dcs"
        chkX100dcs.Size = New System.Drawing.Size(47, 16)
        chkX100dcs.TabIndex = 376
        chkX100dcs.Text = "DCS"
        chkX100dcs.UseVisualStyleBackColor = True
        '
        'btnCheckX100test
        '
        btnCheckX100test.Location = New System.Drawing.Point(23, 42)
        btnCheckX100test.Name = "btnCheckX100test"
        btnCheckX100test.Size = New System.Drawing.Size(63, 23)
        btnCheckX100test.TabIndex = 482
        btnCheckX100test.Text = "Check"
        btnCheckX100test.UseVisualStyleBackColor = True
        '
        'txtX100wfmSense
        '
        txtX100wfmSense.Location = New System.Drawing.Point(158, 69)
        txtX100wfmSense.Name = "txtX100wfmSense"
        txtX100wfmSense.Size = New System.Drawing.Size(68, 19)
        txtX100wfmSense.TabIndex = 424
        '
        'txtX100wfmSmeter
        '
        txtX100wfmSmeter.Location = New System.Drawing.Point(158, 91)
        txtX100wfmSmeter.Name = "txtX100wfmSmeter"
        txtX100wfmSmeter.Size = New System.Drawing.Size(68, 19)
        txtX100wfmSmeter.TabIndex = 425
        '
        'txtX100clockShift
        '
        txtX100clockShift.Location = New System.Drawing.Point(628, 453)
        txtX100clockShift.Name = "txtX100clockShift"
        txtX100clockShift.Size = New System.Drawing.Size(68, 19)
        txtX100clockShift.TabIndex = 479
        '
        'txtX100fcount
        '
        txtX100fcount.Location = New System.Drawing.Point(628, 430)
        txtX100fcount.Name = "txtX100fcount"
        txtX100fcount.Size = New System.Drawing.Size(68, 19)
        txtX100fcount.TabIndex = 478
        '
        'txtX100att
        '
        txtX100att.Location = New System.Drawing.Point(628, 382)
        txtX100att.Name = "txtX100att"
        txtX100att.Size = New System.Drawing.Size(68, 19)
        txtX100att.TabIndex = 477
        '
        'txtX100berQPSKfree
        '
        txtX100berQPSKfree.Location = New System.Drawing.Point(390, 265)
        txtX100berQPSKfree.Name = "txtX100berQPSKfree"
        txtX100berQPSKfree.Size = New System.Drawing.Size(68, 19)
        txtX100berQPSKfree.TabIndex = 476
        '
        'txtX100berQPSKband4
        '
        txtX100berQPSKband4.Location = New System.Drawing.Point(390, 243)
        txtX100berQPSKband4.Name = "txtX100berQPSKband4"
        txtX100berQPSKband4.Size = New System.Drawing.Size(68, 19)
        txtX100berQPSKband4.TabIndex = 475
        '
        'txtX100berQPSKband3
        '
        txtX100berQPSKband3.Location = New System.Drawing.Point(389, 219)
        txtX100berQPSKband3.Name = "txtX100berQPSKband3"
        txtX100berQPSKband3.Size = New System.Drawing.Size(68, 19)
        txtX100berQPSKband3.TabIndex = 474
        '
        'txtX100berQPSKband2
        '
        txtX100berQPSKband2.Location = New System.Drawing.Point(389, 197)
        txtX100berQPSKband2.Name = "txtX100berQPSKband2"
        txtX100berQPSKband2.Size = New System.Drawing.Size(68, 19)
        txtX100berQPSKband2.TabIndex = 473
        '
        'txtX100fmDist
        '
        txtX100fmDist.Location = New System.Drawing.Point(159, 340)
        txtX100fmDist.Name = "txtX100fmDist"
        txtX100fmDist.Size = New System.Drawing.Size(68, 19)
        txtX100fmDist.TabIndex = 430
        '
        'txtX100berQPSKband1
        '
        txtX100berQPSKband1.Location = New System.Drawing.Point(389, 174)
        txtX100berQPSKband1.Name = "txtX100berQPSKband1"
        txtX100berQPSKband1.Size = New System.Drawing.Size(68, 19)
        txtX100berQPSKband1.TabIndex = 472
        '
        'txtX100berT98free
        '
        txtX100berT98free.Location = New System.Drawing.Point(389, 151)
        txtX100berT98free.Name = "txtX100berT98free"
        txtX100berT98free.Size = New System.Drawing.Size(68, 19)
        txtX100berT98free.TabIndex = 471
        '
        'txtX100fmSN
        '
        txtX100fmSN.Location = New System.Drawing.Point(159, 362)
        txtX100fmSN.Name = "txtX100fmSN"
        txtX100fmSN.Size = New System.Drawing.Size(68, 19)
        txtX100fmSN.TabIndex = 431
        '
        'txtX100berT98band4
        '
        txtX100berT98band4.Location = New System.Drawing.Point(389, 129)
        txtX100berT98band4.Name = "txtX100berT98band4"
        txtX100berT98band4.Size = New System.Drawing.Size(68, 19)
        txtX100berT98band4.TabIndex = 470
        '
        'txtX100berT98band3
        '
        txtX100berT98band3.Location = New System.Drawing.Point(389, 108)
        txtX100berT98band3.Name = "txtX100berT98band3"
        txtX100berT98band3.Size = New System.Drawing.Size(68, 19)
        txtX100berT98band3.TabIndex = 469
        '
        'txtX100extAF
        '
        txtX100extAF.Location = New System.Drawing.Point(159, 385)
        txtX100extAF.Name = "txtX100extAF"
        txtX100extAF.Size = New System.Drawing.Size(68, 19)
        txtX100extAF.TabIndex = 432
        '
        'txtX100berT98band2
        '
        txtX100berT98band2.Location = New System.Drawing.Point(389, 86)
        txtX100berT98band2.Name = "txtX100berT98band2"
        txtX100berT98band2.Size = New System.Drawing.Size(68, 19)
        txtX100berT98band2.TabIndex = 468
        '
        'txtX100berT98band1
        '
        txtX100berT98band1.Location = New System.Drawing.Point(390, 65)
        txtX100berT98band1.Name = "txtX100berT98band1"
        txtX100berT98band1.Size = New System.Drawing.Size(68, 19)
        txtX100berT98band1.TabIndex = 467
        '
        'txtX100ctcss
        '
        txtX100ctcss.Location = New System.Drawing.Point(159, 408)
        txtX100ctcss.Name = "txtX100ctcss"
        txtX100ctcss.Size = New System.Drawing.Size(68, 19)
        txtX100ctcss.TabIndex = 433
        '
        'txtX100dcs
        '
        txtX100dcs.Location = New System.Drawing.Point(159, 430)
        txtX100dcs.Name = "txtX100dcs"
        txtX100dcs.Size = New System.Drawing.Size(68, 19)
        txtX100dcs.TabIndex = 434
        '
        'chkX100berQPSKfree
        '
        chkX100berQPSKfree.AutoSize = True
        chkX100berQPSKfree.Location = New System.Drawing.Point(262, 267)
        chkX100berQPSKfree.Name = "chkX100berQPSKfree"
        chkX100berQPSKfree.Size = New System.Drawing.Size(113, 16)
        chkX100berQPSKfree.TabIndex = 423
        chkX100berQPSKfree.Text = "BER QPSK FREE"
        chkX100berQPSKfree.UseVisualStyleBackColor = True
        '
        'chkX100berQPSKband4
        '
        chkX100berQPSKband4.AutoSize = True
        chkX100berQPSKband4.Location = New System.Drawing.Point(262, 245)
        chkX100berQPSKband4.Name = "chkX100berQPSKband4"
        chkX100berQPSKband4.Size = New System.Drawing.Size(122, 16)
        chkX100berQPSKband4.TabIndex = 422
        chkX100berQPSKband4.Text = "BER QPSK BAND4"
        chkX100berQPSKband4.UseVisualStyleBackColor = True
        '
        'chkX100berQPSKband3
        '
        chkX100berQPSKband3.AutoSize = True
        chkX100berQPSKband3.Location = New System.Drawing.Point(262, 223)
        chkX100berQPSKband3.Name = "chkX100berQPSKband3"
        chkX100berQPSKband3.Size = New System.Drawing.Size(122, 16)
        chkX100berQPSKband3.TabIndex = 421
        chkX100berQPSKband3.Text = "BER QPSK BAND3"
        chkX100berQPSKband3.UseVisualStyleBackColor = True
        '
        'chkX100berQPSKband2
        '
        chkX100berQPSKband2.AutoSize = True
        chkX100berQPSKband2.Location = New System.Drawing.Point(262, 201)
        chkX100berQPSKband2.Name = "chkX100berQPSKband2"
        chkX100berQPSKband2.Size = New System.Drawing.Size(122, 16)
        chkX100berQPSKband2.TabIndex = 420
        chkX100berQPSKband2.Text = "BER QPSK BAND2"
        chkX100berQPSKband2.UseVisualStyleBackColor = True
        '
        'chkX100berQPSKband1
        '
        chkX100berQPSKband1.AutoSize = True
        chkX100berQPSKband1.Location = New System.Drawing.Point(262, 179)
        chkX100berQPSKband1.Name = "chkX100berQPSKband1"
        chkX100berQPSKband1.Size = New System.Drawing.Size(122, 16)
        chkX100berQPSKband1.TabIndex = 419
        chkX100berQPSKband1.Text = "BER QPSK BAND1"
        chkX100berQPSKband1.UseVisualStyleBackColor = True
        '
        'chkX100berT98free
        '
        chkX100berT98free.AutoSize = True
        chkX100berT98free.Location = New System.Drawing.Point(262, 157)
        chkX100berT98free.Name = "chkX100berT98free"
        chkX100berT98free.Size = New System.Drawing.Size(103, 16)
        chkX100berT98free.TabIndex = 418
        chkX100berT98free.Text = "BER T98 FREE"
        chkX100berT98free.UseVisualStyleBackColor = True
        '
        'chkX100berT98band4
        '
        chkX100berT98band4.AutoSize = True
        chkX100berT98band4.Location = New System.Drawing.Point(262, 135)
        chkX100berT98band4.Name = "chkX100berT98band4"
        chkX100berT98band4.Size = New System.Drawing.Size(112, 16)
        chkX100berT98band4.TabIndex = 417
        chkX100berT98band4.Text = "BER T98 BAND4"
        chkX100berT98band4.UseVisualStyleBackColor = True
        '
        'chkX100berT98band3
        '
        chkX100berT98band3.AutoSize = True
        chkX100berT98band3.Location = New System.Drawing.Point(262, 113)
        chkX100berT98band3.Name = "chkX100berT98band3"
        chkX100berT98band3.Size = New System.Drawing.Size(112, 16)
        chkX100berT98band3.TabIndex = 416
        chkX100berT98band3.Text = "BER T98 BAND3"
        chkX100berT98band3.UseVisualStyleBackColor = True
        '
        'chkX100berT98band2
        '
        chkX100berT98band2.AutoSize = True
        chkX100berT98band2.Location = New System.Drawing.Point(262, 91)
        chkX100berT98band2.Name = "chkX100berT98band2"
        chkX100berT98band2.Size = New System.Drawing.Size(112, 16)
        chkX100berT98band2.TabIndex = 415
        chkX100berT98band2.Text = "BER T98 BAND2"
        chkX100berT98band2.UseVisualStyleBackColor = True
        '
        'chkX100berT98band1
        '
        chkX100berT98band1.AutoSize = True
        chkX100berT98band1.Location = New System.Drawing.Point(262, 69)
        chkX100berT98band1.Name = "chkX100berT98band1"
        chkX100berT98band1.Size = New System.Drawing.Size(112, 16)
        chkX100berT98band1.TabIndex = 414
        chkX100berT98band1.Text = "BER T98 BAND1"
        chkX100berT98band1.UseVisualStyleBackColor = True
        '
        'chkX100clockShift
        '
        chkX100clockShift.AutoSize = True
        chkX100clockShift.Location = New System.Drawing.Point(497, 455)
        chkX100clockShift.Name = "chkX100clockShift"
        chkX100clockShift.Size = New System.Drawing.Size(97, 16)
        chkX100clockShift.TabIndex = 411
        chkX100clockShift.Text = "CLOCK SHIFT"
        chkX100clockShift.UseVisualStyleBackColor = True
        '
        'chkX100fcount
        '
        chkX100fcount.AutoSize = True
        chkX100fcount.Location = New System.Drawing.Point(497, 433)
        chkX100fcount.Name = "chkX100fcount"
        chkX100fcount.Size = New System.Drawing.Size(70, 16)
        chkX100fcount.TabIndex = 410
        chkX100fcount.Text = "FCOUNT"
        chkX100fcount.UseVisualStyleBackColor = True
        '
        'chkX100att
        '
        chkX100att.AutoSize = True
        chkX100att.Location = New System.Drawing.Point(497, 385)
        chkX100att.Name = "chkX100att"
        chkX100att.Size = New System.Drawing.Size(46, 16)
        chkX100att.TabIndex = 409
        chkX100att.Text = "ATT"
        chkX100att.UseVisualStyleBackColor = True
        '
        'btnAllBlack2
        '
        btnAllBlack2.Location = New System.Drawing.Point(909, 14)
        btnAllBlack2.Name = "btnAllBlack2"
        btnAllBlack2.Size = New System.Drawing.Size(98, 23)
        btnAllBlack2.TabIndex = 503
        btnAllBlack2.Text = "ALL Black"
        btnAllBlack2.UseVisualStyleBackColor = True
        '
        'chkX100adjAndTest
        '
        chkX100adjAndTest.AutoSize = True
        chkX100adjAndTest.Location = New System.Drawing.Point(338, 46)
        chkX100adjAndTest.Name = "chkX100adjAndTest"
        chkX100adjAndTest.Size = New System.Drawing.Size(120, 16)
        chkX100adjAndTest.TabIndex = 502
        chkX100adjAndTest.Text = "続(Adjust → Test)"
        chkX100adjAndTest.UseVisualStyleBackColor = True
        '
        'btnClearX100test
        '
        btnClearX100test.Location = New System.Drawing.Point(728, 14)
        btnClearX100test.Name = "btnClearX100test"
        btnClearX100test.Size = New System.Drawing.Size(71, 23)
        btnClearX100test.TabIndex = 484
        btnClearX100test.Text = "CLEAR"
        btnClearX100test.UseVisualStyleBackColor = True
        '
        'btnExitFact2
        '
        btnExitFact2.Location = New System.Drawing.Point(805, 14)
        btnExitFact2.Name = "btnExitFact2"
        btnExitFact2.Size = New System.Drawing.Size(98, 23)
        btnExitFact2.TabIndex = 292
        btnExitFact2.Text = "Exit Factory"
        btnExitFact2.UseVisualStyleBackColor = True
        '
        'TabPageBluetooth2
        '
        TabPageBluetooth2.Location = New System.Drawing.Point(4, 22)
        TabPageBluetooth2.Name = "TabPageBluetooth2"
        TabPageBluetooth2.Padding = New System.Windows.Forms.Padding(3)
        TabPageBluetooth2.Size = New System.Drawing.Size(1232, 664)
        TabPageBluetooth2.TabIndex = 12
        TabPageBluetooth2.Text = "Bluetooth2"
        TabPageBluetooth2.UseVisualStyleBackColor = True
        '
        'TabPageBeken
        '
        TabPageBeken.Controls.Add(btnBK1tabClear)
        TabPageBeken.Controls.Add(btnBK1tabCopy)
        TabPageBeken.Controls.Add(chkBK1tabBinary)
        TabPageBeken.Controls.Add(btnBK1tabWrite)
        TabPageBeken.Controls.Add(btnBK1tabRead)
        TabPageBeken.Location = New System.Drawing.Point(4, 22)
        TabPageBeken.Name = "TabPageBeken"
        TabPageBeken.Padding = New System.Windows.Forms.Padding(3)
        TabPageBeken.Size = New System.Drawing.Size(1232, 664)
        TabPageBeken.TabIndex = 13
        TabPageBeken.Text = "beken"
        TabPageBeken.UseVisualStyleBackColor = True
        '
        'btnBK1tabClear
        '
        btnBK1tabClear.Location = New System.Drawing.Point(1086, 186)
        btnBK1tabClear.Name = "btnBK1tabClear"
        btnBK1tabClear.Size = New System.Drawing.Size(83, 23)
        btnBK1tabClear.TabIndex = 191
        btnBK1tabClear.Text = "CLEAR"
        btnBK1tabClear.UseVisualStyleBackColor = True
        '
        'btnBK1tabCopy
        '
        btnBK1tabCopy.Location = New System.Drawing.Point(1086, 157)
        btnBK1tabCopy.Name = "btnBK1tabCopy"
        btnBK1tabCopy.Size = New System.Drawing.Size(83, 23)
        btnBK1tabCopy.TabIndex = 190
        btnBK1tabCopy.Text = "Copy"
        btnBK1tabCopy.UseVisualStyleBackColor = True
        '
        'chkBK1tabBinary
        '
        chkBK1tabBinary.AutoSize = True
        chkBK1tabBinary.Location = New System.Drawing.Point(1086, 101)
        chkBK1tabBinary.Name = "chkBK1tabBinary"
        chkBK1tabBinary.Size = New System.Drawing.Size(54, 16)
        chkBK1tabBinary.TabIndex = 189
        chkBK1tabBinary.Text = "2進数"
        chkBK1tabBinary.UseVisualStyleBackColor = True
        '
        'btnBK1tabWrite
        '
        btnBK1tabWrite.Location = New System.Drawing.Point(1086, 63)
        btnBK1tabWrite.Name = "btnBK1tabWrite"
        btnBK1tabWrite.Size = New System.Drawing.Size(83, 23)
        btnBK1tabWrite.TabIndex = 128
        btnBK1tabWrite.Text = "ALL write"
        btnBK1tabWrite.UseVisualStyleBackColor = True
        '
        'btnBK1tabRead
        '
        btnBK1tabRead.Location = New System.Drawing.Point(1086, 34)
        btnBK1tabRead.Name = "btnBK1tabRead"
        btnBK1tabRead.Size = New System.Drawing.Size(83, 23)
        btnBK1tabRead.TabIndex = 127
        btnBK1tabRead.Text = "ALL read"
        btnBK1tabRead.UseVisualStyleBackColor = True
        '
        'TabPageBeken2
        '
        TabPageBeken2.Controls.Add(btnBK2tabClear)
        TabPageBeken2.Controls.Add(btnBK2checkOff)
        TabPageBeken2.Controls.Add(btnBK2checkOn)
        TabPageBeken2.Controls.Add(btnBK2tabCopy)
        TabPageBeken2.Controls.Add(chkBK2tabBinary)
        TabPageBeken2.Controls.Add(btnBK2tabWrite)
        TabPageBeken2.Controls.Add(btnBK2tabRead)
        TabPageBeken2.Location = New System.Drawing.Point(4, 22)
        TabPageBeken2.Name = "TabPageBeken2"
        TabPageBeken2.Padding = New System.Windows.Forms.Padding(3)
        TabPageBeken2.Size = New System.Drawing.Size(1232, 664)
        TabPageBeken2.TabIndex = 14
        TabPageBeken2.Text = "beken2"
        TabPageBeken2.UseVisualStyleBackColor = True
        '
        'btnBK2tabClear
        '
        btnBK2tabClear.Location = New System.Drawing.Point(1086, 186)
        btnBK2tabClear.Name = "btnBK2tabClear"
        btnBK2tabClear.Size = New System.Drawing.Size(83, 23)
        btnBK2tabClear.TabIndex = 197
        btnBK2tabClear.Text = "CLEAR"
        btnBK2tabClear.UseVisualStyleBackColor = True
        '
        'btnBK2checkOff
        '
        btnBK2checkOff.Location = New System.Drawing.Point(1086, 271)
        btnBK2checkOff.Name = "btnBK2checkOff"
        btnBK2checkOff.Size = New System.Drawing.Size(83, 23)
        btnBK2checkOff.TabIndex = 196
        btnBK2checkOff.Text = "ALL off"
        btnBK2checkOff.UseVisualStyleBackColor = True
        '
        'btnBK2checkOn
        '
        btnBK2checkOn.Location = New System.Drawing.Point(1086, 242)
        btnBK2checkOn.Name = "btnBK2checkOn"
        btnBK2checkOn.Size = New System.Drawing.Size(83, 23)
        btnBK2checkOn.TabIndex = 195
        btnBK2checkOn.Text = "ALL on"
        btnBK2checkOn.UseVisualStyleBackColor = True
        '
        'btnBK2tabCopy
        '
        btnBK2tabCopy.Location = New System.Drawing.Point(1086, 157)
        btnBK2tabCopy.Name = "btnBK2tabCopy"
        btnBK2tabCopy.Size = New System.Drawing.Size(83, 23)
        btnBK2tabCopy.TabIndex = 194
        btnBK2tabCopy.Text = "Copy"
        btnBK2tabCopy.UseVisualStyleBackColor = True
        '
        'chkBK2tabBinary
        '
        chkBK2tabBinary.AutoSize = True
        chkBK2tabBinary.Location = New System.Drawing.Point(1086, 119)
        chkBK2tabBinary.Name = "chkBK2tabBinary"
        chkBK2tabBinary.Size = New System.Drawing.Size(54, 16)
        chkBK2tabBinary.TabIndex = 193
        chkBK2tabBinary.Text = "2進数"
        chkBK2tabBinary.UseVisualStyleBackColor = True
        '
        'btnBK2tabWrite
        '
        btnBK2tabWrite.Location = New System.Drawing.Point(1086, 63)
        btnBK2tabWrite.Name = "btnBK2tabWrite"
        btnBK2tabWrite.Size = New System.Drawing.Size(83, 45)
        btnBK2tabWrite.TabIndex = 192
        btnBK2tabWrite.Text = "chkありのレジのみ書込"
        btnBK2tabWrite.UseVisualStyleBackColor = True
        '
        'btnBK2tabRead
        '
        btnBK2tabRead.Location = New System.Drawing.Point(1086, 34)
        btnBK2tabRead.Name = "btnBK2tabRead"
        btnBK2tabRead.Size = New System.Drawing.Size(83, 23)
        btnBK2tabRead.TabIndex = 191
        btnBK2tabRead.Text = "ALL read"
        btnBK2tabRead.UseVisualStyleBackColor = True
        '
        'TabPageForOre
        '
        TabPageForOre.Controls.Add(txtRegExReplace)
        TabPageForOre.Controls.Add(btnRegExJudgeAndRemove)
        TabPageForOre.Controls.Add(Label117)
        TabPageForOre.Controls.Add(Label116)
        TabPageForOre.Controls.Add(btnRegExJudgeAndExtract)
        TabPageForOre.Controls.Add(txtRegExResult)
        TabPageForOre.Controls.Add(txtRegExPattern)
        TabPageForOre.Controls.Add(txtRegExPlain)
        TabPageForOre.Controls.Add(chkOTP2v3)
        TabPageForOre.Controls.Add(chkOTP2v2)
        TabPageForOre.Controls.Add(btnDmy2)
        TabPageForOre.Controls.Add(btnDmy1)
        TabPageForOre.Controls.Add(btnDebug035AM)
        TabPageForOre.Controls.Add(chkOSinOre)
        TabPageForOre.Controls.Add(btnDebugAutoSave)
        TabPageForOre.Controls.Add(btnDebug035FM)
        TabPageForOre.Controls.Add(Button1)
        TabPageForOre.Controls.Add(TextBox2)
        TabPageForOre.Controls.Add(txtRenesasOffset)
        TabPageForOre.Controls.Add(btnGetCharInfo)
        TabPageForOre.Controls.Add(txtCharCode)
        TabPageForOre.Controls.Add(txtCharacter)
        TabPageForOre.Controls.Add(Label3)
        TabPageForOre.Controls.Add(txtFontConvert)
        TabPageForOre.Controls.Add(txtPsKeyNewCmdTest)
        TabPageForOre.Controls.Add(btnPsKeyNewCmdTest)
        TabPageForOre.Controls.Add(btnShutdown)
        TabPageForOre.Controls.Add(Label41)
        TabPageForOre.Controls.Add(txtByte)
        TabPageForOre.Controls.Add(btnCon)
        TabPageForOre.Controls.Add(btnCopyOreOutput)
        TabPageForOre.Controls.Add(btnCopyOreInput)
        TabPageForOre.Controls.Add(btnClearOreInput)
        TabPageForOre.Controls.Add(Label40)
        TabPageForOre.Controls.Add(txtCRC)
        TabPageForOre.Controls.Add(btnWhitening)
        TabPageForOre.Controls.Add(Label39)
        TabPageForOre.Controls.Add(txtCQohm)
        TabPageForOre.Controls.Add(txtManualCmd)
        TabPageForOre.Controls.Add(txtManualRes)
        TabPageForOre.Controls.Add(txtFile2)
        TabPageForOre.Controls.Add(txtFile1)
        TabPageForOre.Controls.Add(btnHex2Bin)
        TabPageForOre.Controls.Add(btnExpandSMS)
        TabPageForOre.Controls.Add(btnMakeSMS)
        TabPageForOre.Controls.Add(txtSMS)
        TabPageForOre.Controls.Add(btnFC2)
        TabPageForOre.Controls.Add(txtFC)
        TabPageForOre.Controls.Add(btnFC3)
        TabPageForOre.Location = New System.Drawing.Point(4, 22)
        TabPageForOre.Name = "TabPageForOre"
        TabPageForOre.Padding = New System.Windows.Forms.Padding(3)
        TabPageForOre.Size = New System.Drawing.Size(1232, 664)
        TabPageForOre.TabIndex = 3
        TabPageForOre.Text = "for ore"
        TabPageForOre.UseVisualStyleBackColor = True
        '
        'txtRegExReplace
        '
        txtRegExReplace.Location = New System.Drawing.Point(947, 635)
        txtRegExReplace.Name = "txtRegExReplace"
        txtRegExReplace.Size = New System.Drawing.Size(130, 19)
        txtRegExReplace.TabIndex = 523
        '
        'btnRegExJudgeAndRemove
        '
        btnRegExJudgeAndRemove.Location = New System.Drawing.Point(799, 633)
        btnRegExJudgeAndRemove.Name = "btnRegExJudgeAndRemove"
        btnRegExJudgeAndRemove.Size = New System.Drawing.Size(130, 23)
        btnRegExJudgeAndRemove.TabIndex = 522
        btnRegExJudgeAndRemove.Text = "judge && replace"
        btnRegExJudgeAndRemove.UseVisualStyleBackColor = True
        '
        'Label117
        '
        Label117.AutoSize = True
        Label117.Location = New System.Drawing.Point(945, 564)
        Label117.Name = "Label117"
        Label117.Size = New System.Drawing.Size(79, 12)
        Label117.TabIndex = 521
        Label117.Text = "RegEx Pattern"
        '
        'Label116
        '
        Label116.AutoSize = True
        Label116.Location = New System.Drawing.Point(797, 564)
        Label116.Name = "Label116"
        Label116.Size = New System.Drawing.Size(30, 12)
        Label116.TabIndex = 520
        Label116.Text = "Plain"
        '
        'btnRegExJudgeAndExtract
        '
        btnRegExJudgeAndExtract.Location = New System.Drawing.Point(799, 604)
        btnRegExJudgeAndExtract.Name = "btnRegExJudgeAndExtract"
        btnRegExJudgeAndExtract.Size = New System.Drawing.Size(130, 23)
        btnRegExJudgeAndExtract.TabIndex = 519
        btnRegExJudgeAndExtract.Text = "judge && extract"
        btnRegExJudgeAndExtract.UseVisualStyleBackColor = True
        '
        'txtRegExResult
        '
        txtRegExResult.Location = New System.Drawing.Point(947, 604)
        txtRegExResult.Name = "txtRegExResult"
        txtRegExResult.Size = New System.Drawing.Size(130, 19)
        txtRegExResult.TabIndex = 518
        '
        'txtRegExPattern
        '
        txtRegExPattern.Location = New System.Drawing.Point(947, 579)
        txtRegExPattern.Name = "txtRegExPattern"
        txtRegExPattern.Size = New System.Drawing.Size(130, 19)
        txtRegExPattern.TabIndex = 517
        txtRegExPattern.Text = "^Test$"
        '
        'txtRegExPlain
        '
        txtRegExPlain.Location = New System.Drawing.Point(799, 579)
        txtRegExPlain.Name = "txtRegExPlain"
        txtRegExPlain.Size = New System.Drawing.Size(130, 19)
        txtRegExPlain.TabIndex = 516
        txtRegExPlain.Text = "Test"
        '
        'chkOTP2v3
        '
        chkOTP2v3.AutoSize = True
        chkOTP2v3.Location = New System.Drawing.Point(1014, 170)
        chkOTP2v3.Name = "chkOTP2v3"
        chkOTP2v3.Size = New System.Drawing.Size(68, 16)
        chkOTP2v3.TabIndex = 515
        chkOTP2v3.Text = "OTP2 v3"
        chkOTP2v3.UseVisualStyleBackColor = True
        '
        'chkOTP2v2
        '
        chkOTP2v2.AutoSize = True
        chkOTP2v2.Location = New System.Drawing.Point(1014, 148)
        chkOTP2v2.Name = "chkOTP2v2"
        chkOTP2v2.Size = New System.Drawing.Size(68, 16)
        chkOTP2v2.TabIndex = 514
        chkOTP2v2.Text = "OTP2 v2"
        chkOTP2v2.UseVisualStyleBackColor = True
        '
        'btnDmy2
        '
        btnDmy2.Location = New System.Drawing.Point(1003, 115)
        btnDmy2.Name = "btnDmy2"
        btnDmy2.Size = New System.Drawing.Size(89, 23)
        btnDmy2.TabIndex = 513
        btnDmy2.Text = "AL~DJX100+"
        btnDmy2.UseVisualStyleBackColor = True
        '
        'btnDmy1
        '
        btnDmy1.Location = New System.Drawing.Point(1003, 86)
        btnDmy1.Name = "btnDmy1"
        btnDmy1.Size = New System.Drawing.Size(89, 23)
        btnDmy1.TabIndex = 511
    End Sub

End Class
