Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Me.txtStop16.Name = "txtStop16"
        Me.txtStop16.Size = New System.Drawing.Size(84, 19)
        Me.txtStop16.TabIndex = 461
        '
        'txtStep16
        '
        Me.txtStep16.Location = New System.Drawing.Point(242, 263)
        Me.txtStep16.Name = "txtStep16"
        Me.txtStep16.Size = New System.Drawing.Size(64, 19)
        Me.txtStep16.TabIndex = 462
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.Location = New System.Drawing.Point(96, 269)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(20, 24)
        Me.Label61.TabIndex = 463
        Me.Label61.Text = "~"
        '
        'txtStart17
        '
        Me.txtStart17.Location = New System.Drawing.Point(6, 288)
        Me.txtStart17.Name = "txtStart17"
        Me.txtStart17.Size = New System.Drawing.Size(84, 19)
        Me.txtStart17.TabIndex = 464
        '
        'txtStop17
        '
        Me.txtStop17.Location = New System.Drawing.Point(122, 288)
        Me.txtStop17.Name = "txtStop17"
        Me.txtStop17.Size = New System.Drawing.Size(84, 19)
        Me.txtStop17.TabIndex = 465
        '
        'txtStep17
        '
        Me.txtStep17.Location = New System.Drawing.Point(242, 288)
        Me.txtStep17.Name = "txtStep17"
        Me.txtStep17.Size = New System.Drawing.Size(64, 19)
        Me.txtStep17.TabIndex = 466
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.Location = New System.Drawing.Point(96, 294)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(20, 24)
        Me.Label62.TabIndex = 467
        Me.Label62.Text = "~"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkSenseT61W0)
        Me.GroupBox12.Controls.Add(Me.chkSenseT98W0)
        Me.GroupBox12.Controls.Add(Me.chkSenseNAMW0)
        Me.GroupBox12.Controls.Add(Me.chkSenseAMW0)
        Me.GroupBox12.Controls.Add(Me.chkSenseNFMW0)
        Me.GroupBox12.Controls.Add(Me.chkSenseFMW0)
        Me.GroupBox12.Controls.Add(Me.chkSenseNAM0)
        Me.GroupBox12.Controls.Add(Me.chkSenseAM0)
        Me.GroupBox12.Controls.Add(Me.chkSenseNFM0)
        Me.GroupBox12.Controls.Add(Me.chkSenseFM0)
        Me.GroupBox12.Controls.Add(Me.chkSenseT610)
        Me.GroupBox12.Controls.Add(Me.chkSenseT980)
        Me.GroupBox12.Controls.Add(Me.txtStart00)
        Me.GroupBox12.Controls.Add(Me.txtStop00)
        Me.GroupBox12.Controls.Add(Me.txtStart01)
        Me.GroupBox12.Controls.Add(Me.txtStop01)
        Me.GroupBox12.Controls.Add(Me.txtStep00)
        Me.GroupBox12.Controls.Add(Me.txtStep01)
        Me.GroupBox12.Controls.Add(Me.Label796)
        Me.GroupBox12.Controls.Add(Me.Label797)
        Me.GroupBox12.Controls.Add(Me.txtStart02)
        Me.GroupBox12.Controls.Add(Me.txtStop02)
        Me.GroupBox12.Controls.Add(Me.txtStep02)
        Me.GroupBox12.Controls.Add(Me.Label799)
        Me.GroupBox12.Controls.Add(Me.txtStart03)
        Me.GroupBox12.Controls.Add(Me.txtStop03)
        Me.GroupBox12.Controls.Add(Me.txtStep03)
        Me.GroupBox12.Controls.Add(Me.Label800)
        Me.GroupBox12.Controls.Add(Me.txtStart04)
        Me.GroupBox12.Controls.Add(Me.txtStop04)
        Me.GroupBox12.Controls.Add(Me.txtStart05)
        Me.GroupBox12.Controls.Add(Me.txtStop05)
        Me.GroupBox12.Controls.Add(Me.txtStep04)
        Me.GroupBox12.Controls.Add(Me.txtStep05)
        Me.GroupBox12.Controls.Add(Me.Label49)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.txtStart06)
        Me.GroupBox12.Controls.Add(Me.txtStop06)
        Me.GroupBox12.Controls.Add(Me.txtStep06)
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.txtStart07)
        Me.GroupBox12.Controls.Add(Me.txtStop07)
        Me.GroupBox12.Controls.Add(Me.txtStep07)
        Me.GroupBox12.Controls.Add(Me.Label46)
        Me.GroupBox12.Location = New System.Drawing.Point(24, 15)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(320, 324)
        Me.GroupBox12.TabIndex = 503
        Me.GroupBox12.TabStop = False
        '
        'chkSenseT61W0
        '
        Me.chkSenseT61W0.AutoSize = True
        Me.chkSenseT61W0.Location = New System.Drawing.Point(208, 81)
        Me.chkSenseT61W0.Name = "chkSenseT61W0"
        Me.chkSenseT61W0.Size = New System.Drawing.Size(92, 16)
        Me.chkSenseT61W0.TabIndex = 480
        Me.chkSenseT61W0.Text = "T61(WFM on)"
        Me.chkSenseT61W0.UseVisualStyleBackColor = True
        '
        'chkSenseT98W0
        '
        Me.chkSenseT98W0.AutoSize = True
        Me.chkSenseT98W0.Location = New System.Drawing.Point(208, 59)
        Me.chkSenseT98W0.Name = "chkSenseT98W0"
        Me.chkSenseT98W0.Size = New System.Drawing.Size(92, 16)
        Me.chkSenseT98W0.TabIndex = 479
        Me.chkSenseT98W0.Text = "T98(WFM on)"
        Me.chkSenseT98W0.UseVisualStyleBackColor = True
        '
        'chkSenseNAMW0
        '
        Me.chkSenseNAMW0.AutoSize = True
        Me.chkSenseNAMW0.Location = New System.Drawing.Point(103, 81)
        Me.chkSenseNAMW0.Name = "chkSenseNAMW0"
        Me.chkSenseNAMW0.Size = New System.Drawing.Size(98, 16)
        Me.chkSenseNAMW0.TabIndex = 478
        Me.chkSenseNAMW0.Text = "NAM(WFM on)"
        Me.chkSenseNAMW0.UseVisualStyleBackColor = True
        '
        'chkSenseAMW0
        '
        Me.chkSenseAMW0.AutoSize = True
        Me.chkSenseAMW0.Location = New System.Drawing.Point(6, 81)
        Me.chkSenseAMW0.Name = "chkSenseAMW0"
        Me.chkSenseAMW0.Size = New System.Drawing.Size(90, 16)
        Me.chkSenseAMW0.TabIndex = 477
        Me.chkSenseAMW0.Text = "AM(WFM on)"
        Me.chkSenseAMW0.UseVisualStyleBackColor = True
        '
        'chkSenseNFMW0
        '
        Me.chkSenseNFMW0.AutoSize = True
        Me.chkSenseNFMW0.Location = New System.Drawing.Point(103, 59)
        Me.chkSenseNFMW0.Name = "chkSenseNFMW0"
        Me.chkSenseNFMW0.Size = New System.Drawing.Size(97, 16)
        Me.chkSenseNFMW0.TabIndex = 476
        Me.chkSenseNFMW0.Text = "NFM(WFM on)"
        Me.chkSenseNFMW0.UseVisualStyleBackColor = True
        '
        'chkSenseFMW0
        '
        Me.chkSenseFMW0.AutoSize = True
        Me.chkSenseFMW0.Location = New System.Drawing.Point(6, 59)
        Me.chkSenseFMW0.Name = "chkSenseFMW0"
        Me.chkSenseFMW0.Size = New System.Drawing.Size(89, 16)
        Me.chkSenseFMW0.TabIndex = 475
        Me.chkSenseFMW0.Text = "FM(WFM on)"
        Me.chkSenseFMW0.UseVisualStyleBackColor = True
        '
        'chkSenseNAM0
        '
        Me.chkSenseNAM0.AutoSize = True
        Me.chkSenseNAM0.Location = New System.Drawing.Point(103, 37)
        Me.chkSenseNAM0.Name = "chkSenseNAM0"
        Me.chkSenseNAM0.Size = New System.Drawing.Size(100, 16)
        Me.chkSenseNAM0.TabIndex = 474
        Me.chkSenseNAM0.Text = "NAM(WFM off)"
        Me.chkSenseNAM0.UseVisualStyleBackColor = True
        '
        'chkSenseAM0
        '
        Me.chkSenseAM0.AutoSize = True
        Me.chkSenseAM0.Location = New System.Drawing.Point(6, 37)
        Me.chkSenseAM0.Name = "chkSenseAM0"
        Me.chkSenseAM0.Size = New System.Drawing.Size(92, 16)
        Me.chkSenseAM0.TabIndex = 473
        Me.chkSenseAM0.Text = "AM(WFM off)"
        Me.chkSenseAM0.UseVisualStyleBackColor = True
        '
        'chkSenseNFM0
        '
        Me.chkSenseNFM0.AutoSize = True
        Me.chkSenseNFM0.Location = New System.Drawing.Point(103, 15)
        Me.chkSenseNFM0.Name = "chkSenseNFM0"
        Me.chkSenseNFM0.Size = New System.Drawing.Size(99, 16)
        Me.chkSenseNFM0.TabIndex = 472
        Me.chkSenseNFM0.Text = "NFM(WFM off)"
        Me.chkSenseNFM0.UseVisualStyleBackColor = True
        '
        'chkSenseFM0
        '
        Me.chkSenseFM0.AutoSize = True
        Me.chkSenseFM0.Location = New System.Drawing.Point(6, 15)
        Me.chkSenseFM0.Name = "chkSenseFM0"
        Me.chkSenseFM0.Size = New System.Drawing.Size(91, 16)
        Me.chkSenseFM0.TabIndex = 471
        Me.chkSenseFM0.Text = "FM(WFM off)"
        Me.chkSenseFM0.UseVisualStyleBackColor = True
        '
        'chkSenseT610
        '
        Me.chkSenseT610.AutoSize = True
        Me.chkSenseT610.Location = New System.Drawing.Point(208, 37)
        Me.chkSenseT610.Name = "chkSenseT610"
        Me.chkSenseT610.Size = New System.Drawing.Size(94, 16)
        Me.chkSenseT610.TabIndex = 470
        Me.chkSenseT610.Text = "T61(WFM off)"
        Me.chkSenseT610.UseVisualStyleBackColor = True
        '
        'chkSenseT980
        '
        Me.chkSenseT980.AutoSize = True
        Me.chkSenseT980.Location = New System.Drawing.Point(208, 15)
        Me.chkSenseT980.Name = "chkSenseT980"
        Me.chkSenseT980.Size = New System.Drawing.Size(94, 16)
        Me.chkSenseT980.TabIndex = 469
        Me.chkSenseT980.Text = "T98(WFM off)"
        Me.chkSenseT980.UseVisualStyleBackColor = True
        '
        'txtStart00
        '
        Me.txtStart00.Location = New System.Drawing.Point(6, 113)
        Me.txtStart00.Name = "txtStart00"
        Me.txtStart00.Size = New System.Drawing.Size(84, 19)
        Me.txtStart00.TabIndex = 429
        '
        'txtStop00
        '
        Me.txtStop00.Location = New System.Drawing.Point(122, 113)
        Me.txtStop00.Name = "txtStop00"
        Me.txtStop00.Size = New System.Drawing.Size(84, 19)
        Me.txtStop00.TabIndex = 430
        '
        'txtStart01
        '
        Me.txtStart01.Location = New System.Drawing.Point(6, 138)
        Me.txtStart01.Name = "txtStart01"
        Me.txtStart01.Size = New System.Drawing.Size(84, 19)
        Me.txtStart01.TabIndex = 431
        '
        'txtStop01
        '
        Me.txtStop01.Location = New System.Drawing.Point(122, 138)
        Me.txtStop01.Name = "txtStop01"
        Me.txtStop01.Size = New System.Drawing.Size(84, 19)
        Me.txtStop01.TabIndex = 432
        '
        'txtStep00
        '
        Me.txtStep00.Location = New System.Drawing.Point(242, 113)
        Me.txtStep00.Name = "txtStep00"
        Me.txtStep00.Size = New System.Drawing.Size(64, 19)
        Me.txtStep00.TabIndex = 433
        '
        'txtStep01
        '
        Me.txtStep01.Location = New System.Drawing.Point(242, 138)
        Me.txtStep01.Name = "txtStep01"
        Me.txtStep01.Size = New System.Drawing.Size(64, 19)
        Me.txtStep01.TabIndex = 434
        '
        'Label796
        '
        Me.Label796.AutoSize = True
        Me.Label796.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label796.Location = New System.Drawing.Point(96, 120)
        Me.Label796.Name = "Label796"
        Me.Label796.Size = New System.Drawing.Size(20, 24)
        Me.Label796.TabIndex = 435
        Me.Label796.Text = "~"
        '
        'Label797
        '
        Me.Label797.AutoSize = True
        Me.Label797.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label797.Location = New System.Drawing.Point(96, 144)
        Me.Label797.Name = "Label797"
        Me.Label797.Size = New System.Drawing.Size(20, 24)
        Me.Label797.TabIndex = 436
        Me.Label797.Text = "~"
        '
        'txtStart02
        '
        Me.txtStart02.Location = New System.Drawing.Point(6, 163)
        Me.txtStart02.Name = "txtStart02"
        Me.txtStart02.Size = New System.Drawing.Size(84, 19)
        Me.txtStart02.TabIndex = 437
        '
        'txtStop02
        '
        Me.txtStop02.Location = New System.Drawing.Point(122, 163)
        Me.txtStop02.Name = "txtStop02"
        Me.txtStop02.Size = New System.Drawing.Size(84, 19)
        Me.txtStop02.TabIndex = 438
        '
        'txtStep02
        '
        Me.txtStep02.Location = New System.Drawing.Point(242, 163)
        Me.txtStep02.Name = "txtStep02"
        Me.txtStep02.Size = New System.Drawing.Size(64, 19)
        Me.txtStep02.TabIndex = 439
        '
        'Label799
        '
        Me.Label799.AutoSize = True
        Me.Label799.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label799.Location = New System.Drawing.Point(96, 169)
        Me.Label799.Name = "Label799"
        Me.Label799.Size = New System.Drawing.Size(20, 24)
        Me.Label799.TabIndex = 440
        Me.Label799.Text = "~"
        '
        'txtStart03
        '
        Me.txtStart03.Location = New System.Drawing.Point(6, 188)
        Me.txtStart03.Name = "txtStart03"
        Me.txtStart03.Size = New System.Drawing.Size(84, 19)
        Me.txtStart03.TabIndex = 441
        '
        'txtStop03
        '
        Me.txtStop03.Location = New System.Drawing.Point(122, 188)
        Me.txtStop03.Name = "txtStop03"
        Me.txtStop03.Size = New System.Drawing.Size(84, 19)
        Me.txtStop03.TabIndex = 442
        '
        'txtStep03
        '
        Me.txtStep03.Location = New System.Drawing.Point(242, 188)
        Me.txtStep03.Name = "txtStep03"
        Me.txtStep03.Size = New System.Drawing.Size(64, 19)
        Me.txtStep03.TabIndex = 443
        '
        'Label800
        '
        Me.Label800.AutoSize = True
        Me.Label800.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label800.Location = New System.Drawing.Point(96, 194)
        Me.Label800.Name = "Label800"
        Me.Label800.Size = New System.Drawing.Size(20, 24)
        Me.Label800.TabIndex = 444
        Me.Label800.Text = "~"
        '
        'txtStart04
        '
        Me.txtStart04.Location = New System.Drawing.Point(6, 213)
        Me.txtStart04.Name = "txtStart04"
        Me.txtStart04.Size = New System.Drawing.Size(84, 19)
        Me.txtStart04.TabIndex = 452
        '
        'txtStop04
        '
        Me.txtStop04.Location = New System.Drawing.Point(122, 213)
        Me.txtStop04.Name = "txtStop04"
        Me.txtStop04.Size = New System.Drawing.Size(84, 19)
        Me.txtStop04.TabIndex = 453
        '
        'txtStart05
        '
        Me.txtStart05.Location = New System.Drawing.Point(6, 238)
        Me.txtStart05.Name = "txtStart05"
        Me.txtStart05.Size = New System.Drawing.Size(84, 19)
        Me.txtStart05.TabIndex = 454
        '
        'txtStop05
        '
        Me.txtStop05.Location = New System.Drawing.Point(122, 238)
        Me.txtStop05.Name = "txtStop05"
        Me.txtStop05.Size = New System.Drawing.Size(84, 19)
        Me.txtStop05.TabIndex = 455
        '
        'txtStep04
        '
        Me.txtStep04.Location = New System.Drawing.Point(242, 213)
        Me.txtStep04.Name = "txtStep04"
        Me.txtStep04.Size = New System.Drawing.Size(64, 19)
        Me.txtStep04.TabIndex = 456
        '
        'txtStep05
        '
        Me.txtStep05.Location = New System.Drawing.Point(242, 238)
        Me.txtStep05.Name = "txtStep05"
        Me.txtStep05.Size = New System.Drawing.Size(64, 19)
        Me.txtStep05.TabIndex = 457
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(96, 220)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(20, 24)
        Me.Label49.TabIndex = 458
        Me.Label49.Text = "~"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.Location = New System.Drawing.Point(96, 244)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(20, 24)
        Me.Label48.TabIndex = 459
        Me.Label48.Text = "~"
        '
        'txtStart06
        '
        Me.txtStart06.Location = New System.Drawing.Point(6, 263)
        Me.txtStart06.Name = "txtStart06"
        Me.txtStart06.Size = New System.Drawing.Size(84, 19)
        Me.txtStart06.TabIndex = 460
        '
        'txtStop06
        '
        Me.txtStop06.Location = New System.Drawing.Point(122, 263)
        Me.txtStop06.Name = "txtStop06"
        Me.txtStop06.Size = New System.Drawing.Size(84, 19)
        Me.txtStop06.TabIndex = 461
        '
        'txtStep06
        '
        Me.txtStep06.Location = New System.Drawing.Point(242, 263)
        Me.txtStep06.Name = "txtStep06"
        Me.txtStep06.Size = New System.Drawing.Size(64, 19)
        Me.txtStep06.TabIndex = 462
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.Location = New System.Drawing.Point(96, 269)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(20, 24)
        Me.Label47.TabIndex = 463
        Me.Label47.Text = "~"
        '
        'txtStart07
        '
        Me.txtStart07.Location = New System.Drawing.Point(6, 288)
        Me.txtStart07.Name = "txtStart07"
        Me.txtStart07.Size = New System.Drawing.Size(84, 19)
        Me.txtStart07.TabIndex = 464
        '
        'txtStop07
        '
        Me.txtStop07.Location = New System.Drawing.Point(122, 288)
        Me.txtStop07.Name = "txtStop07"
        Me.txtStop07.Size = New System.Drawing.Size(84, 19)
        Me.txtStop07.TabIndex = 465
        '
        'txtStep07
        '
        Me.txtStep07.Location = New System.Drawing.Point(242, 288)
        Me.txtStep07.Name = "txtStep07"
        Me.txtStep07.Size = New System.Drawing.Size(64, 19)
        Me.txtStep07.TabIndex = 466
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(96, 294)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(20, 24)
        Me.Label46.TabIndex = 467
        Me.Label46.Text = "~"
        '
        'btnSenseStart
        '
        Me.btnSenseStart.Location = New System.Drawing.Point(782, 495)
        Me.btnSenseStart.Name = "btnSenseStart"
        Me.btnSenseStart.Size = New System.Drawing.Size(75, 28)
        Me.btnSenseStart.TabIndex = 470
        Me.btnSenseStart.Text = "Start"
        Me.btnSenseStart.UseVisualStyleBackColor = True
        '
        'txtRF014arib
        '
        Me.txtRF014arib.Location = New System.Drawing.Point(810, 619)
        Me.txtRF014arib.Name = "txtRF014arib"
        Me.txtRF014arib.ReadOnly = True
        Me.txtRF014arib.Size = New System.Drawing.Size(56, 19)
        Me.txtRF014arib.TabIndex = 469
        Me.txtRF014arib.Visible = False
        '
        'chkX100berQPSK
        '
        Me.chkX100berQPSK.AutoSize = True
        Me.chkX100berQPSK.Location = New System.Drawing.Point(934, 622)
        Me.chkX100berQPSK.Name = "chkX100berQPSK"
        Me.chkX100berQPSK.Size = New System.Drawing.Size(53, 16)
        Me.chkX100berQPSK.TabIndex = 468
        Me.chkX100berQPSK.Text = "QPSK"
        Me.chkX100berQPSK.UseVisualStyleBackColor = True
        Me.chkX100berQPSK.Visible = False
        '
        'txtX100ber
        '
        Me.txtX100ber.Location = New System.Drawing.Point(872, 619)
        Me.txtX100ber.Name = "txtX100ber"
        Me.txtX100ber.Size = New System.Drawing.Size(56, 19)
        Me.txtX100ber.TabIndex = 451
        Me.txtX100ber.Visible = False
        '
        'btnX100ber
        '
        Me.btnX100ber.Location = New System.Drawing.Point(720, 619)
        Me.btnX100ber.Name = "btnX100ber"
        Me.btnX100ber.Size = New System.Drawing.Size(84, 20)
        Me.btnX100ber.TabIndex = 450
        Me.btnX100ber.Text = "BER"
        Me.btnX100ber.UseVisualStyleBackColor = True
        Me.btnX100ber.Visible = False
        '
        'Label798
        '
        Me.Label798.AutoSize = True
        Me.Label798.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label798.Location = New System.Drawing.Point(529, 383)
        Me.Label798.Name = "Label798"
        Me.Label798.Size = New System.Drawing.Size(53, 12)
        Me.Label798.TabIndex = 449
        Me.Label798.Text = "SG QPSK"
        '
        'txtSGlvQPSK
        '
        Me.txtSGlvQPSK.Location = New System.Drawing.Point(588, 378)
        Me.txtSGlvQPSK.Name = "txtSGlvQPSK"
        Me.txtSGlvQPSK.Size = New System.Drawing.Size(64, 19)
        Me.txtSGlvQPSK.TabIndex = 448
        Me.txtSGlvQPSK.Text = "-7"
        '
        'txtSenseNowFreq
        '
        Me.txtSenseNowFreq.Enabled = False
        Me.txtSenseNowFreq.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSenseNowFreq.Location = New System.Drawing.Point(699, 440)
        Me.txtSenseNowFreq.Name = "txtSenseNowFreq"
        Me.txtSenseNowFreq.Size = New System.Drawing.Size(270, 39)
        Me.txtSenseNowFreq.TabIndex = 447
        '
        'btnlSaveFileSelect
        '
        Me.btnlSaveFileSelect.Location = New System.Drawing.Point(471, 537)
        Me.btnlSaveFileSelect.Name = "btnlSaveFileSelect"
        Me.btnlSaveFileSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnlSaveFileSelect.TabIndex = 446
        Me.btnlSaveFileSelect.Text = "File"
        Me.btnlSaveFileSelect.UseVisualStyleBackColor = True
        '
        'txtSaveFileName
        '
        Me.txtSaveFileName.AllowDrop = True
        Me.txtSaveFileName.Location = New System.Drawing.Point(552, 539)
        Me.txtSaveFileName.Name = "txtSaveFileName"
        Me.txtSaveFileName.ReadOnly = True
        Me.txtSaveFileName.Size = New System.Drawing.Size(431, 19)
        Me.txtSaveFileName.TabIndex = 445
        '
        'TabPageX100adjust
        '
        Me.TabPageX100adjust.Controls.Add(Me.lblTestFreqWFM)
        Me.TabPageX100adjust.Controls.Add(Me.txtTestFreqWFM)
        Me.TabPageX100adjust.Controls.Add(Me.GroupBox20)
        Me.TabPageX100adjust.Controls.Add(Me.btnFromRadioToMe)
        Me.TabPageX100adjust.Controls.Add(Me.btnSaveCheckedItemX100)
        Me.TabPageX100adjust.Controls.Add(Me.btnReadSaveX100)
        Me.TabPageX100adjust.Controls.Add(Me.GroupBox19)
        Me.TabPageX100adjust.Controls.Add(Me.GroupBox18)
        Me.TabPageX100adjust.Controls.Add(Me.btnSaveX100)
        Me.TabPageX100adjust.Controls.Add(Me.lblTestElapsedTime)
        Me.TabPageX100adjust.Controls.Add(Me.GroupBox17)
        Me.TabPageX100adjust.Controls.Add(Me.btnAllBlack2)
        Me.TabPageX100adjust.Controls.Add(Me.chkX100adjAndTest)
        Me.TabPageX100adjust.Controls.Add(Me.btnClearX100test)
        Me.TabPageX100adjust.Controls.Add(Me.btnExitFact2)
        Me.TabPageX100adjust.Location = New System.Drawing.Point(4, 22)
        Me.TabPageX100adjust.Name = "TabPageX100adjust"
        Me.TabPageX100adjust.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageX100adjust.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageX100adjust.TabIndex = 11
        Me.TabPageX100adjust.Text = "X100 adjust"
        Me.TabPageX100adjust.UseVisualStyleBackColor = True
        '
        'lblTestFreqWFM
        '
        Me.lblTestFreqWFM.AutoSize = True
        Me.lblTestFreqWFM.Location = New System.Drawing.Point(239, 517)
        Me.lblTestFreqWFM.Name = "lblTestFreqWFM"
        Me.lblTestFreqWFM.Size = New System.Drawing.Size(30, 12)
        Me.lblTestFreqWFM.TabIndex = 545
        Me.lblTestFreqWFM.Text = "WFM"
        '
        'txtTestFreqWFM
        '
        Me.txtTestFreqWFM.Enabled = False
        Me.txtTestFreqWFM.Location = New System.Drawing.Point(275, 514)
        Me.txtTestFreqWFM.Name = "txtTestFreqWFM"
        Me.txtTestFreqWFM.Size = New System.Drawing.Size(44, 19)
        Me.txtTestFreqWFM.TabIndex = 544
        Me.txtTestFreqWFM.Text = "83.5"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.TextBox11)
        Me.GroupBox20.Controls.Add(Me.TextBox12)
        Me.GroupBox20.Controls.Add(Me.TextBox7)
        Me.GroupBox20.Controls.Add(Me.TextBox8)
        Me.GroupBox20.Controls.Add(Me.TextBox9)
        Me.GroupBox20.Controls.Add(Me.TextBox10)
        Me.GroupBox20.Controls.Add(Me.TextBox5)
        Me.GroupBox20.Controls.Add(Me.TextBox6)
        Me.GroupBox20.Controls.Add(Me.TextBox4)
        Me.GroupBox20.Controls.Add(Me.TextBox3)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M9)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M8)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M7)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M6)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M5)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M4)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M3)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M2)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M1)
        Me.GroupBox20.Controls.Add(Me.chkAdjB3M0)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M9)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M8)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M7)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M6)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M5)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M4)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M3)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M2)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M1)
        Me.GroupBox20.Controls.Add(Me.chkAdjB2M0)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M9)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M8)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M7)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M6)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M5)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M4)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M3)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M2)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M1)
        Me.GroupBox20.Controls.Add(Me.chkAdjB1M0)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M9)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M8)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M7)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M6)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M5)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M4)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M3)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M2)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M1)
        Me.GroupBox20.Controls.Add(Me.chkAdjB4M0)
        Me.GroupBox20.Controls.Add(Me.chkSql32GetEnable)
        Me.GroupBox20.Controls.Add(Me.btnAdjustX100)
        Me.GroupBox20.Controls.Add(Me.btnCheckX100adj)
        Me.GroupBox20.Controls.Add(Me.Label89)
        Me.GroupBox20.Controls.Add(Me.txtAdjSGsmt14)
        Me.GroupBox20.Controls.Add(Me.txtAdjSGsmt1)
        Me.GroupBox20.Controls.Add(Me.txtAdjSGsql32)
        Me.GroupBox20.Controls.Add(Me.txtAdjSGsql1)
        Me.GroupBox20.Controls.Add(Me.Label90)
        Me.GroupBox20.Controls.Add(Me.Label91)
        Me.GroupBox20.Controls.Add(Me.Label92)
        Me.GroupBox20.Location = New System.Drawing.Point(6, 63)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(441, 344)
        Me.GroupBox20.TabIndex = 291
        Me.GroupBox20.TabStop = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(82, 312)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(47, 19)
        Me.TextBox11.TabIndex = 595
        Me.TextBox11.Text = "OFF"
        Me.TextBox11.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(82, 290)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(47, 19)
        Me.TextBox12.TabIndex = 594
        Me.TextBox12.Text = "OFF"
        Me.TextBox12.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(82, 268)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(47, 19)
        Me.TextBox7.TabIndex = 593
        Me.TextBox7.Text = "OFF"
        Me.TextBox7.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(82, 246)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(47, 19)
        Me.TextBox8.TabIndex = 592
        Me.TextBox8.Text = "OFF"
        Me.TextBox8.Visible = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(82, 224)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(47, 19)
        Me.TextBox9.TabIndex = 591
        Me.TextBox9.Text = "OFF"
        Me.TextBox9.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(82, 202)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(47, 19)
        Me.TextBox10.TabIndex = 590
        Me.TextBox10.Text = "OFF"
        Me.TextBox10.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(82, 181)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(47, 19)
        Me.TextBox5.TabIndex = 589
        Me.TextBox5.Text = "OFF"
        Me.TextBox5.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(82, 159)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(47, 19)
        Me.TextBox6.TabIndex = 588
        Me.TextBox6.Text = "OFF"
        Me.TextBox6.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(82, 137)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(47, 19)
        Me.TextBox4.TabIndex = 587
        Me.TextBox4.Text = "OFF"
        Me.TextBox4.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(82, 115)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(47, 19)
        Me.TextBox3.TabIndex = 585
        Me.TextBox3.Text = "OFF"
        Me.TextBox3.Visible = False
        '
        'chkAdjB3M9
        '
        Me.chkAdjB3M9.AutoSize = True
        Me.chkAdjB3M9.Location = New System.Drawing.Point(227, 314)
        Me.chkAdjB3M9.Name = "chkAdjB3M9"
        Me.chkAdjB3M9.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M9.TabIndex = 584
        Me.chkAdjB3M9.Text = "B3"
        Me.chkAdjB3M9.UseVisualStyleBackColor = True
        '
        'chkAdjB3M8
        '
        Me.chkAdjB3M8.AutoSize = True
        Me.chkAdjB3M8.Location = New System.Drawing.Point(227, 292)
        Me.chkAdjB3M8.Name = "chkAdjB3M8"
        Me.chkAdjB3M8.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M8.TabIndex = 583
        Me.chkAdjB3M8.Text = "B3"
        Me.chkAdjB3M8.UseVisualStyleBackColor = True
        '
        'chkAdjB3M7
        '
        Me.chkAdjB3M7.AutoSize = True
        Me.chkAdjB3M7.Location = New System.Drawing.Point(227, 270)
        Me.chkAdjB3M7.Name = "chkAdjB3M7"
        Me.chkAdjB3M7.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M7.TabIndex = 582
        Me.chkAdjB3M7.Text = "B3"
        Me.chkAdjB3M7.UseVisualStyleBackColor = True
        '
        'chkAdjB3M6
        '
        Me.chkAdjB3M6.AutoSize = True
        Me.chkAdjB3M6.Location = New System.Drawing.Point(227, 248)
        Me.chkAdjB3M6.Name = "chkAdjB3M6"
        Me.chkAdjB3M6.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M6.TabIndex = 581
        Me.chkAdjB3M6.Text = "B3"
        Me.chkAdjB3M6.UseVisualStyleBackColor = True
        '
        'chkAdjB3M5
        '
        Me.chkAdjB3M5.AutoSize = True
        Me.chkAdjB3M5.Location = New System.Drawing.Point(227, 226)
        Me.chkAdjB3M5.Name = "chkAdjB3M5"
        Me.chkAdjB3M5.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M5.TabIndex = 580
        Me.chkAdjB3M5.Text = "B3"
        Me.chkAdjB3M5.UseVisualStyleBackColor = True
        '
        'chkAdjB3M4
        '
        Me.chkAdjB3M4.AutoSize = True
        Me.chkAdjB3M4.Location = New System.Drawing.Point(227, 204)
        Me.chkAdjB3M4.Name = "chkAdjB3M4"
        Me.chkAdjB3M4.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M4.TabIndex = 579
        Me.chkAdjB3M4.Text = "B3"
        Me.chkAdjB3M4.UseVisualStyleBackColor = True
        '
        'chkAdjB3M3
        '
        Me.chkAdjB3M3.AutoSize = True
        Me.chkAdjB3M3.Location = New System.Drawing.Point(227, 182)
        Me.chkAdjB3M3.Name = "chkAdjB3M3"
        Me.chkAdjB3M3.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M3.TabIndex = 578
        Me.chkAdjB3M3.Text = "B3"
        Me.chkAdjB3M3.UseVisualStyleBackColor = True
        '
        'chkAdjB3M2
        '
        Me.chkAdjB3M2.AutoSize = True
        Me.chkAdjB3M2.Location = New System.Drawing.Point(227, 160)
        Me.chkAdjB3M2.Name = "chkAdjB3M2"
        Me.chkAdjB3M2.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M2.TabIndex = 577
        Me.chkAdjB3M2.Text = "B3"
        Me.chkAdjB3M2.UseVisualStyleBackColor = True
        '
        'chkAdjB3M1
        '
        Me.chkAdjB3M1.AutoSize = True
        Me.chkAdjB3M1.Location = New System.Drawing.Point(227, 138)
        Me.chkAdjB3M1.Name = "chkAdjB3M1"
        Me.chkAdjB3M1.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M1.TabIndex = 576
        Me.chkAdjB3M1.Text = "B3"
        Me.chkAdjB3M1.UseVisualStyleBackColor = True
        '
        'chkAdjB3M0
        '
        Me.chkAdjB3M0.AutoSize = True
        Me.chkAdjB3M0.Location = New System.Drawing.Point(227, 116)
        Me.chkAdjB3M0.Name = "chkAdjB3M0"
        Me.chkAdjB3M0.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB3M0.TabIndex = 575
        Me.chkAdjB3M0.Text = "B3"
        Me.chkAdjB3M0.UseVisualStyleBackColor = True
        '
        'chkAdjB2M9
        '
        Me.chkAdjB2M9.AutoSize = True
        Me.chkAdjB2M9.Location = New System.Drawing.Point(183, 314)
        Me.chkAdjB2M9.Name = "chkAdjB2M9"
        Me.chkAdjB2M9.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M9.TabIndex = 574
        Me.chkAdjB2M9.Text = "B2"
        Me.chkAdjB2M9.UseVisualStyleBackColor = True
        '
        'chkAdjB2M8
        '
        Me.chkAdjB2M8.AutoSize = True
        Me.chkAdjB2M8.Location = New System.Drawing.Point(183, 292)
        Me.chkAdjB2M8.Name = "chkAdjB2M8"
        Me.chkAdjB2M8.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M8.TabIndex = 573
        Me.chkAdjB2M8.Text = "B2"
        Me.chkAdjB2M8.UseVisualStyleBackColor = True
        '
        'chkAdjB2M7
        '
        Me.chkAdjB2M7.AutoSize = True
        Me.chkAdjB2M7.Location = New System.Drawing.Point(183, 270)
        Me.chkAdjB2M7.Name = "chkAdjB2M7"
        Me.chkAdjB2M7.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M7.TabIndex = 572
        Me.chkAdjB2M7.Text = "B2"
        Me.chkAdjB2M7.UseVisualStyleBackColor = True
        '
        'chkAdjB2M6
        '
        Me.chkAdjB2M6.AutoSize = True
        Me.chkAdjB2M6.Location = New System.Drawing.Point(183, 248)
        Me.chkAdjB2M6.Name = "chkAdjB2M6"
        Me.chkAdjB2M6.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M6.TabIndex = 571
        Me.chkAdjB2M6.Text = "B2"
        Me.chkAdjB2M6.UseVisualStyleBackColor = True
        '
        'chkAdjB2M5
        '
        Me.chkAdjB2M5.AutoSize = True
        Me.chkAdjB2M5.Location = New System.Drawing.Point(183, 226)
        Me.chkAdjB2M5.Name = "chkAdjB2M5"
        Me.chkAdjB2M5.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M5.TabIndex = 570
        Me.chkAdjB2M5.Text = "B2"
        Me.chkAdjB2M5.UseVisualStyleBackColor = True
        '
        'chkAdjB2M4
        '
        Me.chkAdjB2M4.AutoSize = True
        Me.chkAdjB2M4.Location = New System.Drawing.Point(183, 204)
        Me.chkAdjB2M4.Name = "chkAdjB2M4"
        Me.chkAdjB2M4.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M4.TabIndex = 569
        Me.chkAdjB2M4.Text = "B2"
        Me.chkAdjB2M4.UseVisualStyleBackColor = True
        '
        'chkAdjB2M3
        '
        Me.chkAdjB2M3.AutoSize = True
        Me.chkAdjB2M3.Location = New System.Drawing.Point(183, 182)
        Me.chkAdjB2M3.Name = "chkAdjB2M3"
        Me.chkAdjB2M3.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M3.TabIndex = 568
        Me.chkAdjB2M3.Text = "B2"
        Me.chkAdjB2M3.UseVisualStyleBackColor = True
        '
        'chkAdjB2M2
        '
        Me.chkAdjB2M2.AutoSize = True
        Me.chkAdjB2M2.Location = New System.Drawing.Point(183, 160)
        Me.chkAdjB2M2.Name = "chkAdjB2M2"
        Me.chkAdjB2M2.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M2.TabIndex = 567
        Me.chkAdjB2M2.Text = "B2"
        Me.chkAdjB2M2.UseVisualStyleBackColor = True
        '
        'chkAdjB2M1
        '
        Me.chkAdjB2M1.AutoSize = True
        Me.chkAdjB2M1.Location = New System.Drawing.Point(183, 138)
        Me.chkAdjB2M1.Name = "chkAdjB2M1"
        Me.chkAdjB2M1.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M1.TabIndex = 566
        Me.chkAdjB2M1.Text = "B2"
        Me.chkAdjB2M1.UseVisualStyleBackColor = True
        '
        'chkAdjB2M0
        '
        Me.chkAdjB2M0.AutoSize = True
        Me.chkAdjB2M0.Location = New System.Drawing.Point(183, 116)
        Me.chkAdjB2M0.Name = "chkAdjB2M0"
        Me.chkAdjB2M0.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB2M0.TabIndex = 565
        Me.chkAdjB2M0.Text = "B2"
        Me.chkAdjB2M0.UseVisualStyleBackColor = True
        '
        'chkAdjB1M9
        '
        Me.chkAdjB1M9.AutoSize = True
        Me.chkAdjB1M9.Location = New System.Drawing.Point(139, 314)
        Me.chkAdjB1M9.Name = "chkAdjB1M9"
        Me.chkAdjB1M9.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M9.TabIndex = 564
        Me.chkAdjB1M9.Text = "B1"
        Me.chkAdjB1M9.UseVisualStyleBackColor = True
        '
        'chkAdjB1M8
        '
        Me.chkAdjB1M8.AutoSize = True
        Me.chkAdjB1M8.Location = New System.Drawing.Point(139, 292)
        Me.chkAdjB1M8.Name = "chkAdjB1M8"
        Me.chkAdjB1M8.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M8.TabIndex = 563
        Me.chkAdjB1M8.Text = "B1"
        Me.chkAdjB1M8.UseVisualStyleBackColor = True
        '
        'chkAdjB1M7
        '
        Me.chkAdjB1M7.AutoSize = True
        Me.chkAdjB1M7.Location = New System.Drawing.Point(139, 270)
        Me.chkAdjB1M7.Name = "chkAdjB1M7"
        Me.chkAdjB1M7.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M7.TabIndex = 562
        Me.chkAdjB1M7.Text = "B1"
        Me.chkAdjB1M7.UseVisualStyleBackColor = True
        '
        'chkAdjB1M6
        '
        Me.chkAdjB1M6.AutoSize = True
        Me.chkAdjB1M6.Location = New System.Drawing.Point(139, 248)
        Me.chkAdjB1M6.Name = "chkAdjB1M6"
        Me.chkAdjB1M6.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M6.TabIndex = 561
        Me.chkAdjB1M6.Text = "B1"
        Me.chkAdjB1M6.UseVisualStyleBackColor = True
        '
        'chkAdjB1M5
        '
        Me.chkAdjB1M5.AutoSize = True
        Me.chkAdjB1M5.Location = New System.Drawing.Point(139, 226)
        Me.chkAdjB1M5.Name = "chkAdjB1M5"
        Me.chkAdjB1M5.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M5.TabIndex = 560
        Me.chkAdjB1M5.Text = "B1"
        Me.chkAdjB1M5.UseVisualStyleBackColor = True
        '
        'chkAdjB1M4
        '
        Me.chkAdjB1M4.AutoSize = True
        Me.chkAdjB1M4.Location = New System.Drawing.Point(139, 204)
        Me.chkAdjB1M4.Name = "chkAdjB1M4"
        Me.chkAdjB1M4.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M4.TabIndex = 559
        Me.chkAdjB1M4.Text = "B1"
        Me.chkAdjB1M4.UseVisualStyleBackColor = True
        '
        'chkAdjB1M3
        '
        Me.chkAdjB1M3.AutoSize = True
        Me.chkAdjB1M3.Location = New System.Drawing.Point(139, 182)
        Me.chkAdjB1M3.Name = "chkAdjB1M3"
        Me.chkAdjB1M3.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M3.TabIndex = 558
        Me.chkAdjB1M3.Text = "B1"
        Me.chkAdjB1M3.UseVisualStyleBackColor = True
        '
        'chkAdjB1M2
        '
        Me.chkAdjB1M2.AutoSize = True
        Me.chkAdjB1M2.Location = New System.Drawing.Point(139, 160)
        Me.chkAdjB1M2.Name = "chkAdjB1M2"
        Me.chkAdjB1M2.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M2.TabIndex = 557
        Me.chkAdjB1M2.Text = "B1"
        Me.chkAdjB1M2.UseVisualStyleBackColor = True
        '
        'chkAdjB1M1
        '
        Me.chkAdjB1M1.AutoSize = True
        Me.chkAdjB1M1.Location = New System.Drawing.Point(139, 138)
        Me.chkAdjB1M1.Name = "chkAdjB1M1"
        Me.chkAdjB1M1.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M1.TabIndex = 556
        Me.chkAdjB1M1.Text = "B1"
        Me.chkAdjB1M1.UseVisualStyleBackColor = True
        '
        'chkAdjB1M0
        '
        Me.chkAdjB1M0.AutoSize = True
        Me.chkAdjB1M0.Location = New System.Drawing.Point(139, 116)
        Me.chkAdjB1M0.Name = "chkAdjB1M0"
        Me.chkAdjB1M0.Size = New System.Drawing.Size(38, 16)
        Me.chkAdjB1M0.TabIndex = 555
        Me.chkAdjB1M0.Text = "B1"
        Me.chkAdjB1M0.UseVisualStyleBackColor = True
        '
        'chkAdjB4M9
        '
        Me.chkAdjB4M9.AutoSize = True
        Me.chkAdjB4M9.Location = New System.Drawing.Point(271, 314)
        Me.chkAdjB4M9.Name = "chkAdjB4M9"
        Me.chkAdjB4M9.Size = New System.Drawing.Size(65, 16)
        Me.chkAdjB4M9.TabIndex = 554
        Me.chkAdjB4M9.Text = "B4(T61)"
        Me.chkAdjB4M9.UseVisualStyleBackColor = True
        '
        'chkAdjB4M8
        '
        Me.chkAdjB4M8.AutoSize = True
        Me.chkAdjB4M8.Location = New System.Drawing.Point(271, 292)
        Me.chkAdjB4M8.Name = "chkAdjB4M8"
        Me.chkAdjB4M8.Size = New System.Drawing.Size(129, 16)
        Me.chkAdjB4M8.TabIndex = 553
        Me.chkAdjB4M8.Text = "B4(DSTAR/ACARS)"
        Me.chkAdjB4M8.UseVisualStyleBackColor = True
        '
        'chkAdjB4M7
        '
        Me.chkAdjB4M7.AutoSize = True
        Me.chkAdjB4M7.Location = New System.Drawing.Point(271, 270)
        Me.chkAdjB4M7.Name = "chkAdjB4M7"
        Me.chkAdjB4M7.Size = New System.Drawing.Size(151, 16)
        Me.chkAdjB4M7.TabIndex = 552
        Me.chkAdjB4M7.Text = "B4(98/102/ICDU/dPMR)"
        Me.chkAdjB4M7.UseVisualStyleBackColor = True
        '
        'chkAdjB4M6
        '
        Me.chkAdjB4M6.AutoSize = True
        Me.chkAdjB4M6.Location = New System.Drawing.Point(271, 248)
        Me.chkAdjB4M6.Name = "chkAdjB4M6"
        Me.chkAdjB4M6.Size = New System.Drawing.Size(107, 16)
        Me.chkAdjB4M6.TabIndex = 551
        Me.chkAdjB4M6.Text = "B4(NAM/12k_N)"
        Me.chkAdjB4M6.UseVisualStyleBackColor = True
        '
        'chkAdjB4M5
        '
        Me.chkAdjB4M5.AutoSize = True
        Me.chkAdjB4M5.Location = New System.Drawing.Point(271, 226)
        Me.chkAdjB4M5.Name = "chkAdjB4M5"
        Me.chkAdjB4M5.Size = New System.Drawing.Size(63, 16)
        Me.chkAdjB4M5.TabIndex = 550
        Me.chkAdjB4M5.Text = "B4(AM)"
        Me.chkAdjB4M5.UseVisualStyleBackColor = True
        '
        'chkAdjB4M4
        '
        Me.chkAdjB4M4.AutoSize = True
        Me.chkAdjB4M4.Location = New System.Drawing.Point(271, 204)
        Me.chkAdjB4M4.Name = "chkAdjB4M4"
        Me.chkAdjB4M4.Size = New System.Drawing.Size(70, 16)
        Me.chkAdjB4M4.TabIndex = 549
        Me.chkAdjB4M4.Text = "B4(NFM)"
        Me.chkAdjB4M4.UseVisualStyleBackColor = True
        '
        'chkAdjB4M3
        '
        Me.chkAdjB4M3.AutoSize = True
        Me.chkAdjB4M3.Location = New System.Drawing.Point(271, 182)
        Me.chkAdjB4M3.Name = "chkAdjB4M3"
        Me.chkAdjB4M3.Size = New System.Drawing.Size(77, 16)
        Me.chkAdjB4M3.TabIndex = 548
        Me.chkAdjB4M3.Text = "B4(12k_W)"
        Me.chkAdjB4M3.UseVisualStyleBackColor = True
        '
        'chkAdjB4M2
        '
        Me.chkAdjB4M2.AutoSize = True
        Me.chkAdjB4M2.Location = New System.Drawing.Point(271, 160)
        Me.chkAdjB4M2.Name = "chkAdjB4M2"
        Me.chkAdjB4M2.Size = New System.Drawing.Size(76, 16)
        Me.chkAdjB4M2.TabIndex = 547
        Me.chkAdjB4M2.Text = "B4(C4FM)"
        Me.chkAdjB4M2.UseVisualStyleBackColor = True
        '
        'chkAdjB4M1
        '
        Me.chkAdjB4M1.AutoSize = True
        Me.chkAdjB4M1.Location = New System.Drawing.Point(271, 138)
        Me.chkAdjB4M1.Name = "chkAdjB4M1"
        Me.chkAdjB4M1.Size = New System.Drawing.Size(147, 16)
        Me.chkAdjB4M1.TabIndex = 546
        Me.chkAdjB4M1.Text = "B4(DMR/AIS/POCSAG)"
        Me.chkAdjB4M1.UseVisualStyleBackColor = True
        '
        'chkAdjB4M0
        '
        Me.chkAdjB4M0.AutoSize = True
        Me.chkAdjB4M0.Location = New System.Drawing.Point(271, 116)
        Me.chkAdjB4M0.Name = "chkAdjB4M0"
        Me.chkAdjB4M0.Size = New System.Drawing.Size(62, 16)
        Me.chkAdjB4M0.TabIndex = 545
        Me.chkAdjB4M0.Text = "B4(FM)"
        Me.chkAdjB4M0.UseVisualStyleBackColor = True
        '
        'chkSql32GetEnable
        '
        Me.chkSql32GetEnable.AutoSize = True
        Me.chkSql32GetEnable.Location = New System.Drawing.Point(111, 75)
        Me.chkSql32GetEnable.Name = "chkSql32GetEnable"
        Me.chkSql32GetEnable.Size = New System.Drawing.Size(130, 16)
        Me.chkSql32GetEnable.TabIndex = 544
        Me.chkSql32GetEnable.Text = "SQL32の方も取り込む"
        Me.chkSql32GetEnable.UseVisualStyleBackColor = True
        Me.chkSql32GetEnable.Visible = False
        '
        'btnAdjustX100
        '
        Me.btnAdjustX100.Location = New System.Drawing.Point(9, 14)
        Me.btnAdjustX100.Name = "btnAdjustX100"
        Me.btnAdjustX100.Size = New System.Drawing.Size(54, 28)
        Me.btnAdjustX100.TabIndex = 289
        Me.btnAdjustX100.Text = "Adjust"
        Me.btnAdjustX100.UseVisualStyleBackColor = True
        '
        'btnCheckX100adj
        '
        Me.btnCheckX100adj.Location = New System.Drawing.Point(23, 75)
        Me.btnCheckX100adj.Name = "btnCheckX100adj"
        Me.btnCheckX100adj.Size = New System.Drawing.Size(64, 23)
        Me.btnCheckX100adj.TabIndex = 291
        Me.btnCheckX100adj.Text = "Check"
        Me.btnCheckX100adj.UseVisualStyleBackColor = True
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(80, 22)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(32, 12)
        Me.Label89.TabIndex = 358
        Me.Label89.Text = "SQL1"
        '
        'txtAdjSGsmt14
        '
        Me.txtAdjSGsmt14.Location = New System.Drawing.Point(238, 41)
        Me.txtAdjSGsmt14.Name = "txtAdjSGsmt14"
        Me.txtAdjSGsmt14.Size = New System.Drawing.Size(47, 19)
        Me.txtAdjSGsmt14.TabIndex = 332
        Me.txtAdjSGsmt14.Text = "20"
        '
        'txtAdjSGsmt1
        '
        Me.txtAdjSGsmt1.Location = New System.Drawing.Point(238, 19)
        Me.txtAdjSGsmt1.Name = "txtAdjSGsmt1"
        Me.txtAdjSGsmt1.Size = New System.Drawing.Size(47, 19)
        Me.txtAdjSGsmt1.TabIndex = 331
        Me.txtAdjSGsmt1.Text = "0"
        '
        'txtAdjSGsql32
        '
        Me.txtAdjSGsql32.Location = New System.Drawing.Point(126, 41)
        Me.txtAdjSGsql32.Name = "txtAdjSGsql32"
        Me.txtAdjSGsql32.Size = New System.Drawing.Size(47, 19)
        Me.txtAdjSGsql32.TabIndex = 330
        '
        'txtAdjSGsql1
        '
        Me.txtAdjSGsql1.Location = New System.Drawing.Point(126, 19)
        Me.txtAdjSGsql1.Name = "txtAdjSGsql1"
        Me.txtAdjSGsql1.Size = New System.Drawing.Size(47, 19)
        Me.txtAdjSGsql1.TabIndex = 329
        Me.txtAdjSGsql1.Text = "OFF"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(80, 44)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(38, 12)
        Me.Label90.TabIndex = 359
        Me.Label90.Text = "SQL32"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(192, 22)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(34, 12)
        Me.Label91.TabIndex = 360
        Me.Label91.Text = "SMT1"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(192, 44)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(40, 12)
        Me.Label92.TabIndex = 361
        Me.Label92.Text = "SMT14"
        '
        'btnFromRadioToMe
        '
        Me.btnFromRadioToMe.Location = New System.Drawing.Point(345, 555)
        Me.btnFromRadioToMe.Name = "btnFromRadioToMe"
        Me.btnFromRadioToMe.Size = New System.Drawing.Size(102, 62)
        Me.btnFromRadioToMe.TabIndex = 543
        Me.btnFromRadioToMe.Text = "From RADIO to ME"
        Me.btnFromRadioToMe.UseVisualStyleBackColor = True
        '
        'btnSaveCheckedItemX100
        '
        Me.btnSaveCheckedItemX100.Location = New System.Drawing.Point(237, 555)
        Me.btnSaveCheckedItemX100.Name = "btnSaveCheckedItemX100"
        Me.btnSaveCheckedItemX100.Size = New System.Drawing.Size(102, 62)
        Me.btnSaveCheckedItemX100.TabIndex = 542
        Me.btnSaveCheckedItemX100.Text = "Write to RADIO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Checked Test" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "item only)"
        Me.btnSaveCheckedItemX100.UseVisualStyleBackColor = True
        '
        'btnReadSaveX100
        '
        Me.btnReadSaveX100.Location = New System.Drawing.Point(129, 557)
        Me.btnReadSaveX100.Name = "btnReadSaveX100"
        Me.btnReadSaveX100.Size = New System.Drawing.Size(102, 58)
        Me.btnReadSaveX100.TabIndex = 541
        Me.btnReadSaveX100.Text = "File Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Radio's ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Test item)"
        Me.btnReadSaveX100.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.chkAdjFreqBand4)
        Me.GroupBox19.Controls.Add(Me.chkAdjFreqBand3)
        Me.GroupBox19.Controls.Add(Me.chkAdjFreqBand2)
        Me.GroupBox19.Controls.Add(Me.chkAdjFreqBand1)
        Me.GroupBox19.Controls.Add(Me.Label96)
        Me.GroupBox19.Controls.Add(Me.txtAdjFreqBand4)
        Me.GroupBox19.Controls.Add(Me.txtAdjFreqBand3)
        Me.GroupBox19.Controls.Add(Me.txtAdjFreqBand2)
        Me.GroupBox19.Controls.Add(Me.txtAdjFreqBand1)
        Me.GroupBox19.Controls.Add(Me.Label95)
        Me.GroupBox19.Controls.Add(Me.Label94)
        Me.GroupBox19.Controls.Add(Me.Label93)
        Me.GroupBox19.Location = New System.Drawing.Point(338, 405)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(109, 135)
        Me.GroupBox19.TabIndex = 537
        Me.GroupBox19.TabStop = False
        '
        'chkAdjFreqBand4
        '
        Me.chkAdjFreqBand4.AutoSize = True
        Me.chkAdjFreqBand4.Checked = True
        Me.chkAdjFreqBand4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdjFreqBand4.Enabled = False
        Me.chkAdjFreqBand4.Location = New System.Drawing.Point(69, 112)
        Me.chkAdjFreqBand4.Name = "chkAdjFreqBand4"
        Me.chkAdjFreqBand4.Size = New System.Drawing.Size(15, 14)
        Me.chkAdjFreqBand4.TabIndex = 539
        Me.chkAdjFreqBand4.UseVisualStyleBackColor = True
        '
        'chkAdjFreqBand3
        '
        Me.chkAdjFreqBand3.AutoSize = True
        Me.chkAdjFreqBand3.Checked = True
        Me.chkAdjFreqBand3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdjFreqBand3.Enabled = False
        Me.chkAdjFreqBand3.Location = New System.Drawing.Point(48, 112)
        Me.chkAdjFreqBand3.Name = "chkAdjFreqBand3"
        Me.chkAdjFreqBand3.Size = New System.Drawing.Size(15, 14)
        Me.chkAdjFreqBand3.TabIndex = 538
        Me.chkAdjFreqBand3.UseVisualStyleBackColor = True
        '
        'chkAdjFreqBand2
        '
        Me.chkAdjFreqBand2.AutoSize = True
        Me.chkAdjFreqBand2.Checked = True
        Me.chkAdjFreqBand2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdjFreqBand2.Enabled = False
        Me.chkAdjFreqBand2.Location = New System.Drawing.Point(27, 112)
        Me.chkAdjFreqBand2.Name = "chkAdjFreqBand2"
        Me.chkAdjFreqBand2.Size = New System.Drawing.Size(15, 14)
        Me.chkAdjFreqBand2.TabIndex = 537
        Me.chkAdjFreqBand2.UseVisualStyleBackColor = True
        '
        'chkAdjFreqBand1
        '
        Me.chkAdjFreqBand1.AutoSize = True
        Me.chkAdjFreqBand1.Checked = True
        Me.chkAdjFreqBand1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAdjFreqBand1.Enabled = False
        Me.chkAdjFreqBand1.Location = New System.Drawing.Point(6, 112)
        Me.chkAdjFreqBand1.Name = "chkAdjFreqBand1"
        Me.chkAdjFreqBand1.Size = New System.Drawing.Size(15, 14)
        Me.chkAdjFreqBand1.TabIndex = 536
        Me.chkAdjFreqBand1.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(6, 23)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(43, 12)
        Me.Label96.TabIndex = 362
        Me.Label96.Text = "BAND1"
        '
        'txtAdjFreqBand4
        '
        Me.txtAdjFreqBand4.Location = New System.Drawing.Point(55, 89)
        Me.txtAdjFreqBand4.Name = "txtAdjFreqBand4"
        Me.txtAdjFreqBand4.Size = New System.Drawing.Size(44, 19)
        Me.txtAdjFreqBand4.TabIndex = 336
        Me.txtAdjFreqBand4.Text = "450.1"
        '
        'txtAdjFreqBand3
        '
        Me.txtAdjFreqBand3.Location = New System.Drawing.Point(55, 67)
        Me.txtAdjFreqBand3.Name = "txtAdjFreqBand3"
        Me.txtAdjFreqBand3.Size = New System.Drawing.Size(44, 19)
        Me.txtAdjFreqBand3.TabIndex = 335
        Me.txtAdjFreqBand3.Text = "180.1"
        '
        'txtAdjFreqBand2
        '
        Me.txtAdjFreqBand2.Location = New System.Drawing.Point(55, 42)
        Me.txtAdjFreqBand2.Name = "txtAdjFreqBand2"
        Me.txtAdjFreqBand2.Size = New System.Drawing.Size(44, 19)
        Me.txtAdjFreqBand2.TabIndex = 334
        Me.txtAdjFreqBand2.Text = "140.1"
        '
        'txtAdjFreqBand1
        '
        Me.txtAdjFreqBand1.Location = New System.Drawing.Point(55, 20)
        Me.txtAdjFreqBand1.Name = "txtAdjFreqBand1"
        Me.txtAdjFreqBand1.Size = New System.Drawing.Size(44, 19)
        Me.txtAdjFreqBand1.TabIndex = 333
        Me.txtAdjFreqBand1.Text = "60.1"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(6, 45)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(43, 12)
        Me.Label95.TabIndex = 363
        Me.Label95.Text = "BAND2"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(6, 70)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(43, 12)
        Me.Label94.TabIndex = 364
        Me.Label94.Text = "BAND3"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(6, 92)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(43, 12)
        Me.Label93.TabIndex = 365
        Me.Label93.Text = "BAND4"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.btnCopyTestResult)
        Me.GroupBox18.Controls.Add(Me.btnEarAnt)
        Me.GroupBox18.Controls.Add(Me.btnX100buttonEnable)
        Me.GroupBox18.Controls.Add(Me.btnDebugX100)
        Me.GroupBox18.Controls.Add(Me.btnX100factAbort)
        Me.GroupBox18.Location = New System.Drawing.Point(11, 412)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(213, 125)
        Me.GroupBox18.TabIndex = 536
        Me.GroupBox18.TabStop = False
        '
        'btnCopyTestResult
        '
        Me.btnCopyTestResult.BackColor = System.Drawing.Color.Transparent
        Me.btnCopyTestResult.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCopyTestResult.Location = New System.Drawing.Point(6, 16)
        Me.btnCopyTestResult.Name = "btnCopyTestResult"
        Me.btnCopyTestResult.Size = New System.Drawing.Size(85, 32)
        Me.btnCopyTestResult.TabIndex = 501
        Me.btnCopyTestResult.Text = "結果のコピー"
        Me.btnCopyTestResult.UseVisualStyleBackColor = False
        '
        'btnEarAnt
        '
        Me.btnEarAnt.Location = New System.Drawing.Point(73, 54)
        Me.btnEarAnt.Name = "btnEarAnt"
        Me.btnEarAnt.Size = New System.Drawing.Size(61, 23)
        Me.btnEarAnt.TabIndex = 506
        Me.btnEarAnt.Text = "Ear-Ant"
        Me.btnEarAnt.UseVisualStyleBackColor = True
        Me.btnEarAnt.Visible = False
        '
        'btnX100buttonEnable
        '
        Me.btnX100buttonEnable.Location = New System.Drawing.Point(164, 83)
        Me.btnX100buttonEnable.Name = "btnX100buttonEnable"
        Me.btnX100buttonEnable.Size = New System.Drawing.Size(32, 23)
        Me.btnX100buttonEnable.TabIndex = 535
        Me.btnX100buttonEnable.Text = "釦"
        Me.btnX100buttonEnable.UseVisualStyleBackColor = True
        '
        'btnDebugX100
        '
        Me.btnDebugX100.Location = New System.Drawing.Point(97, 83)
        Me.btnDebugX100.Name = "btnDebugX100"
        Me.btnDebugX100.Size = New System.Drawing.Size(61, 23)
        Me.btnDebugX100.TabIndex = 533
        Me.btnDebugX100.Text = "Debug"
        Me.btnDebugX100.UseVisualStyleBackColor = True
        Me.btnDebugX100.Visible = False
        '
        'btnX100factAbort
        '
        Me.btnX100factAbort.Enabled = False
        Me.btnX100factAbort.Location = New System.Drawing.Point(97, 19)
        Me.btnX100factAbort.Name = "btnX100factAbort"
        Me.btnX100factAbort.Size = New System.Drawing.Size(75, 28)
        Me.btnX100factAbort.TabIndex = 532
        Me.btnX100factAbort.Text = "Abort"
        Me.btnX100factAbort.UseVisualStyleBackColor = True
        '
        'btnSaveX100
        '
        Me.btnSaveX100.Location = New System.Drawing.Point(21, 555)
        Me.btnSaveX100.Name = "btnSaveX100"
        Me.btnSaveX100.Size = New System.Drawing.Size(102, 62)
        Me.btnSaveX100.TabIndex = 540
        Me.btnSaveX100.Text = "File Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Utility's ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Test item)"
        Me.btnSaveX100.UseVisualStyleBackColor = True
        '
        'lblTestElapsedTime
        '
        Me.lblTestElapsedTime.AutoSize = True
        Me.lblTestElapsedTime.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTestElapsedTime.Location = New System.Drawing.Point(1042, 14)
        Me.lblTestElapsedTime.Name = "lblTestElapsedTime"
        Me.lblTestElapsedTime.Size = New System.Drawing.Size(143, 24)
        Me.lblTestElapsedTime.TabIndex = 536
        Me.lblTestElapsedTime.Text = "Elapsed Time"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.chkAlertBeepAfterFactTest)
        Me.GroupBox17.Controls.Add(Me.btnTestHowling2)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode9)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode9)
        Me.GroupBox17.Controls.Add(Me.btnDisconnectRF035)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode8)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode8)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode7)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode7)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode6)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode6)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode5)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode5)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode4)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode4)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode3)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode3)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode2)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode2)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode1)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode1)
        Me.GroupBox17.Controls.Add(Me.txtX100smtMode0)
        Me.GroupBox17.Controls.Add(Me.chkX100smtMode0)
        Me.GroupBox17.Controls.Add(Me.txtX100sqlMode9)
        Me.GroupBox17.Controls.Add(Me.chkX100sqlMode9)
        Me.GroupBox17.Controls.Add(Me.txtX100sqlMode8)
        Me.GroupBox17.Controls.Add(Me.chkX100sqlMode8)
        Me.GroupBox17.Controls.Add(Me.txtX100sqlMode7)
        Me.GroupBox17.Controls.Add(Me.chkX100sqlMode7)
        Me.GroupBox17.Controls.Add(Me.txtX100sqlMode6)
        Me.GroupBox17.Controls.Add(Me.chkX100sqlMode6)
        Me.GroupBox17.Controls.Add(Me.txtX100sqlMode5)
        Me.GroupBox17.Controls.Add(Me.chkX100sqlMode5)
    End Sub


End Class
