Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        '
        'TabPageSense
        '
        Me.TabPageSense.Controls.Add(Me.GroupBox14)
        Me.TabPageSense.Controls.Add(Me.GroupBox13)
        Me.TabPageSense.Controls.Add(Me.GroupBox12)
        Me.TabPageSense.Controls.Add(Me.btnSenseStart)
        Me.TabPageSense.Controls.Add(Me.txtRF014arib)
        Me.TabPageSense.Controls.Add(Me.chkX100berQPSK)
        Me.TabPageSense.Controls.Add(Me.txtX100ber)
        Me.TabPageSense.Controls.Add(Me.btnX100ber)
        Me.TabPageSense.Controls.Add(Me.Label798)
        Me.TabPageSense.Controls.Add(Me.txtSGlvQPSK)
        Me.TabPageSense.Controls.Add(Me.txtSenseNowFreq)
        Me.TabPageSense.Controls.Add(Me.btnlSaveFileSelect)
        Me.TabPageSense.Controls.Add(Me.txtSaveFileName)
        Me.TabPageSense.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSense.Name = "TabPageSense"
        Me.TabPageSense.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSense.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageSense.TabIndex = 10
        Me.TabPageSense.Text = "Sense"
        Me.TabPageSense.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.btn260file)
        Me.GroupBox22.Controls.Add(Me.GroupBox23)
        Me.GroupBox22.Controls.Add(Me.txt260file)
        Me.GroupBox22.Controls.Add(Me.Label127)
        Me.GroupBox22.Controls.Add(Me.txt260SG)
        Me.GroupBox22.Controls.Add(Me.Label126)
        Me.GroupBox22.Controls.Add(Me.btn260tkStart)
        Me.GroupBox22.Controls.Add(Me.txt260startFreq)
        Me.GroupBox22.Controls.Add(Me.txt260endFreq)
        Me.GroupBox22.Controls.Add(Me.txt260nowFreq)
        Me.GroupBox22.Controls.Add(Me.txt260result)
        Me.GroupBox22.Controls.Add(Me.Label123)
        Me.GroupBox22.Controls.Add(Me.Label124)
        Me.GroupBox22.Controls.Add(Me.txt260step)
        Me.GroupBox22.Controls.Add(Me.Label125)
        Me.GroupBox22.Location = New System.Drawing.Point(991, 360)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(232, 275)
        Me.GroupBox22.TabIndex = 652
        Me.GroupBox22.TabStop = False
        '
        'btn260file
        '
        Me.btn260file.Location = New System.Drawing.Point(18, 148)
        Me.btn260file.Name = "btn260file"
        Me.btn260file.Size = New System.Drawing.Size(75, 23)
        Me.btn260file.TabIndex = 654
        Me.btn260file.Text = "File"
        Me.btn260file.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.rdoTCXO1926_26)
        Me.GroupBox23.Controls.Add(Me.rdoTCXO1926_19)
        Me.GroupBox23.Controls.Add(Me.rdoTCXO26)
        Me.GroupBox23.Controls.Add(Me.rdoTCXO19)
        Me.GroupBox23.Location = New System.Drawing.Point(20, 212)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(195, 44)
        Me.GroupBox23.TabIndex = 655
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "TCXO"
        '
        'rdoTCXO1926_26
        '
        Me.rdoTCXO1926_26.AutoSize = True
        Me.rdoTCXO1926_26.Enabled = False
        Me.rdoTCXO1926_26.Location = New System.Drawing.Point(137, 14)
        Me.rdoTCXO1926_26.Name = "rdoTCXO1926_26"
        Me.rdoTCXO1926_26.Size = New System.Drawing.Size(47, 16)
        Me.rdoTCXO1926_26.TabIndex = 12
        Me.rdoTCXO1926_26.Text = "両26"
        Me.rdoTCXO1926_26.UseVisualStyleBackColor = True
        '
        'rdoTCXO1926_19
        '
        Me.rdoTCXO1926_19.AutoSize = True
        Me.rdoTCXO1926_19.Location = New System.Drawing.Point(96, 14)
        Me.rdoTCXO1926_19.Name = "rdoTCXO1926_19"
        Me.rdoTCXO1926_19.Size = New System.Drawing.Size(35, 16)
        Me.rdoTCXO1926_19.TabIndex = 11
        Me.rdoTCXO1926_19.Text = "両"
        Me.rdoTCXO1926_19.UseVisualStyleBackColor = True
        '
        'rdoTCXO26
        '
        Me.rdoTCXO26.AutoSize = True
        Me.rdoTCXO26.Location = New System.Drawing.Point(53, 14)
        Me.rdoTCXO26.Name = "rdoTCXO26"
        Me.rdoTCXO26.Size = New System.Drawing.Size(35, 16)
        Me.rdoTCXO26.TabIndex = 10
        Me.rdoTCXO26.Text = "26"
        Me.rdoTCXO26.UseVisualStyleBackColor = True
        '
        'rdoTCXO19
        '
        Me.rdoTCXO19.AutoSize = True
        Me.rdoTCXO19.Checked = True
        Me.rdoTCXO19.Location = New System.Drawing.Point(12, 14)
        Me.rdoTCXO19.Name = "rdoTCXO19"
        Me.rdoTCXO19.Size = New System.Drawing.Size(35, 16)
        Me.rdoTCXO19.TabIndex = 0
        Me.rdoTCXO19.TabStop = True
        Me.rdoTCXO19.Text = "19"
        Me.rdoTCXO19.UseVisualStyleBackColor = True
        '
        'txt260file
        '
        Me.txt260file.AllowDrop = True
        Me.txt260file.Location = New System.Drawing.Point(18, 177)
        Me.txt260file.Name = "txt260file"
        Me.txt260file.ReadOnly = True
        Me.txt260file.Size = New System.Drawing.Size(197, 19)
        Me.txt260file.TabIndex = 653
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(169, 23)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(25, 12)
        Me.Label127.TabIndex = 608
        Me.Label127.Text = "dBu"
        '
        'txt260SG
        '
        Me.txt260SG.Location = New System.Drawing.Point(126, 20)
        Me.txt260SG.Name = "txt260SG"
        Me.txt260SG.Size = New System.Drawing.Size(37, 19)
        Me.txt260SG.TabIndex = 607
        Me.txt260SG.Text = "-3"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(12, 100)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(25, 12)
        Me.Label126.TabIndex = 606
        Me.Label126.Text = "今、"
        '
        'btn260tkStart
        '
        Me.btn260tkStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn260tkStart.Location = New System.Drawing.Point(14, 18)
        Me.btn260tkStart.Name = "btn260tkStart"
        Me.btn260tkStart.Size = New System.Drawing.Size(94, 23)
        Me.btn260tkStart.TabIndex = 596
        Me.btn260tkStart.Text = "Start"
        Me.btn260tkStart.UseVisualStyleBackColor = True
        '
        'txt260startFreq
        '
        Me.txt260startFreq.Location = New System.Drawing.Point(13, 47)
        Me.txt260startFreq.Name = "txt260startFreq"
        Me.txt260startFreq.Size = New System.Drawing.Size(37, 19)
        Me.txt260startFreq.TabIndex = 592
        Me.txt260startFreq.Text = "255"
        '
        'txt260endFreq
        '
        Me.txt260endFreq.Location = New System.Drawing.Point(126, 47)
        Me.txt260endFreq.Name = "txt260endFreq"
        Me.txt260endFreq.Size = New System.Drawing.Size(37, 19)
        Me.txt260endFreq.TabIndex = 593
        Me.txt260endFreq.Text = "275"
        '
        'txt260nowFreq
        '
        Me.txt260nowFreq.Location = New System.Drawing.Point(43, 97)
        Me.txt260nowFreq.Name = "txt260nowFreq"
        Me.txt260nowFreq.Size = New System.Drawing.Size(95, 19)
        Me.txt260nowFreq.TabIndex = 594
        '
        'txt260result
        '
        Me.txt260result.Location = New System.Drawing.Point(13, 122)
        Me.txt260result.Name = "txt260result"
        Me.txt260result.Size = New System.Drawing.Size(202, 19)
        Me.txt260result.TabIndex = 597
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(56, 50)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(45, 12)
        Me.Label123.TabIndex = 602
        Me.Label123.Text = "MHzから"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(169, 50)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(46, 12)
        Me.Label124.TabIndex = 603
        Me.Label124.Text = "MHzまで"
        '
        'txt260step
        '
        Me.txt260step.Location = New System.Drawing.Point(14, 72)
        Me.txt260step.Name = "txt260step"
        Me.txt260step.Size = New System.Drawing.Size(37, 19)
        Me.txt260step.TabIndex = 604
        Me.txt260step.Text = "6.25"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(57, 75)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(77, 12)
        Me.Label125.TabIndex = 605
        Me.Label125.Text = "kHz間隔でやる"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label108.Location = New System.Drawing.Point(1019, 82)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(54, 12)
        Me.Label108.TabIndex = 551
        Me.Label108.Text = "SG C4FM"
        '
        'txtSGlvC4FM
        '
        Me.txtSGlvC4FM.Location = New System.Drawing.Point(1077, 77)
        Me.txtSGlvC4FM.Name = "txtSGlvC4FM"
        Me.txtSGlvC4FM.Size = New System.Drawing.Size(64, 19)
        Me.txtSGlvC4FM.TabIndex = 550
        Me.txtSGlvC4FM.Text = "-7"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label106.Location = New System.Drawing.Point(1026, 30)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(49, 12)
        Me.Label106.TabIndex = 549
        Me.Label106.Text = "SG DMR"
        '
        'txtSGlvDMR
        '
        Me.txtSGlvDMR.Location = New System.Drawing.Point(1077, 27)
        Me.txtSGlvDMR.Name = "txtSGlvDMR"
        Me.txtSGlvDMR.Size = New System.Drawing.Size(64, 19)
        Me.txtSGlvDMR.TabIndex = 548
        Me.txtSGlvDMR.Text = "-7"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label107.Location = New System.Drawing.Point(1012, 57)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(62, 12)
        Me.Label107.TabIndex = 547
        Me.Label107.Text = "SG DSTAR"
        '
        'txtSGlvDSTAR
        '
        Me.txtSGlvDSTAR.Location = New System.Drawing.Point(1077, 52)
        Me.txtSGlvDSTAR.Name = "txtSGlvDSTAR"
        Me.txtSGlvDSTAR.Size = New System.Drawing.Size(64, 19)
        Me.txtSGlvDSTAR.TabIndex = 546
        Me.txtSGlvDSTAR.Text = "-7"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label88.Location = New System.Drawing.Point(867, 348)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(85, 12)
        Me.Label88.TabIndex = 545
        Me.Label88.Text = "035 freq offfset"
        '
        'txt035freqOffset
        '
        Me.txt035freqOffset.Location = New System.Drawing.Point(869, 360)
        Me.txt035freqOffset.Name = "txt035freqOffset"
        Me.txt035freqOffset.Size = New System.Drawing.Size(39, 19)
        Me.txt035freqOffset.TabIndex = 544
        Me.txt035freqOffset.Text = "20"
        '
        'btnLeaveComeBackTest
        '
        Me.btnLeaveComeBackTest.Location = New System.Drawing.Point(32, 581)
        Me.btnLeaveComeBackTest.Name = "btnLeaveComeBackTest"
        Me.btnLeaveComeBackTest.Size = New System.Drawing.Size(148, 20)
        Me.btnLeaveComeBackTest.TabIndex = 543
        Me.btnLeaveComeBackTest.Text = "leave come back test"
        Me.btnLeaveComeBackTest.UseVisualStyleBackColor = True
        '
        'chkWFMccw
        '
        Me.chkWFMccw.AutoSize = True
        Me.chkWFMccw.Location = New System.Drawing.Point(186, 558)
        Me.chkWFMccw.Name = "chkWFMccw"
        Me.chkWFMccw.Size = New System.Drawing.Size(120, 16)
        Me.chkWFMccw.TabIndex = 542
        Me.chkWFMccw.Text = "counter clock wise"
        Me.chkWFMccw.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label87.Location = New System.Drawing.Point(43, 559)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(67, 12)
        Me.Label87.TabIndex = 541
        Me.Label87.Text = "Leave steps"
        '
        'txtWFMleaveSteps
        '
        Me.txtWFMleaveSteps.Location = New System.Drawing.Point(116, 556)
        Me.txtWFMleaveSteps.Name = "txtWFMleaveSteps"
        Me.txtWFMleaveSteps.Size = New System.Drawing.Size(64, 19)
        Me.txtWFMleaveSteps.TabIndex = 540
        Me.txtWFMleaveSteps.Text = "0"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label86.Location = New System.Drawing.Point(186, 535)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(110, 12)
        Me.Label86.TabIndex = 539
        Me.Label86.Text = "Come back wait(ms)"
        '
        'txtWFMcomeBackWait
        '
        Me.txtWFMcomeBackWait.Location = New System.Drawing.Point(302, 532)
        Me.txtWFMcomeBackWait.Name = "txtWFMcomeBackWait"
        Me.txtWFMcomeBackWait.Size = New System.Drawing.Size(64, 19)
        Me.txtWFMcomeBackWait.TabIndex = 538
        Me.txtWFMcomeBackWait.Text = "0"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label85.Location = New System.Drawing.Point(27, 534)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(83, 12)
        Me.Label85.TabIndex = 537
        Me.Label85.Text = "Leave wait(ms)"
        '
        'txtWFMleaveWait
        '
        Me.txtWFMleaveWait.Location = New System.Drawing.Point(116, 531)
        Me.txtWFMleaveWait.Name = "txtWFMleaveWait"
        Me.txtWFMleaveWait.Size = New System.Drawing.Size(64, 19)
        Me.txtWFMleaveWait.TabIndex = 536
        Me.txtWFMleaveWait.Text = "0"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Blue
        Me.Label84.Location = New System.Drawing.Point(679, 345)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(182, 13)
        Me.Label84.TabIndex = 535
        Me.Label84.Text = "↑このブロックのFMとAMはDSP"
        Me.Label84.Visible = False
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label81.Location = New System.Drawing.Point(383, 406)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(48, 12)
        Me.Label81.TabIndex = 534
        Me.Label81.Text = "AM VOL"
        '
        'txtAMvol
        '
        Me.txtAMvol.Location = New System.Drawing.Point(437, 403)
        Me.txtAMvol.Name = "txtAMvol"
        Me.txtAMvol.Size = New System.Drawing.Size(64, 19)
        Me.txtAMvol.TabIndex = 533
        Me.txtAMvol.Text = "30"
        '
        'chkDisableFinishBeep
        '
        Me.chkDisableFinishBeep.AutoSize = True
        Me.chkDisableFinishBeep.Location = New System.Drawing.Point(856, 566)
        Me.chkDisableFinishBeep.Name = "chkDisableFinishBeep"
        Me.chkDisableFinishBeep.Size = New System.Drawing.Size(127, 16)
        Me.chkDisableFinishBeep.TabIndex = 532
        Me.chkDisableFinishBeep.Text = "Disable Finish Beep"
        Me.chkDisableFinishBeep.UseVisualStyleBackColor = True
        '
        'btnSenseAbort
        '
        Me.btnSenseAbort.Location = New System.Drawing.Point(701, 496)
        Me.btnSenseAbort.Name = "btnSenseAbort"
        Me.btnSenseAbort.Size = New System.Drawing.Size(75, 28)
        Me.btnSenseAbort.TabIndex = 531
        Me.btnSenseAbort.Text = "Abort"
        Me.btnSenseAbort.UseVisualStyleBackColor = True
        '
        'txtFileNameTest
        '
        Me.txtFileNameTest.Location = New System.Drawing.Point(390, 537)
        Me.txtFileNameTest.Name = "txtFileNameTest"
        Me.txtFileNameTest.Size = New System.Drawing.Size(75, 23)
        Me.txtFileNameTest.TabIndex = 530
        Me.txtFileNameTest.Text = "Name Test"
        Me.txtFileNameTest.UseVisualStyleBackColor = True
        Me.txtFileNameTest.Visible = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label80.Location = New System.Drawing.Point(411, 450)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(29, 12)
        Me.Label80.TabIndex = 529
        Me.Label80.Text = "retry"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label79.Location = New System.Drawing.Point(537, 356)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(45, 12)
        Me.Label79.TabIndex = 528
        Me.Label79.Text = "SG FSK"
        '
        'txtSGlvFSK
        '
        Me.txtSGlvFSK.Location = New System.Drawing.Point(588, 353)
        Me.txtSGlvFSK.Name = "txtSGlvFSK"
        Me.txtSGlvFSK.Size = New System.Drawing.Size(64, 19)
        Me.txtSGlvFSK.TabIndex = 527
        Me.txtSGlvFSK.Text = "-7"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label74.Location = New System.Drawing.Point(384, 500)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(56, 12)
        Me.Label74.TabIndex = 526
        Me.Label74.Text = "10dB S/N"
        '
        'txtSNmax
        '
        Me.txtSNmax.Location = New System.Drawing.Point(516, 497)
        Me.txtSNmax.Name = "txtSNmax"
        Me.txtSNmax.Size = New System.Drawing.Size(64, 19)
        Me.txtSNmax.TabIndex = 524
        Me.txtSNmax.Text = "12"
        '
        'txtSNmin
        '
        Me.txtSNmin.Location = New System.Drawing.Point(446, 497)
        Me.txtSNmin.Name = "txtSNmin"
        Me.txtSNmin.Size = New System.Drawing.Size(64, 19)
        Me.txtSNmin.TabIndex = 523
        Me.txtSNmin.Text = "9"
        '
        'txtSenseRetry
        '
        Me.txtSenseRetry.Location = New System.Drawing.Point(446, 447)
        Me.txtSenseRetry.Name = "txtSenseRetry"
        Me.txtSenseRetry.Size = New System.Drawing.Size(64, 19)
        Me.txtSenseRetry.TabIndex = 522
        Me.txtSenseRetry.Text = "3"
        '
        'txtSINADmax
        '
        Me.txtSINADmax.Location = New System.Drawing.Point(516, 472)
        Me.txtSINADmax.Name = "txtSINADmax"
        Me.txtSINADmax.Size = New System.Drawing.Size(64, 19)
        Me.txtSINADmax.TabIndex = 521
        Me.txtSINADmax.Text = "13"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label73.Location = New System.Drawing.Point(374, 475)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(69, 12)
        Me.Label73.TabIndex = 520
        Me.Label73.Text = "12dB SINAD"
        '
        'txtSINADmin
        '
        Me.txtSINADmin.Location = New System.Drawing.Point(446, 472)
        Me.txtSINADmin.Name = "txtSINADmin"
        Me.txtSINADmin.Size = New System.Drawing.Size(64, 19)
        Me.txtSINADmin.TabIndex = 519
        Me.txtSINADmin.Text = "11"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label72.Location = New System.Drawing.Point(516, 431)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(66, 12)
        Me.Label72.TabIndex = 518
        Me.Label72.Text = "RADIO VOL"
        '
        'txtRadioVol
        '
        Me.txtRadioVol.Location = New System.Drawing.Point(588, 428)
        Me.txtRadioVol.Name = "txtRadioVol"
        Me.txtRadioVol.Size = New System.Drawing.Size(64, 19)
        Me.txtRadioVol.TabIndex = 517
        Me.txtRadioVol.Text = "32"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label71.Location = New System.Drawing.Point(527, 406)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(55, 12)
        Me.Label71.TabIndex = 516
        Me.Label71.Text = "VCO VOL"
        '
        'txtVCOvol
        '
        Me.txtVCOvol.Location = New System.Drawing.Point(588, 403)
        Me.txtVCOvol.Name = "txtVCOvol"
        Me.txtVCOvol.Size = New System.Drawing.Size(64, 19)
        Me.txtVCOvol.TabIndex = 515
        Me.txtVCOvol.Text = "30"
        '
        'txtSensePosition
        '
        Me.txtSensePosition.Location = New System.Drawing.Point(699, 415)
        Me.txtSensePosition.Name = "txtSensePosition"
        Me.txtSensePosition.Size = New System.Drawing.Size(268, 19)
        Me.txtSensePosition.TabIndex = 514
        '
        'chkNoFileSave
        '
        Me.chkNoFileSave.AutoSize = True
        Me.chkNoFileSave.Location = New System.Drawing.Point(472, 566)
        Me.chkNoFileSave.Name = "chkNoFileSave"
        Me.chkNoFileSave.Size = New System.Drawing.Size(90, 16)
        Me.chkNoFileSave.TabIndex = 512
        Me.chkNoFileSave.Text = "No File Save"
        Me.chkNoFileSave.UseVisualStyleBackColor = True
        '
        'LabelX100progress
        '
        Me.LabelX100progress.AutoSize = True
        Me.LabelX100progress.Location = New System.Drawing.Point(919, 400)
        Me.LabelX100progress.Name = "LabelX100progress"
        Me.LabelX100progress.Size = New System.Drawing.Size(50, 12)
        Me.LabelX100progress.TabIndex = 511
        Me.LabelX100progress.Text = "Progress"
        '
        'txtX100senseProgress
        '
        Me.txtX100senseProgress.Location = New System.Drawing.Point(699, 379)
        Me.txtX100senseProgress.Name = "txtX100senseProgress"
        Me.txtX100senseProgress.Size = New System.Drawing.Size(270, 19)
        Me.txtX100senseProgress.TabIndex = 508
        '
        'txtRF035mode
        '
        Me.txtRF035mode.Location = New System.Drawing.Point(863, 500)
        Me.txtRF035mode.Name = "txtRF035mode"
        Me.txtRF035mode.ReadOnly = True
        Me.txtRF035mode.Size = New System.Drawing.Size(120, 19)
        Me.txtRF035mode.TabIndex = 507
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.chkSenseW4)
        Me.GroupBox15.Controls.Add(Me.chkSenseW3)
        Me.GroupBox15.Controls.Add(Me.chkSenseW1)
        Me.GroupBox15.Controls.Add(Me.chkSenseW0)
        Me.GroupBox15.Controls.Add(Me.chkSenseW2)
        Me.GroupBox15.Controls.Add(Me.txtStartW0)
        Me.GroupBox15.Controls.Add(Me.txtStopW0)
        Me.GroupBox15.Controls.Add(Me.txtStartW1)
        Me.GroupBox15.Controls.Add(Me.txtStopW1)
        Me.GroupBox15.Controls.Add(Me.txtStepW0)
        Me.GroupBox15.Controls.Add(Me.txtStepW1)
        Me.GroupBox15.Controls.Add(Me.Label75)
        Me.GroupBox15.Controls.Add(Me.Label76)
        Me.GroupBox15.Controls.Add(Me.txtStartW2)
        Me.GroupBox15.Controls.Add(Me.txtStopW2)
        Me.GroupBox15.Controls.Add(Me.txtStepW2)
        Me.GroupBox15.Controls.Add(Me.Label77)
        Me.GroupBox15.Controls.Add(Me.txtStartW3)
        Me.GroupBox15.Controls.Add(Me.txtStopW3)
        Me.GroupBox15.Controls.Add(Me.txtStepW3)
        Me.GroupBox15.Controls.Add(Me.Label78)
        Me.GroupBox15.Location = New System.Drawing.Point(24, 345)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(320, 181)
        Me.GroupBox15.TabIndex = 506
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "WFM"
        '
        'chkSenseW4
        '
        Me.chkSenseW4.AutoSize = True
        Me.chkSenseW4.Location = New System.Drawing.Point(228, 36)
        Me.chkSenseW4.Name = "chkSenseW4"
        Me.chkSenseW4.Size = New System.Drawing.Size(68, 16)
        Me.chkSenseW4.TabIndex = 474
        Me.chkSenseW4.Text = "+BNAD4"
        Me.chkSenseW4.UseVisualStyleBackColor = True
        '
        'chkSenseW3
        '
        Me.chkSenseW3.AutoSize = True
        Me.chkSenseW3.Location = New System.Drawing.Point(154, 36)
        Me.chkSenseW3.Name = "chkSenseW3"
        Me.chkSenseW3.Size = New System.Drawing.Size(68, 16)
        Me.chkSenseW3.TabIndex = 473
        Me.chkSenseW3.Text = "+BAND3"
        Me.chkSenseW3.UseVisualStyleBackColor = True
        '
        'chkSenseW1
        '
        Me.chkSenseW1.AutoSize = True
        Me.chkSenseW1.Location = New System.Drawing.Point(6, 37)
        Me.chkSenseW1.Name = "chkSenseW1"
        Me.chkSenseW1.Size = New System.Drawing.Size(68, 16)
        Me.chkSenseW1.TabIndex = 472
        Me.chkSenseW1.Text = "+BAND1"
        Me.chkSenseW1.UseVisualStyleBackColor = True
        '
        'chkSenseW0
        '
        Me.chkSenseW0.AutoSize = True
        Me.chkSenseW0.Location = New System.Drawing.Point(6, 15)
        Me.chkSenseW0.Name = "chkSenseW0"
        Me.chkSenseW0.Size = New System.Drawing.Size(54, 16)
        Me.chkSenseW0.TabIndex = 471
        Me.chkSenseW0.Text = "single"
        Me.chkSenseW0.UseVisualStyleBackColor = True
        '
        'chkSenseW2
        '
        Me.chkSenseW2.AutoSize = True
        Me.chkSenseW2.Location = New System.Drawing.Point(80, 36)
        Me.chkSenseW2.Name = "chkSenseW2"
        Me.chkSenseW2.Size = New System.Drawing.Size(68, 16)
        Me.chkSenseW2.TabIndex = 469
        Me.chkSenseW2.Text = "+BAND2"
        Me.chkSenseW2.UseVisualStyleBackColor = True
        '
        'txtStartW0
        '
        Me.txtStartW0.Location = New System.Drawing.Point(8, 70)
        Me.txtStartW0.Name = "txtStartW0"
        Me.txtStartW0.Size = New System.Drawing.Size(84, 19)
        Me.txtStartW0.TabIndex = 452
        '
        'txtStopW0
        '
        Me.txtStopW0.Location = New System.Drawing.Point(124, 70)
        Me.txtStopW0.Name = "txtStopW0"
        Me.txtStopW0.Size = New System.Drawing.Size(84, 19)
        Me.txtStopW0.TabIndex = 453
        '
        'txtStartW1
        '
        Me.txtStartW1.Location = New System.Drawing.Point(8, 95)
        Me.txtStartW1.Name = "txtStartW1"
        Me.txtStartW1.Size = New System.Drawing.Size(84, 19)
        Me.txtStartW1.TabIndex = 454
        '
        'txtStopW1
        '
        Me.txtStopW1.Location = New System.Drawing.Point(124, 95)
        Me.txtStopW1.Name = "txtStopW1"
        Me.txtStopW1.Size = New System.Drawing.Size(84, 19)
        Me.txtStopW1.TabIndex = 455
        '
        'txtStepW0
        '
        Me.txtStepW0.Location = New System.Drawing.Point(244, 70)
        Me.txtStepW0.Name = "txtStepW0"
        Me.txtStepW0.Size = New System.Drawing.Size(64, 19)
        Me.txtStepW0.TabIndex = 456
        '
        'txtStepW1
        '
        Me.txtStepW1.Location = New System.Drawing.Point(244, 95)
        Me.txtStepW1.Name = "txtStepW1"
        Me.txtStepW1.Size = New System.Drawing.Size(64, 19)
        Me.txtStepW1.TabIndex = 457
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label75.Location = New System.Drawing.Point(98, 77)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(20, 24)
        Me.Label75.TabIndex = 458
        Me.Label75.Text = "~"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label76.Location = New System.Drawing.Point(98, 101)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(20, 24)
        Me.Label76.TabIndex = 459
        Me.Label76.Text = "~"
        '
        'txtStartW2
        '
        Me.txtStartW2.Location = New System.Drawing.Point(8, 120)
        Me.txtStartW2.Name = "txtStartW2"
        Me.txtStartW2.Size = New System.Drawing.Size(84, 19)
        Me.txtStartW2.TabIndex = 460
        '
        'txtStopW2
        '
        Me.txtStopW2.Location = New System.Drawing.Point(124, 120)
        Me.txtStopW2.Name = "txtStopW2"
        Me.txtStopW2.Size = New System.Drawing.Size(84, 19)
        Me.txtStopW2.TabIndex = 461
        '
        'txtStepW2
        '
        Me.txtStepW2.Location = New System.Drawing.Point(244, 120)
        Me.txtStepW2.Name = "txtStepW2"
        Me.txtStepW2.Size = New System.Drawing.Size(64, 19)
        Me.txtStepW2.TabIndex = 462
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label77.Location = New System.Drawing.Point(98, 126)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(20, 24)
        Me.Label77.TabIndex = 463
        Me.Label77.Text = "~"
        '
        'txtStartW3
        '
        Me.txtStartW3.Location = New System.Drawing.Point(8, 145)
        Me.txtStartW3.Name = "txtStartW3"
        Me.txtStartW3.Size = New System.Drawing.Size(84, 19)
        Me.txtStartW3.TabIndex = 464
        '
        'txtStopW3
        '
        Me.txtStopW3.Location = New System.Drawing.Point(124, 145)
        Me.txtStopW3.Name = "txtStopW3"
        Me.txtStopW3.Size = New System.Drawing.Size(84, 19)
        Me.txtStopW3.TabIndex = 465
        '
        'txtStepW3
        '
        Me.txtStepW3.Location = New System.Drawing.Point(244, 145)
        Me.txtStepW3.Name = "txtStepW3"
        Me.txtStepW3.Size = New System.Drawing.Size(64, 19)
        Me.txtStepW3.TabIndex = 466
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.Location = New System.Drawing.Point(98, 151)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(20, 24)
        Me.Label78.TabIndex = 467
        Me.Label78.Text = "~"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.chkSenseT61W2)
        Me.GroupBox14.Controls.Add(Me.chkSenseT98W2)
        Me.GroupBox14.Controls.Add(Me.chkSenseNAMW2)
        Me.GroupBox14.Controls.Add(Me.chkSenseAMW2)
        Me.GroupBox14.Controls.Add(Me.chkSenseNFMW2)
        Me.GroupBox14.Controls.Add(Me.chkSenseFMW2)
        Me.GroupBox14.Controls.Add(Me.chkSenseNAM2)
        Me.GroupBox14.Controls.Add(Me.chkSenseAM2)
        Me.GroupBox14.Controls.Add(Me.chkSenseNFM2)
        Me.GroupBox14.Controls.Add(Me.chkSenseFM2)
        Me.GroupBox14.Controls.Add(Me.chkSenseT612)
        Me.GroupBox14.Controls.Add(Me.chkSenseT982)
        Me.GroupBox14.Controls.Add(Me.txtStart20)
        Me.GroupBox14.Controls.Add(Me.txtStop20)
        Me.GroupBox14.Controls.Add(Me.txtStart21)
        Me.GroupBox14.Controls.Add(Me.txtStop21)
        Me.GroupBox14.Controls.Add(Me.txtStep20)
        Me.GroupBox14.Controls.Add(Me.txtStep21)
        Me.GroupBox14.Controls.Add(Me.Label63)
        Me.GroupBox14.Controls.Add(Me.Label64)
        Me.GroupBox14.Controls.Add(Me.txtStart22)
        Me.GroupBox14.Controls.Add(Me.txtStop22)
        Me.GroupBox14.Controls.Add(Me.txtStep22)
        Me.GroupBox14.Controls.Add(Me.Label65)
        Me.GroupBox14.Controls.Add(Me.txtStart23)
        Me.GroupBox14.Controls.Add(Me.txtStop23)
        Me.GroupBox14.Controls.Add(Me.txtStep23)
        Me.GroupBox14.Controls.Add(Me.Label66)
        Me.GroupBox14.Controls.Add(Me.txtStart24)
        Me.GroupBox14.Controls.Add(Me.txtStop24)
        Me.GroupBox14.Controls.Add(Me.txtStart25)
        Me.GroupBox14.Controls.Add(Me.txtStop25)
        Me.GroupBox14.Controls.Add(Me.txtStep24)
        Me.GroupBox14.Controls.Add(Me.txtStep25)
        Me.GroupBox14.Controls.Add(Me.Label67)
        Me.GroupBox14.Controls.Add(Me.Label68)
        Me.GroupBox14.Controls.Add(Me.txtStart26)
        Me.GroupBox14.Controls.Add(Me.txtStop26)
        Me.GroupBox14.Controls.Add(Me.txtStep26)
        Me.GroupBox14.Controls.Add(Me.Label69)
        Me.GroupBox14.Controls.Add(Me.txtStart27)
        Me.GroupBox14.Controls.Add(Me.txtStop27)
        Me.GroupBox14.Controls.Add(Me.txtStep27)
        Me.GroupBox14.Controls.Add(Me.Label70)
        Me.GroupBox14.Location = New System.Drawing.Point(676, 15)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(320, 324)
        Me.GroupBox14.TabIndex = 505
        Me.GroupBox14.TabStop = False
        '
        'chkSenseT61W2
        '
        Me.chkSenseT61W2.AutoSize = True
        Me.chkSenseT61W2.Location = New System.Drawing.Point(208, 81)
        Me.chkSenseT61W2.Name = "chkSenseT61W2"
        Me.chkSenseT61W2.Size = New System.Drawing.Size(111, 16)
        Me.chkSenseT61W2.TabIndex = 480
        Me.chkSenseT61W2.Text = "DSTAR(WFM on)"
        Me.chkSenseT61W2.UseVisualStyleBackColor = True
        '
        'chkSenseT98W2
        '
        Me.chkSenseT98W2.AutoSize = True
        Me.chkSenseT98W2.Location = New System.Drawing.Point(208, 59)
        Me.chkSenseT98W2.Name = "chkSenseT98W2"
        Me.chkSenseT98W2.Size = New System.Drawing.Size(98, 16)
        Me.chkSenseT98W2.TabIndex = 479
        Me.chkSenseT98W2.Text = "DMR(WFM on)"
        Me.chkSenseT98W2.UseVisualStyleBackColor = True
        '
        'chkSenseNAMW2
        '
        Me.chkSenseNAMW2.AutoSize = True
        Me.chkSenseNAMW2.Location = New System.Drawing.Point(103, 81)
        Me.chkSenseNAMW2.Name = "chkSenseNAMW2"
        Me.chkSenseNAMW2.Size = New System.Drawing.Size(103, 16)
        Me.chkSenseNAMW2.TabIndex = 478
        Me.chkSenseNAMW2.Text = "C4FM(WFM on)"
        Me.chkSenseNAMW2.UseVisualStyleBackColor = True
        '
        'chkSenseAMW2
        '
        Me.chkSenseAMW2.AutoSize = True
        Me.chkSenseAMW2.Location = New System.Drawing.Point(6, 81)
        Me.chkSenseAMW2.Name = "chkSenseAMW2"
        Me.chkSenseAMW2.Size = New System.Drawing.Size(90, 16)
        Me.chkSenseAMW2.TabIndex = 477
        Me.chkSenseAMW2.Text = "AM(WFM on)"
        Me.chkSenseAMW2.UseVisualStyleBackColor = True
        '
        'chkSenseNFMW2
        '
        Me.chkSenseNFMW2.AutoSize = True
        Me.chkSenseNFMW2.Location = New System.Drawing.Point(103, 59)
        Me.chkSenseNFMW2.Name = "chkSenseNFMW2"
        Me.chkSenseNFMW2.Size = New System.Drawing.Size(97, 16)
        Me.chkSenseNFMW2.TabIndex = 476
        Me.chkSenseNFMW2.Text = "NFM(WFM on)"
        Me.chkSenseNFMW2.UseVisualStyleBackColor = True
        '
        'chkSenseFMW2
        '
        Me.chkSenseFMW2.AutoSize = True
        Me.chkSenseFMW2.Location = New System.Drawing.Point(6, 59)
        Me.chkSenseFMW2.Name = "chkSenseFMW2"
        Me.chkSenseFMW2.Size = New System.Drawing.Size(89, 16)
        Me.chkSenseFMW2.TabIndex = 475
        Me.chkSenseFMW2.Text = "FM(WFM on)"
        Me.chkSenseFMW2.UseVisualStyleBackColor = True
        '
        'chkSenseNAM2
        '
        Me.chkSenseNAM2.AutoSize = True
        Me.chkSenseNAM2.Location = New System.Drawing.Point(103, 37)
        Me.chkSenseNAM2.Name = "chkSenseNAM2"
        Me.chkSenseNAM2.Size = New System.Drawing.Size(105, 16)
        Me.chkSenseNAM2.TabIndex = 474
        Me.chkSenseNAM2.Text = "C4FM(WFM off)"
        Me.chkSenseNAM2.UseVisualStyleBackColor = True
        '
        'chkSenseAM2
        '
        Me.chkSenseAM2.AutoSize = True
        Me.chkSenseAM2.Location = New System.Drawing.Point(6, 37)
        Me.chkSenseAM2.Name = "chkSenseAM2"
        Me.chkSenseAM2.Size = New System.Drawing.Size(92, 16)
        Me.chkSenseAM2.TabIndex = 473
        Me.chkSenseAM2.Text = "AM(WFM off)"
        Me.chkSenseAM2.UseVisualStyleBackColor = True
        '
        'chkSenseNFM2
        '
        Me.chkSenseNFM2.AutoSize = True
        Me.chkSenseNFM2.Location = New System.Drawing.Point(103, 15)
        Me.chkSenseNFM2.Name = "chkSenseNFM2"
        Me.chkSenseNFM2.Size = New System.Drawing.Size(99, 16)
        Me.chkSenseNFM2.TabIndex = 472
        Me.chkSenseNFM2.Text = "NFM(WFM off)"
        Me.chkSenseNFM2.UseVisualStyleBackColor = True
        '
        'chkSenseFM2
        '
        Me.chkSenseFM2.AutoSize = True
        Me.chkSenseFM2.Location = New System.Drawing.Point(6, 15)
        Me.chkSenseFM2.Name = "chkSenseFM2"
        Me.chkSenseFM2.Size = New System.Drawing.Size(91, 16)
        Me.chkSenseFM2.TabIndex = 471
        Me.chkSenseFM2.Text = "FM(WFM off)"
        Me.chkSenseFM2.UseVisualStyleBackColor = True
        '
        'chkSenseT612
        '
        Me.chkSenseT612.AutoSize = True
        Me.chkSenseT612.Location = New System.Drawing.Point(208, 37)
        Me.chkSenseT612.Name = "chkSenseT612"
        Me.chkSenseT612.Size = New System.Drawing.Size(113, 16)
        Me.chkSenseT612.TabIndex = 470
        Me.chkSenseT612.Text = "DSTAR(WFM off)"
        Me.chkSenseT612.UseVisualStyleBackColor = True
        '
        'chkSenseT982
        '
        Me.chkSenseT982.AutoSize = True
        Me.chkSenseT982.Location = New System.Drawing.Point(208, 15)
        Me.chkSenseT982.Name = "chkSenseT982"
        Me.chkSenseT982.Size = New System.Drawing.Size(100, 16)
        Me.chkSenseT982.TabIndex = 469
        Me.chkSenseT982.Text = "DMR(WFM off)"
        Me.chkSenseT982.UseVisualStyleBackColor = True
        '
        'txtStart20
        '
        Me.txtStart20.Location = New System.Drawing.Point(6, 113)
        Me.txtStart20.Name = "txtStart20"
        Me.txtStart20.Size = New System.Drawing.Size(84, 19)
        Me.txtStart20.TabIndex = 429
        '
        'txtStop20
        '
        Me.txtStop20.Location = New System.Drawing.Point(122, 113)
        Me.txtStop20.Name = "txtStop20"
        Me.txtStop20.Size = New System.Drawing.Size(84, 19)
        Me.txtStop20.TabIndex = 430
        '
        'txtStart21
        '
        Me.txtStart21.Location = New System.Drawing.Point(6, 138)
        Me.txtStart21.Name = "txtStart21"
        Me.txtStart21.Size = New System.Drawing.Size(84, 19)
        Me.txtStart21.TabIndex = 431
        '
        'txtStop21
        '
        Me.txtStop21.Location = New System.Drawing.Point(122, 138)
        Me.txtStop21.Name = "txtStop21"
        Me.txtStop21.Size = New System.Drawing.Size(84, 19)
        Me.txtStop21.TabIndex = 432
        '
        'txtStep20
        '
        Me.txtStep20.Location = New System.Drawing.Point(242, 113)
        Me.txtStep20.Name = "txtStep20"
        Me.txtStep20.Size = New System.Drawing.Size(64, 19)
        Me.txtStep20.TabIndex = 433
        '
        'txtStep21
        '
        Me.txtStep21.Location = New System.Drawing.Point(242, 138)
        Me.txtStep21.Name = "txtStep21"
        Me.txtStep21.Size = New System.Drawing.Size(64, 19)
        Me.txtStep21.TabIndex = 434
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.Location = New System.Drawing.Point(96, 120)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(20, 24)
        Me.Label63.TabIndex = 435
        Me.Label63.Text = "~"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.Location = New System.Drawing.Point(96, 144)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(20, 24)
        Me.Label64.TabIndex = 436
        Me.Label64.Text = "~"
        '
        'txtStart22
        '
        Me.txtStart22.Location = New System.Drawing.Point(6, 163)
        Me.txtStart22.Name = "txtStart22"
        Me.txtStart22.Size = New System.Drawing.Size(84, 19)
        Me.txtStart22.TabIndex = 437
        '
        'txtStop22
        '
        Me.txtStop22.Location = New System.Drawing.Point(122, 163)
        Me.txtStop22.Name = "txtStop22"
        Me.txtStop22.Size = New System.Drawing.Size(84, 19)
        Me.txtStop22.TabIndex = 438
        '
        'txtStep22
        '
        Me.txtStep22.Location = New System.Drawing.Point(242, 163)
        Me.txtStep22.Name = "txtStep22"
        Me.txtStep22.Size = New System.Drawing.Size(64, 19)
        Me.txtStep22.TabIndex = 439
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label65.Location = New System.Drawing.Point(96, 169)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(20, 24)
        Me.Label65.TabIndex = 440
        Me.Label65.Text = "~"
        '
        'txtStart23
        '
        Me.txtStart23.Location = New System.Drawing.Point(6, 188)
        Me.txtStart23.Name = "txtStart23"
        Me.txtStart23.Size = New System.Drawing.Size(84, 19)
        Me.txtStart23.TabIndex = 441
        '
        'txtStop23
        '
        Me.txtStop23.Location = New System.Drawing.Point(122, 188)
        Me.txtStop23.Name = "txtStop23"
        Me.txtStop23.Size = New System.Drawing.Size(84, 19)
        Me.txtStop23.TabIndex = 442
        '
        'txtStep23
        '
        Me.txtStep23.Location = New System.Drawing.Point(242, 188)
        Me.txtStep23.Name = "txtStep23"
        Me.txtStep23.Size = New System.Drawing.Size(64, 19)
        Me.txtStep23.TabIndex = 443
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label66.Location = New System.Drawing.Point(96, 194)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(20, 24)
        Me.Label66.TabIndex = 444
        Me.Label66.Text = "~"
        '
        'txtStart24
        '
        Me.txtStart24.Location = New System.Drawing.Point(6, 213)
        Me.txtStart24.Name = "txtStart24"
        Me.txtStart24.Size = New System.Drawing.Size(84, 19)
        Me.txtStart24.TabIndex = 452
        '
        'txtStop24
        '
        Me.txtStop24.Location = New System.Drawing.Point(122, 213)
        Me.txtStop24.Name = "txtStop24"
        Me.txtStop24.Size = New System.Drawing.Size(84, 19)
        Me.txtStop24.TabIndex = 453
        '
        'txtStart25
        '
        Me.txtStart25.Location = New System.Drawing.Point(6, 238)
        Me.txtStart25.Name = "txtStart25"
        Me.txtStart25.Size = New System.Drawing.Size(84, 19)
        Me.txtStart25.TabIndex = 454
        '
        'txtStop25
        '
        Me.txtStop25.Location = New System.Drawing.Point(122, 238)
        Me.txtStop25.Name = "txtStop25"
        Me.txtStop25.Size = New System.Drawing.Size(84, 19)
        Me.txtStop25.TabIndex = 455
        '
        'txtStep24
        '
        Me.txtStep24.Location = New System.Drawing.Point(242, 213)
        Me.txtStep24.Name = "txtStep24"
        Me.txtStep24.Size = New System.Drawing.Size(64, 19)
        Me.txtStep24.TabIndex = 456
        '
        'txtStep25
        '
        Me.txtStep25.Location = New System.Drawing.Point(242, 238)
        Me.txtStep25.Name = "txtStep25"
        Me.txtStep25.Size = New System.Drawing.Size(64, 19)
        Me.txtStep25.TabIndex = 457
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label67.Location = New System.Drawing.Point(96, 220)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(20, 24)
        Me.Label67.TabIndex = 458
        Me.Label67.Text = "~"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label68.Location = New System.Drawing.Point(96, 244)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(20, 24)
        Me.Label68.TabIndex = 459
        Me.Label68.Text = "~"
        '
        'txtStart26
        '
        Me.txtStart26.Location = New System.Drawing.Point(6, 263)
        Me.txtStart26.Name = "txtStart26"
        Me.txtStart26.Size = New System.Drawing.Size(84, 19)
        Me.txtStart26.TabIndex = 460
        '
        'txtStop26
        '
        Me.txtStop26.Location = New System.Drawing.Point(122, 263)
        Me.txtStop26.Name = "txtStop26"
        Me.txtStop26.Size = New System.Drawing.Size(84, 19)
        Me.txtStop26.TabIndex = 461
        '
        'txtStep26
        '
        Me.txtStep26.Location = New System.Drawing.Point(242, 263)
        Me.txtStep26.Name = "txtStep26"
        Me.txtStep26.Size = New System.Drawing.Size(64, 19)
        Me.txtStep26.TabIndex = 462
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label69.Location = New System.Drawing.Point(96, 269)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(20, 24)
        Me.Label69.TabIndex = 463
        Me.Label69.Text = "~"
        '
        'txtStart27
        '
        Me.txtStart27.Location = New System.Drawing.Point(6, 288)
        Me.txtStart27.Name = "txtStart27"
        Me.txtStart27.Size = New System.Drawing.Size(84, 19)
        Me.txtStart27.TabIndex = 464
        '
        'txtStop27
        '
        Me.txtStop27.Location = New System.Drawing.Point(122, 288)
        Me.txtStop27.Name = "txtStop27"
        Me.txtStop27.Size = New System.Drawing.Size(84, 19)
        Me.txtStop27.TabIndex = 465
        '
        'txtStep27
        '
        Me.txtStep27.Location = New System.Drawing.Point(242, 288)
        Me.txtStep27.Name = "txtStep27"
        Me.txtStep27.Size = New System.Drawing.Size(64, 19)
        Me.txtStep27.TabIndex = 466
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.Location = New System.Drawing.Point(96, 294)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(20, 24)
        Me.Label70.TabIndex = 467
        Me.Label70.Text = "~"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.chkSenseT61W1)
        Me.GroupBox13.Controls.Add(Me.chkSenseT98W1)
        Me.GroupBox13.Controls.Add(Me.chkSenseNAMW1)
        Me.GroupBox13.Controls.Add(Me.chkSenseAMW1)
        Me.GroupBox13.Controls.Add(Me.chkSenseNFMW1)
        Me.GroupBox13.Controls.Add(Me.chkSenseFMW1)
        Me.GroupBox13.Controls.Add(Me.chkSenseNAM1)
        Me.GroupBox13.Controls.Add(Me.chkSenseAM1)
        Me.GroupBox13.Controls.Add(Me.chkSenseNFM1)
        Me.GroupBox13.Controls.Add(Me.chkSenseFM1)
        Me.GroupBox13.Controls.Add(Me.chkSenseT611)
        Me.GroupBox13.Controls.Add(Me.chkSenseT981)
        Me.GroupBox13.Controls.Add(Me.txtStart10)
        Me.GroupBox13.Controls.Add(Me.txtStop10)
        Me.GroupBox13.Controls.Add(Me.txtStart11)
        Me.GroupBox13.Controls.Add(Me.txtStop11)
        Me.GroupBox13.Controls.Add(Me.txtStep10)
        Me.GroupBox13.Controls.Add(Me.txtStep11)
        Me.GroupBox13.Controls.Add(Me.Label55)
        Me.GroupBox13.Controls.Add(Me.Label56)
        Me.GroupBox13.Controls.Add(Me.txtStart12)
        Me.GroupBox13.Controls.Add(Me.txtStop12)
        Me.GroupBox13.Controls.Add(Me.txtStep12)
        Me.GroupBox13.Controls.Add(Me.Label57)
        Me.GroupBox13.Controls.Add(Me.txtStart13)
        Me.GroupBox13.Controls.Add(Me.txtStop13)
        Me.GroupBox13.Controls.Add(Me.txtStep13)
        Me.GroupBox13.Controls.Add(Me.Label58)
        Me.GroupBox13.Controls.Add(Me.txtStart14)
        Me.GroupBox13.Controls.Add(Me.txtStop14)
        Me.GroupBox13.Controls.Add(Me.txtStart15)
        Me.GroupBox13.Controls.Add(Me.txtStop15)
        Me.GroupBox13.Controls.Add(Me.txtStep14)
        Me.GroupBox13.Controls.Add(Me.txtStep15)
        Me.GroupBox13.Controls.Add(Me.Label59)
        Me.GroupBox13.Controls.Add(Me.Label60)
        Me.GroupBox13.Controls.Add(Me.txtStart16)
        Me.GroupBox13.Controls.Add(Me.txtStop16)
        Me.GroupBox13.Controls.Add(Me.txtStep16)
        Me.GroupBox13.Controls.Add(Me.Label61)
        Me.GroupBox13.Controls.Add(Me.txtStart17)
        Me.GroupBox13.Controls.Add(Me.txtStop17)
        Me.GroupBox13.Controls.Add(Me.txtStep17)
        Me.GroupBox13.Controls.Add(Me.Label62)
        Me.GroupBox13.Location = New System.Drawing.Point(350, 15)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(320, 324)
        Me.GroupBox13.TabIndex = 504
        Me.GroupBox13.TabStop = False
        '
        'chkSenseT61W1
        '
        Me.chkSenseT61W1.AutoSize = True
        Me.chkSenseT61W1.Location = New System.Drawing.Point(208, 81)
        Me.chkSenseT61W1.Name = "chkSenseT61W1"
        Me.chkSenseT61W1.Size = New System.Drawing.Size(92, 16)
        Me.chkSenseT61W1.TabIndex = 480
        Me.chkSenseT61W1.Text = "T61(WFM on)"
        Me.chkSenseT61W1.UseVisualStyleBackColor = True
        '
        'chkSenseT98W1
        '
        Me.chkSenseT98W1.AutoSize = True
        Me.chkSenseT98W1.Location = New System.Drawing.Point(208, 59)
        Me.chkSenseT98W1.Name = "chkSenseT98W1"
        Me.chkSenseT98W1.Size = New System.Drawing.Size(92, 16)
        Me.chkSenseT98W1.TabIndex = 479
        Me.chkSenseT98W1.Text = "T98(WFM on)"
        Me.chkSenseT98W1.UseVisualStyleBackColor = True
        '
        'chkSenseNAMW1
        '
        Me.chkSenseNAMW1.AutoSize = True
        Me.chkSenseNAMW1.Location = New System.Drawing.Point(103, 81)
        Me.chkSenseNAMW1.Name = "chkSenseNAMW1"
        Me.chkSenseNAMW1.Size = New System.Drawing.Size(98, 16)
        Me.chkSenseNAMW1.TabIndex = 478
        Me.chkSenseNAMW1.Text = "NAM(WFM on)"
        Me.chkSenseNAMW1.UseVisualStyleBackColor = True
        '
        'chkSenseAMW1
        '
        Me.chkSenseAMW1.AutoSize = True
        Me.chkSenseAMW1.Location = New System.Drawing.Point(6, 81)
        Me.chkSenseAMW1.Name = "chkSenseAMW1"
        Me.chkSenseAMW1.Size = New System.Drawing.Size(90, 16)
        Me.chkSenseAMW1.TabIndex = 477
        Me.chkSenseAMW1.Text = "AM(WFM on)"
        Me.chkSenseAMW1.UseVisualStyleBackColor = True
        '
        'chkSenseNFMW1
        '
        Me.chkSenseNFMW1.AutoSize = True
        Me.chkSenseNFMW1.Location = New System.Drawing.Point(103, 59)
        Me.chkSenseNFMW1.Name = "chkSenseNFMW1"
        Me.chkSenseNFMW1.Size = New System.Drawing.Size(97, 16)
        Me.chkSenseNFMW1.TabIndex = 476
        Me.chkSenseNFMW1.Text = "NFM(WFM on)"
        Me.chkSenseNFMW1.UseVisualStyleBackColor = True
        '
        'chkSenseFMW1
        '
        Me.chkSenseFMW1.AutoSize = True
        Me.chkSenseFMW1.Location = New System.Drawing.Point(6, 59)
        Me.chkSenseFMW1.Name = "chkSenseFMW1"
        Me.chkSenseFMW1.Size = New System.Drawing.Size(89, 16)
        Me.chkSenseFMW1.TabIndex = 475
        Me.chkSenseFMW1.Text = "FM(WFM on)"
        Me.chkSenseFMW1.UseVisualStyleBackColor = True
        '
        'chkSenseNAM1
        '
        Me.chkSenseNAM1.AutoSize = True
        Me.chkSenseNAM1.Location = New System.Drawing.Point(103, 37)
        Me.chkSenseNAM1.Name = "chkSenseNAM1"
        Me.chkSenseNAM1.Size = New System.Drawing.Size(100, 16)
        Me.chkSenseNAM1.TabIndex = 474
        Me.chkSenseNAM1.Text = "NAM(WFM off)"
        Me.chkSenseNAM1.UseVisualStyleBackColor = True
        '
        'chkSenseAM1
        '
        Me.chkSenseAM1.AutoSize = True
        Me.chkSenseAM1.Location = New System.Drawing.Point(6, 37)
        Me.chkSenseAM1.Name = "chkSenseAM1"
        Me.chkSenseAM1.Size = New System.Drawing.Size(92, 16)
        Me.chkSenseAM1.TabIndex = 473
        Me.chkSenseAM1.Text = "AM(WFM off)"
        Me.chkSenseAM1.UseVisualStyleBackColor = True
        '
        'chkSenseNFM1
        '
        Me.chkSenseNFM1.AutoSize = True
        Me.chkSenseNFM1.Location = New System.Drawing.Point(103, 15)
        Me.chkSenseNFM1.Name = "chkSenseNFM1"
        Me.chkSenseNFM1.Size = New System.Drawing.Size(99, 16)
        Me.chkSenseNFM1.TabIndex = 472
        Me.chkSenseNFM1.Text = "NFM(WFM off)"
        Me.chkSenseNFM1.UseVisualStyleBackColor = True
        '
        'chkSenseFM1
        '
        Me.chkSenseFM1.AutoSize = True
        Me.chkSenseFM1.Location = New System.Drawing.Point(6, 15)
        Me.chkSenseFM1.Name = "chkSenseFM1"
        Me.chkSenseFM1.Size = New System.Drawing.Size(91, 16)
        Me.chkSenseFM1.TabIndex = 471
        Me.chkSenseFM1.Text = "FM(WFM off)"
        Me.chkSenseFM1.UseVisualStyleBackColor = True
        '
        'chkSenseT611
        '
        Me.chkSenseT611.AutoSize = True
        Me.chkSenseT611.Location = New System.Drawing.Point(208, 37)
        Me.chkSenseT611.Name = "chkSenseT611"
        Me.chkSenseT611.Size = New System.Drawing.Size(94, 16)
        Me.chkSenseT611.TabIndex = 470
        Me.chkSenseT611.Text = "T61(WFM off)"
        Me.chkSenseT611.UseVisualStyleBackColor = True
        '
        'chkSenseT981
        '
        Me.chkSenseT981.AutoSize = True
        Me.chkSenseT981.Location = New System.Drawing.Point(208, 15)
        Me.chkSenseT981.Name = "chkSenseT981"
        Me.chkSenseT981.Size = New System.Drawing.Size(94, 16)
        Me.chkSenseT981.TabIndex = 469
        Me.chkSenseT981.Text = "T98(WFM off)"
        Me.chkSenseT981.UseVisualStyleBackColor = True
        '
        'txtStart10
        '
        Me.txtStart10.Location = New System.Drawing.Point(6, 113)
        Me.txtStart10.Name = "txtStart10"
        Me.txtStart10.Size = New System.Drawing.Size(84, 19)
        Me.txtStart10.TabIndex = 429
        '
        'txtStop10
        '
        Me.txtStop10.Location = New System.Drawing.Point(122, 113)
        Me.txtStop10.Name = "txtStop10"
        Me.txtStop10.Size = New System.Drawing.Size(84, 19)
        Me.txtStop10.TabIndex = 430
        '
        'txtStart11
        '
        Me.txtStart11.Location = New System.Drawing.Point(6, 138)
        Me.txtStart11.Name = "txtStart11"
        Me.txtStart11.Size = New System.Drawing.Size(84, 19)
        Me.txtStart11.TabIndex = 431
        '
        'txtStop11
        '
        Me.txtStop11.Location = New System.Drawing.Point(122, 138)
        Me.txtStop11.Name = "txtStop11"
        Me.txtStop11.Size = New System.Drawing.Size(84, 19)
        Me.txtStop11.TabIndex = 432
        '
        'txtStep10
        '
        Me.txtStep10.Location = New System.Drawing.Point(242, 113)
        Me.txtStep10.Name = "txtStep10"
        Me.txtStep10.Size = New System.Drawing.Size(64, 19)
        Me.txtStep10.TabIndex = 433
        '
        'txtStep11
        '
        Me.txtStep11.Location = New System.Drawing.Point(242, 138)
        Me.txtStep11.Name = "txtStep11"
        Me.txtStep11.Size = New System.Drawing.Size(64, 19)
        Me.txtStep11.TabIndex = 434
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.Location = New System.Drawing.Point(96, 120)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(20, 24)
        Me.Label55.TabIndex = 435
        Me.Label55.Text = "~"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(96, 144)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(20, 24)
        Me.Label56.TabIndex = 436
        Me.Label56.Text = "~"
        '
        'txtStart12
        '
        Me.txtStart12.Location = New System.Drawing.Point(6, 163)
        Me.txtStart12.Name = "txtStart12"
        Me.txtStart12.Size = New System.Drawing.Size(84, 19)
        Me.txtStart12.TabIndex = 437
        '
        'txtStop12
        '
        Me.txtStop12.Location = New System.Drawing.Point(122, 163)
        Me.txtStop12.Name = "txtStop12"
        Me.txtStop12.Size = New System.Drawing.Size(84, 19)
        Me.txtStop12.TabIndex = 438
        '
        'txtStep12
        '
        Me.txtStep12.Location = New System.Drawing.Point(242, 163)
        Me.txtStep12.Name = "txtStep12"
        Me.txtStep12.Size = New System.Drawing.Size(64, 19)
        Me.txtStep12.TabIndex = 439
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.Location = New System.Drawing.Point(96, 169)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(20, 24)
        Me.Label57.TabIndex = 440
        Me.Label57.Text = "~"
        '
        'txtStart13
        '
        Me.txtStart13.Location = New System.Drawing.Point(6, 188)
        Me.txtStart13.Name = "txtStart13"
        Me.txtStart13.Size = New System.Drawing.Size(84, 19)
        Me.txtStart13.TabIndex = 441
        '
        'txtStop13
        '
        Me.txtStop13.Location = New System.Drawing.Point(122, 188)
        Me.txtStop13.Name = "txtStop13"
        Me.txtStop13.Size = New System.Drawing.Size(84, 19)
        Me.txtStop13.TabIndex = 442
        '
        'txtStep13
        '
        Me.txtStep13.Location = New System.Drawing.Point(242, 188)
        Me.txtStep13.Name = "txtStep13"
        Me.txtStep13.Size = New System.Drawing.Size(64, 19)
        Me.txtStep13.TabIndex = 443
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.Location = New System.Drawing.Point(96, 194)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(20, 24)
        Me.Label58.TabIndex = 444
        Me.Label58.Text = "~"
        '
        'txtStart14
        '
        Me.txtStart14.Location = New System.Drawing.Point(6, 213)
        Me.txtStart14.Name = "txtStart14"
        Me.txtStart14.Size = New System.Drawing.Size(84, 19)
        Me.txtStart14.TabIndex = 452
        '
        'txtStop14
        '
        Me.txtStop14.Location = New System.Drawing.Point(122, 213)
        Me.txtStop14.Name = "txtStop14"
        Me.txtStop14.Size = New System.Drawing.Size(84, 19)
        Me.txtStop14.TabIndex = 453
        '
        'txtStart15
        '
        Me.txtStart15.Location = New System.Drawing.Point(6, 238)
        Me.txtStart15.Name = "txtStart15"
        Me.txtStart15.Size = New System.Drawing.Size(84, 19)
        Me.txtStart15.TabIndex = 454
        '
        'txtStop15
        '
        Me.txtStop15.Location = New System.Drawing.Point(122, 238)
        Me.txtStop15.Name = "txtStop15"
        Me.txtStop15.Size = New System.Drawing.Size(84, 19)
        Me.txtStop15.TabIndex = 455
        '
        'txtStep14
        '
        Me.txtStep14.Location = New System.Drawing.Point(242, 213)
        Me.txtStep14.Name = "txtStep14"
        Me.txtStep14.Size = New System.Drawing.Size(64, 19)
        Me.txtStep14.TabIndex = 456
        '
        'txtStep15
        '
        Me.txtStep15.Location = New System.Drawing.Point(242, 238)
        Me.txtStep15.Name = "txtStep15"
        Me.txtStep15.Size = New System.Drawing.Size(64, 19)
        Me.txtStep15.TabIndex = 457
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.Location = New System.Drawing.Point(96, 220)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(20, 24)
        Me.Label59.TabIndex = 458
        Me.Label59.Text = "~"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.Location = New System.Drawing.Point(96, 244)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(20, 24)
        Me.Label60.TabIndex = 459
        Me.Label60.Text = "~"
        '
        'txtStart16
        '
        Me.txtStart16.Location = New System.Drawing.Point(6, 263)
        Me.txtStart16.Name = "txtStart16"
        Me.txtStart16.Size = New System.Drawing.Size(84, 19)
        Me.txtStart16.TabIndex = 460
        '
        'txtStop16
        '
        Me.txtStop16.Location = New System.Drawing.Point(122, 263)
    End Sub

End Class
