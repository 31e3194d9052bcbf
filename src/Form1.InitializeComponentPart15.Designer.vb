Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart15()
        Me.txt82adjSqlAm1.Location = New System.Drawing.Point(174, 211)
        Me.txt82adjSqlAm1.Name = "txt82adjSqlAm1"
        Me.txt82adjSqlAm1.Size = New System.Drawing.Size(95, 19)
        Me.txt82adjSqlAm1.TabIndex = 538
        Me.btnClear82adj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClear82adj.Location = New System.Drawing.Point(107, 56)
        Me.btnClear82adj.Name = "btnClear82adj"
        Me.btnClear82adj.Size = New System.Drawing.Size(69, 23)
        Me.btnClear82adj.TabIndex = 584
        Me.btnClear82adj.Text = "CLEAR"
        Me.btnClear82adj.UseVisualStyleBackColor = True
        Me.txt82adjSqlAm9.Location = New System.Drawing.Point(174, 236)
        Me.txt82adjSqlAm9.Name = "txt82adjSqlAm9"
        Me.txt82adjSqlAm9.Size = New System.Drawing.Size(95, 19)
        Me.txt82adjSqlAm9.TabIndex = 539
        Me.txt82adjSmtAmL.Location = New System.Drawing.Point(174, 261)
        Me.txt82adjSmtAmL.Name = "txt82adjSmtAmL"
        Me.txt82adjSmtAmL.Size = New System.Drawing.Size(95, 19)
        Me.txt82adjSmtAmL.TabIndex = 540
        Me.txt82adjSmtAmH.Location = New System.Drawing.Point(174, 286)
        Me.txt82adjSmtAmH.Name = "txt82adjSmtAmH"
        Me.txt82adjSmtAmH.Size = New System.Drawing.Size(95, 19)
        Me.txt82adjSmtAmH.TabIndex = 541
        Me.chk82adjSql3H.AutoSize = True
        Me.chk82adjSql3H.Location = New System.Drawing.Point(28, 139)
        Me.chk82adjSql3H.Name = "chk82adjSql3H"
        Me.chk82adjSql3H.Size = New System.Drawing.Size(71, 16)
        Me.chk82adjSql3H.TabIndex = 544
        Me.chk82adjSql3H.Text = "[SQL 3H]"
        Me.chk82adjSql3H.UseVisualStyleBackColor = True
        Me.chk82adjSql3L.AutoSize = True
        Me.chk82adjSql3L.Location = New System.Drawing.Point(28, 114)
        Me.chk82adjSql3L.Name = "chk82adjSql3L"
        Me.chk82adjSql3L.Size = New System.Drawing.Size(69, 16)
        Me.chk82adjSql3L.TabIndex = 543
        Me.chk82adjSql3L.Text = "[SQL 3L]"
        Me.chk82adjSql3L.UseVisualStyleBackColor = True
        Me.chk82adjSmtFmH.AutoSize = True
        Me.chk82adjSmtFmH.Location = New System.Drawing.Point(28, 189)
        Me.chk82adjSmtFmH.Name = "chk82adjSmtFmH"
        Me.chk82adjSmtFmH.Size = New System.Drawing.Size(63, 16)
        Me.chk82adjSmtFmH.TabIndex = 546
        Me.chk82adjSmtFmH.Text = "[S N H]"
        Me.chk82adjSmtFmH.UseVisualStyleBackColor = True
        Me.chk82adjSmFmtL.AutoSize = True
        Me.chk82adjSmFmtL.Location = New System.Drawing.Point(28, 164)
        Me.chk82adjSmFmtL.Name = "chk82adjSmFmtL"
        Me.chk82adjSmFmtL.Size = New System.Drawing.Size(61, 16)
        Me.chk82adjSmFmtL.TabIndex = 545
        Me.chk82adjSmFmtL.Text = "[S N L]"
        Me.chk82adjSmFmtL.UseVisualStyleBackColor = True
        Me.chk82adjSqlAH.AutoSize = True
        Me.chk82adjSqlAH.Location = New System.Drawing.Point(28, 239)
        Me.chk82adjSqlAH.Name = "chk82adjSqlAH"
        Me.chk82adjSqlAH.Size = New System.Drawing.Size(73, 16)
        Me.chk82adjSqlAH.TabIndex = 548
        Me.chk82adjSqlAH.Text = "[SQL AH]"
        Me.chk82adjSqlAH.UseVisualStyleBackColor = True
        Me.chk82adjSqlAL.AutoSize = True
        Me.chk82adjSqlAL.Location = New System.Drawing.Point(28, 214)
        Me.chk82adjSqlAL.Name = "chk82adjSqlAL"
        Me.chk82adjSqlAL.Size = New System.Drawing.Size(71, 16)
        Me.chk82adjSqlAL.TabIndex = 547
        Me.chk82adjSqlAL.Text = "[SQL AL]"
        Me.chk82adjSqlAL.UseVisualStyleBackColor = True
        Me.chk82adjSmtAmH.AutoSize = True
        Me.chk82adjSmtAmH.Location = New System.Drawing.Point(28, 289)
        Me.chk82adjSmtAmH.Name = "chk82adjSmtAmH"
        Me.chk82adjSmtAmH.Size = New System.Drawing.Size(63, 16)
        Me.chk82adjSmtAmH.TabIndex = 550
        Me.chk82adjSmtAmH.Text = "[S A H]"
        Me.chk82adjSmtAmH.UseVisualStyleBackColor = True
        Me.chk82adjSmtAmL.AutoSize = True
        Me.chk82adjSmtAmL.Location = New System.Drawing.Point(28, 264)
        Me.chk82adjSmtAmL.Name = "chk82adjSmtAmL"
        Me.chk82adjSmtAmL.Size = New System.Drawing.Size(61, 16)
        Me.chk82adjSmtAmL.TabIndex = 549
        Me.chk82adjSmtAmL.Text = "[S A L]"
        Me.chk82adjSmtAmL.UseVisualStyleBackColor = True
        Me.txtProgress82.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtProgress82.Location = New System.Drawing.Point(17, 19)
        Me.txtProgress82.Multiline = True
        Me.txtProgress82.Name = "txtProgress82"
        Me.txtProgress82.Size = New System.Drawing.Size(590, 31)
        Me.txtProgress82.TabIndex = 589
        Me.txtRF007serial.Enabled = False
        Me.txtRF007serial.Location = New System.Drawing.Point(883, 60)
        Me.txtRF007serial.Name = "txtRF007serial"
        Me.txtRF007serial.Size = New System.Drawing.Size(100, 19)
        Me.txtRF007serial.TabIndex = 588
        Me.cmdRfConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRfConnect.Location = New System.Drawing.Point(883, 31)
        Me.cmdRfConnect.Name = "cmdRfConnect"
        Me.cmdRfConnect.Size = New System.Drawing.Size(47, 23)
        Me.cmdRfConnect.TabIndex = 533
        Me.cmdRfConnect.Text = "CON"
        Me.cmdRfConnect.UseVisualStyleBackColor = True

        Me.TabPageALT26.Controls.Add(Me.btnSaveCSV26)
        Me.TabPageALT26.Controls.Add(Me.btnFrom26toMe)
        Me.TabPageALT26.Controls.Add(Me.btnSaveCheckedItem26)
        Me.TabPageALT26.Controls.Add(Me.grpAdj26)
        Me.TabPageALT26.Controls.Add(Me.grpTest26)
        Me.TabPageALT26.Location = New System.Drawing.Point(4, 22)
        Me.TabPageALT26.Name = "TabPageALT26"
        Me.TabPageALT26.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageALT26.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageALT26.TabIndex = 16
        Me.TabPageALT26.Text = "XEALT26"
        Me.TabPageALT26.UseVisualStyleBackColor = True
        '
        'btnSaveCSV26
        '
        Me.btnSaveCSV26.Location = New System.Drawing.Point(907, 6)
        Me.btnSaveCSV26.Name = "btnSaveCSV26"
        Me.btnSaveCSV26.Size = New System.Drawing.Size(102, 62)
        Me.btnSaveCSV26.TabIndex = 658
        Me.btnSaveCSV26.Text = "File Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Utility's ALL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Test item)"
        Me.btnSaveCSV26.UseVisualStyleBackColor = True
        '
        'btnFrom26toMe
        '
        Me.btnFrom26toMe.Location = New System.Drawing.Point(1134, 6)
        Me.btnFrom26toMe.Name = "btnFrom26toMe"
        Me.btnFrom26toMe.Size = New System.Drawing.Size(74, 62)
        Me.btnFrom26toMe.TabIndex = 656
        Me.btnFrom26toMe.Text = "From RADIO to ME"
        Me.btnFrom26toMe.UseVisualStyleBackColor = True
        '
        'btnSaveCheckedItem26
        '
        Me.btnSaveCheckedItem26.Location = New System.Drawing.Point(1015, 6)
        Me.btnSaveCheckedItem26.Name = "btnSaveCheckedItem26"
        Me.btnSaveCheckedItem26.Size = New System.Drawing.Size(113, 62)
        Me.btnSaveCheckedItem26.TabIndex = 655
        Me.btnSaveCheckedItem26.Text = "Write to RADIO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " from ME(update checked Test" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "item only)"
        Me.btnSaveCheckedItem26.UseVisualStyleBackColor = True
        '
        'grpAdj26
        '
        Me.grpAdj26.Controls.Add(Me.chkAdj26CS)
        Me.grpAdj26.Controls.Add(Me.txtAdj26CS)
        Me.grpAdj26.Controls.Add(Me.lblNotUseRF014)
        Me.grpAdj26.Controls.Add(Me.lblUseRF014)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Sense2_275)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Sense2_275)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Sense2_265)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Sense2_265)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Sense2_255)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Sense2_255)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Dev192)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Dev192)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Freq192)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Freq192)
        Me.grpAdj26.Controls.Add(Me.txtAdj26FreqOrdinary)
        Me.grpAdj26.Controls.Add(Me.Label142)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Freq275)
        Me.grpAdj26.Controls.Add(Me.Label132)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Freq265)
        Me.grpAdj26.Controls.Add(Me.Label140)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Freq255)
        Me.grpAdj26.Controls.Add(Me.Label141)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Sense1_275)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Sense1_275)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Sense1_265)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Sense1_265)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Sense1_255)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Sense1_255)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Lpow275)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Mpow275)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Hpow275)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Hpow275)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Lpow275)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Mpow275)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Lpow265)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Mpow265)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Hpow265)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Hpow265)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Lpow265)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Mpow265)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Lpow255)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Mpow255)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Hpow255)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Hpow255)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Lpow255)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Mpow255)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Smt21)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Smt212)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Smt212)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Smt21)
        Me.grpAdj26.Controls.Add(Me.btnSel26Adj)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Freq260)
        Me.grpAdj26.Controls.Add(Me.btnAdj26)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Freq260)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Dev260)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Sql1)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Sql9)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Smt1)
        Me.grpAdj26.Controls.Add(Me.chkAdj26Smt3)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Smt3)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Smt1)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Dev260)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Sql9)
        Me.grpAdj26.Controls.Add(Me.txtAdj26Sql1)
        Me.grpAdj26.Location = New System.Drawing.Point(25, 84)
        Me.grpAdj26.Name = "grpAdj26"
        Me.grpAdj26.Size = New System.Drawing.Size(442, 565)
        Me.grpAdj26.TabIndex = 654
        Me.grpAdj26.TabStop = False
        '
        'chkAdj26CS
        '
        Me.chkAdj26CS.AutoSize = True
        Me.chkAdj26CS.Location = New System.Drawing.Point(235, 436)
        Me.chkAdj26CS.Name = "chkAdj26CS"
        Me.chkAdj26CS.Size = New System.Drawing.Size(39, 16)
        Me.chkAdj26CS.TabIndex = 665
        Me.chkAdj26CS.Text = "CS"
        Me.chkAdj26CS.UseVisualStyleBackColor = True
        '
        'txtAdj26CS
        '
        Me.txtAdj26CS.Location = New System.Drawing.Point(328, 432)
        Me.txtAdj26CS.Name = "txtAdj26CS"
        Me.txtAdj26CS.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26CS.TabIndex = 666
        '
        'lblNotUseRF014
        '
        Me.lblNotUseRF014.AutoSize = True
        Me.lblNotUseRF014.Location = New System.Drawing.Point(23, 528)
        Me.lblNotUseRF014.Name = "lblNotUseRF014"
        Me.lblNotUseRF014.Size = New System.Drawing.Size(82, 12)
        Me.lblNotUseRF014.TabIndex = 664
        Me.lblNotUseRF014.Text = "Not use RF014"
        '
        'lblUseRF014
        '
        Me.lblUseRF014.AutoSize = True
        Me.lblUseRF014.Location = New System.Drawing.Point(23, 509)
        Me.lblUseRF014.Name = "lblUseRF014"
        Me.lblUseRF014.Size = New System.Drawing.Size(62, 12)
        Me.lblUseRF014.TabIndex = 663
        Me.lblUseRF014.Text = "Use RF014"
        '
        'txtAdj26Sense2_275
        '
        Me.txtAdj26Sense2_275.Location = New System.Drawing.Point(326, 268)
        Me.txtAdj26Sense2_275.Name = "txtAdj26Sense2_275"
        Me.txtAdj26Sense2_275.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Sense2_275.TabIndex = 662
        '
        'chkAdj26Sense2_275
        '
        Me.chkAdj26Sense2_275.AutoSize = True
        Me.chkAdj26Sense2_275.ForeColor = System.Drawing.Color.Red
        Me.chkAdj26Sense2_275.Location = New System.Drawing.Point(234, 271)
        Me.chkAdj26Sense2_275.Name = "chkAdj26Sense2_275"
        Me.chkAdj26Sense2_275.Size = New System.Drawing.Size(92, 16)
        Me.chkAdj26Sense2_275.TabIndex = 661
        Me.chkAdj26Sense2_275.Text = "275M Sense2"
        Me.chkAdj26Sense2_275.UseVisualStyleBackColor = True
        '
        'txtAdj26Sense2_265
        '
        Me.txtAdj26Sense2_265.Location = New System.Drawing.Point(326, 217)
        Me.txtAdj26Sense2_265.Name = "txtAdj26Sense2_265"
        Me.txtAdj26Sense2_265.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Sense2_265.TabIndex = 660
        '
        'chkAdj26Sense2_265
        '
        Me.chkAdj26Sense2_265.AutoSize = True
        Me.chkAdj26Sense2_265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkAdj26Sense2_265.Location = New System.Drawing.Point(234, 220)
        Me.chkAdj26Sense2_265.Name = "chkAdj26Sense2_265"
        Me.chkAdj26Sense2_265.Size = New System.Drawing.Size(92, 16)
        Me.chkAdj26Sense2_265.TabIndex = 659
        Me.chkAdj26Sense2_265.Text = "265M Sense2"
        Me.chkAdj26Sense2_265.UseVisualStyleBackColor = True
        '
        'txtAdj26Sense2_255
        '
        Me.txtAdj26Sense2_255.Location = New System.Drawing.Point(326, 167)
        Me.txtAdj26Sense2_255.Name = "txtAdj26Sense2_255"
        Me.txtAdj26Sense2_255.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Sense2_255.TabIndex = 658
        '
        'chkAdj26Sense2_255
        '
        Me.chkAdj26Sense2_255.AutoSize = True
        Me.chkAdj26Sense2_255.ForeColor = System.Drawing.Color.Blue
        Me.chkAdj26Sense2_255.Location = New System.Drawing.Point(234, 170)
        Me.chkAdj26Sense2_255.Name = "chkAdj26Sense2_255"
        Me.chkAdj26Sense2_255.Size = New System.Drawing.Size(92, 16)
        Me.chkAdj26Sense2_255.TabIndex = 657
        Me.chkAdj26Sense2_255.Text = "255M Sense2"
        Me.chkAdj26Sense2_255.UseVisualStyleBackColor = True
        '
        'chkAdj26Dev192
        '
        Me.chkAdj26Dev192.AutoSize = True
        Me.chkAdj26Dev192.Location = New System.Drawing.Point(27, 368)
        Me.chkAdj26Dev192.Name = "chkAdj26Dev192"
        Me.chkAdj26Dev192.Size = New System.Drawing.Size(84, 16)
        Me.chkAdj26Dev192.TabIndex = 655
        Me.chkAdj26Dev192.Text = "DEV(19.2M)"
        Me.chkAdj26Dev192.UseVisualStyleBackColor = True
        '
        'txtAdj26Dev192
        '
        Me.txtAdj26Dev192.Location = New System.Drawing.Point(119, 364)
        Me.txtAdj26Dev192.Name = "txtAdj26Dev192"
        Me.txtAdj26Dev192.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Dev192.TabIndex = 656
        '
        'txtAdj26Freq192
        '
        Me.txtAdj26Freq192.Location = New System.Drawing.Point(119, 104)
        Me.txtAdj26Freq192.Name = "txtAdj26Freq192"
        Me.txtAdj26Freq192.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Freq192.TabIndex = 654
        '
        'chkAdj26Freq192
        '
        Me.chkAdj26Freq192.AutoSize = True
        Me.chkAdj26Freq192.Location = New System.Drawing.Point(25, 107)
        Me.chkAdj26Freq192.Name = "chkAdj26Freq192"
        Me.chkAdj26Freq192.Size = New System.Drawing.Size(84, 16)
        Me.chkAdj26Freq192.TabIndex = 653
        Me.chkAdj26Freq192.Text = "Freq(19.2M)"
        Me.chkAdj26Freq192.UseVisualStyleBackColor = True
        '
        'txtAdj26FreqOrdinary
        '
        Me.txtAdj26FreqOrdinary.Location = New System.Drawing.Point(304, 49)
        Me.txtAdj26FreqOrdinary.Name = "txtAdj26FreqOrdinary"
        Me.txtAdj26FreqOrdinary.Size = New System.Drawing.Size(71, 19)
        Me.txtAdj26FreqOrdinary.TabIndex = 651
        Me.txtAdj26FreqOrdinary.Text = "265.00000"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(379, 53)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(27, 12)
        Me.Label142.TabIndex = 652
        Me.Label142.Text = "MHz"
        '
        'txtAdj26Freq275
        '
        Me.txtAdj26Freq275.ForeColor = System.Drawing.Color.Red
        Me.txtAdj26Freq275.Location = New System.Drawing.Point(304, 22)
        Me.txtAdj26Freq275.Name = "txtAdj26Freq275"
        Me.txtAdj26Freq275.Size = New System.Drawing.Size(71, 19)
        Me.txtAdj26Freq275.TabIndex = 649
        Me.txtAdj26Freq275.Text = "275.00000"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.ForeColor = System.Drawing.Color.Red
        Me.Label132.Location = New System.Drawing.Point(379, 25)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(27, 12)
        Me.Label132.TabIndex = 650
        Me.Label132.Text = "MHz"
        '
        'txtAdj26Freq265
        '
        Me.txtAdj26Freq265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdj26Freq265.Location = New System.Drawing.Point(198, 22)
        Me.txtAdj26Freq265.Name = "txtAdj26Freq265"
        Me.txtAdj26Freq265.Size = New System.Drawing.Size(71, 19)
        Me.txtAdj26Freq265.TabIndex = 647
        Me.txtAdj26Freq265.Text = "265.00000"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label140.Location = New System.Drawing.Point(273, 25)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(27, 12)
        Me.Label140.TabIndex = 648
        Me.Label140.Text = "MHz"
        '
        'txtAdj26Freq255
        '
        Me.txtAdj26Freq255.ForeColor = System.Drawing.Color.Blue
        Me.txtAdj26Freq255.Location = New System.Drawing.Point(92, 22)
        Me.txtAdj26Freq255.Name = "txtAdj26Freq255"
        Me.txtAdj26Freq255.Size = New System.Drawing.Size(71, 19)
        Me.txtAdj26Freq255.TabIndex = 645
        Me.txtAdj26Freq255.Text = "255.00000"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.ForeColor = System.Drawing.Color.Blue
        Me.Label141.Location = New System.Drawing.Point(165, 25)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(27, 12)
        Me.Label141.TabIndex = 646
        Me.Label141.Text = "MHz"
        '
        'txtAdj26Sense1_275
        '
        Me.txtAdj26Sense1_275.Location = New System.Drawing.Point(326, 242)
        Me.txtAdj26Sense1_275.Name = "txtAdj26Sense1_275"
        Me.txtAdj26Sense1_275.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Sense1_275.TabIndex = 644
        '
        'chkAdj26Sense1_275
        '
        Me.chkAdj26Sense1_275.AutoSize = True
        Me.chkAdj26Sense1_275.ForeColor = System.Drawing.Color.Red
        Me.chkAdj26Sense1_275.Location = New System.Drawing.Point(234, 245)
        Me.chkAdj26Sense1_275.Name = "chkAdj26Sense1_275"
        Me.chkAdj26Sense1_275.Size = New System.Drawing.Size(92, 16)
        Me.chkAdj26Sense1_275.TabIndex = 643
        Me.chkAdj26Sense1_275.Text = "275M Sense1"
        Me.chkAdj26Sense1_275.UseVisualStyleBackColor = True
        '
        'txtAdj26Sense1_265
        '
        Me.txtAdj26Sense1_265.Location = New System.Drawing.Point(326, 192)
        Me.txtAdj26Sense1_265.Name = "txtAdj26Sense1_265"
        Me.txtAdj26Sense1_265.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Sense1_265.TabIndex = 642
        '
        'chkAdj26Sense1_265
        '
        Me.chkAdj26Sense1_265.AutoSize = True
        Me.chkAdj26Sense1_265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkAdj26Sense1_265.Location = New System.Drawing.Point(234, 195)
        Me.chkAdj26Sense1_265.Name = "chkAdj26Sense1_265"
        Me.chkAdj26Sense1_265.Size = New System.Drawing.Size(92, 16)
        Me.chkAdj26Sense1_265.TabIndex = 641
        Me.chkAdj26Sense1_265.Text = "265M Sense1"
        Me.chkAdj26Sense1_265.UseVisualStyleBackColor = True
        '
        'txtAdj26Sense1_255
        '
        Me.txtAdj26Sense1_255.Location = New System.Drawing.Point(326, 142)
        Me.txtAdj26Sense1_255.Name = "txtAdj26Sense1_255"
        Me.txtAdj26Sense1_255.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Sense1_255.TabIndex = 640
        '
        'chkAdj26Sense1_255
        '
        Me.chkAdj26Sense1_255.AutoSize = True
        Me.chkAdj26Sense1_255.ForeColor = System.Drawing.Color.Blue
        Me.chkAdj26Sense1_255.Location = New System.Drawing.Point(234, 145)
        Me.chkAdj26Sense1_255.Name = "chkAdj26Sense1_255"
        Me.chkAdj26Sense1_255.Size = New System.Drawing.Size(92, 16)
        Me.chkAdj26Sense1_255.TabIndex = 639
        Me.chkAdj26Sense1_255.Text = "255M Sense1"
        Me.chkAdj26Sense1_255.UseVisualStyleBackColor = True
        '
        'txtAdj26Lpow275
        '
        Me.txtAdj26Lpow275.Location = New System.Drawing.Point(119, 314)
        Me.txtAdj26Lpow275.Name = "txtAdj26Lpow275"
        Me.txtAdj26Lpow275.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Lpow275.TabIndex = 638
        '
        'txtAdj26Mpow275
        '
        Me.txtAdj26Mpow275.Location = New System.Drawing.Point(119, 292)
        Me.txtAdj26Mpow275.Name = "txtAdj26Mpow275"
        Me.txtAdj26Mpow275.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Mpow275.TabIndex = 637
        '
        'txtAdj26Hpow275
        '
        Me.txtAdj26Hpow275.Location = New System.Drawing.Point(119, 270)
        Me.txtAdj26Hpow275.Name = "txtAdj26Hpow275"
        Me.txtAdj26Hpow275.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Hpow275.TabIndex = 636
        '
        'chkAdj26Hpow275
        '
        Me.chkAdj26Hpow275.AutoSize = True
        Me.chkAdj26Hpow275.ForeColor = System.Drawing.Color.Red
        Me.chkAdj26Hpow275.Location = New System.Drawing.Point(25, 270)
        Me.chkAdj26Hpow275.Name = "chkAdj26Hpow275"
        Me.chkAdj26Hpow275.Size = New System.Drawing.Size(88, 16)
        Me.chkAdj26Hpow275.TabIndex = 633
        Me.chkAdj26Hpow275.Text = "275M H Pow"
        Me.chkAdj26Hpow275.UseVisualStyleBackColor = True
        '
        'chkAdj26Lpow275
        '
        Me.chkAdj26Lpow275.AutoSize = True
        Me.chkAdj26Lpow275.ForeColor = System.Drawing.Color.Red
        Me.chkAdj26Lpow275.Location = New System.Drawing.Point(25, 314)
        Me.chkAdj26Lpow275.Name = "chkAdj26Lpow275"
        Me.chkAdj26Lpow275.Size = New System.Drawing.Size(86, 16)
        Me.chkAdj26Lpow275.TabIndex = 635
        Me.chkAdj26Lpow275.Text = "275M L Pow"
        Me.chkAdj26Lpow275.UseVisualStyleBackColor = True
        '
        'chkAdj26Mpow275
        '
        Me.chkAdj26Mpow275.AutoSize = True
        Me.chkAdj26Mpow275.ForeColor = System.Drawing.Color.Red
        Me.chkAdj26Mpow275.Location = New System.Drawing.Point(25, 292)
        Me.chkAdj26Mpow275.Name = "chkAdj26Mpow275"
        Me.chkAdj26Mpow275.Size = New System.Drawing.Size(89, 16)
        Me.chkAdj26Mpow275.TabIndex = 634
        Me.chkAdj26Mpow275.Text = "275M M Pow"
        Me.chkAdj26Mpow275.UseVisualStyleBackColor = True
        '
        'txtAdj26Lpow265
        '
        Me.txtAdj26Lpow265.Location = New System.Drawing.Point(119, 245)
        Me.txtAdj26Lpow265.Name = "txtAdj26Lpow265"
        Me.txtAdj26Lpow265.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Lpow265.TabIndex = 632
        '
        'txtAdj26Mpow265
        '
        Me.txtAdj26Mpow265.Location = New System.Drawing.Point(119, 223)
        Me.txtAdj26Mpow265.Name = "txtAdj26Mpow265"
        Me.txtAdj26Mpow265.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Mpow265.TabIndex = 631
        '
        'txtAdj26Hpow265
        '
        Me.txtAdj26Hpow265.Location = New System.Drawing.Point(119, 201)
        Me.txtAdj26Hpow265.Name = "txtAdj26Hpow265"
        Me.txtAdj26Hpow265.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Hpow265.TabIndex = 630
        '
        'chkAdj26Hpow265
        '
        Me.chkAdj26Hpow265.AutoSize = True
        Me.chkAdj26Hpow265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkAdj26Hpow265.Location = New System.Drawing.Point(25, 201)
        Me.chkAdj26Hpow265.Name = "chkAdj26Hpow265"
        Me.chkAdj26Hpow265.Size = New System.Drawing.Size(88, 16)
        Me.chkAdj26Hpow265.TabIndex = 627
        Me.chkAdj26Hpow265.Text = "265M H Pow"
        Me.chkAdj26Hpow265.UseVisualStyleBackColor = True
        '
        'chkAdj26Lpow265
        '
        Me.chkAdj26Lpow265.AutoSize = True
        Me.chkAdj26Lpow265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkAdj26Lpow265.Location = New System.Drawing.Point(25, 245)
        Me.chkAdj26Lpow265.Name = "chkAdj26Lpow265"
        Me.chkAdj26Lpow265.Size = New System.Drawing.Size(86, 16)
        Me.chkAdj26Lpow265.TabIndex = 629
        Me.chkAdj26Lpow265.Text = "265M L Pow"
        Me.chkAdj26Lpow265.UseVisualStyleBackColor = True
        '
        'chkAdj26Mpow265
        '
        Me.chkAdj26Mpow265.AutoSize = True
        Me.chkAdj26Mpow265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkAdj26Mpow265.Location = New System.Drawing.Point(25, 223)
        Me.chkAdj26Mpow265.Name = "chkAdj26Mpow265"
        Me.chkAdj26Mpow265.Size = New System.Drawing.Size(89, 16)
        Me.chkAdj26Mpow265.TabIndex = 628
        Me.chkAdj26Mpow265.Text = "265M M Pow"
        Me.chkAdj26Mpow265.UseVisualStyleBackColor = True
        '
        'txtAdj26Lpow255
        '
        Me.txtAdj26Lpow255.Location = New System.Drawing.Point(119, 176)
        Me.txtAdj26Lpow255.Name = "txtAdj26Lpow255"
        Me.txtAdj26Lpow255.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Lpow255.TabIndex = 626
        '
        'txtAdj26Mpow255
        '
        Me.txtAdj26Mpow255.Location = New System.Drawing.Point(119, 154)
        Me.txtAdj26Mpow255.Name = "txtAdj26Mpow255"
        Me.txtAdj26Mpow255.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Mpow255.TabIndex = 625
        '
        'txtAdj26Hpow255
        '
        Me.txtAdj26Hpow255.Location = New System.Drawing.Point(119, 132)
        Me.txtAdj26Hpow255.Name = "txtAdj26Hpow255"
        Me.txtAdj26Hpow255.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Hpow255.TabIndex = 624
        '
        'chkAdj26Hpow255
        '
        Me.chkAdj26Hpow255.AutoSize = True
        Me.chkAdj26Hpow255.ForeColor = System.Drawing.Color.Blue
        Me.chkAdj26Hpow255.Location = New System.Drawing.Point(25, 132)
        Me.chkAdj26Hpow255.Name = "chkAdj26Hpow255"
        Me.chkAdj26Hpow255.Size = New System.Drawing.Size(88, 16)
        Me.chkAdj26Hpow255.TabIndex = 621
        Me.chkAdj26Hpow255.Text = "255M H Pow"
        Me.chkAdj26Hpow255.UseVisualStyleBackColor = True
        '
        'chkAdj26Lpow255
        '
        Me.chkAdj26Lpow255.AutoSize = True
        Me.chkAdj26Lpow255.ForeColor = System.Drawing.Color.Blue
        Me.chkAdj26Lpow255.Location = New System.Drawing.Point(25, 176)
        Me.chkAdj26Lpow255.Name = "chkAdj26Lpow255"
        Me.chkAdj26Lpow255.Size = New System.Drawing.Size(86, 16)
        Me.chkAdj26Lpow255.TabIndex = 623
        Me.chkAdj26Lpow255.Text = "255M L Pow"
        Me.chkAdj26Lpow255.UseVisualStyleBackColor = True
        '
        'chkAdj26Mpow255
        '
        Me.chkAdj26Mpow255.AutoSize = True
        Me.chkAdj26Mpow255.ForeColor = System.Drawing.Color.Blue
        Me.chkAdj26Mpow255.Location = New System.Drawing.Point(25, 154)
        Me.chkAdj26Mpow255.Name = "chkAdj26Mpow255"
        Me.chkAdj26Mpow255.Size = New System.Drawing.Size(89, 16)
        Me.chkAdj26Mpow255.TabIndex = 622
        Me.chkAdj26Mpow255.Text = "255M M Pow"
        Me.chkAdj26Mpow255.UseVisualStyleBackColor = True
        '
        'chkAdj26Smt21
        '
        Me.chkAdj26Smt21.AutoSize = True
        Me.chkAdj26Smt21.Location = New System.Drawing.Point(233, 509)
        Me.chkAdj26Smt21.Name = "chkAdj26Smt21"
        Me.chkAdj26Smt21.Size = New System.Drawing.Size(65, 16)
        Me.chkAdj26Smt21.TabIndex = 126
        Me.chkAdj26Smt21.Text = "SMT2-1"
        Me.chkAdj26Smt21.UseVisualStyleBackColor = True
        '
        'chkAdj26Smt212
        '
        Me.chkAdj26Smt212.AutoSize = True
        Me.chkAdj26Smt212.Location = New System.Drawing.Point(233, 531)
        Me.chkAdj26Smt212.Name = "chkAdj26Smt212"
        Me.chkAdj26Smt212.Size = New System.Drawing.Size(71, 16)
        Me.chkAdj26Smt212.TabIndex = 127
        Me.chkAdj26Smt212.Text = "SMT2-12"
        Me.chkAdj26Smt212.UseVisualStyleBackColor = True
        '
        'txtAdj26Smt212
        '
        Me.txtAdj26Smt212.Location = New System.Drawing.Point(326, 528)
        Me.txtAdj26Smt212.Name = "txtAdj26Smt212"
        Me.txtAdj26Smt212.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Smt212.TabIndex = 129
        '
        'txtAdj26Smt21
        '
        Me.txtAdj26Smt21.Location = New System.Drawing.Point(326, 505)
        Me.txtAdj26Smt21.Name = "txtAdj26Smt21"
        Me.txtAdj26Smt21.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Smt21.TabIndex = 128
        '
        'btnSel26Adj
        '
        Me.btnSel26Adj.Location = New System.Drawing.Point(15, 51)
        Me.btnSel26Adj.Name = "btnSel26Adj"
        Me.btnSel26Adj.Size = New System.Drawing.Size(64, 23)
        Me.btnSel26Adj.TabIndex = 125
        Me.btnSel26Adj.Text = "Check"
        Me.btnSel26Adj.UseVisualStyleBackColor = True
        '
        'txtAdj26Freq260
        '
        Me.txtAdj26Freq260.Location = New System.Drawing.Point(119, 79)
        Me.txtAdj26Freq260.Name = "txtAdj26Freq260"
        Me.txtAdj26Freq260.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Freq260.TabIndex = 92
        '
        'btnAdj26
        '
        Me.btnAdj26.Location = New System.Drawing.Point(15, 22)
        Me.btnAdj26.Name = "btnAdj26"
        Me.btnAdj26.Size = New System.Drawing.Size(54, 23)
        Me.btnAdj26.TabIndex = 50
        Me.btnAdj26.Text = "Adjust"
        Me.btnAdj26.UseVisualStyleBackColor = True
        '
        'chkAdj26Freq260
        '
        Me.chkAdj26Freq260.AutoSize = True
        Me.chkAdj26Freq260.Location = New System.Drawing.Point(25, 82)
        Me.chkAdj26Freq260.Name = "chkAdj26Freq260"
        Me.chkAdj26Freq260.Size = New System.Drawing.Size(84, 16)
        Me.chkAdj26Freq260.TabIndex = 60
        Me.chkAdj26Freq260.Text = "Freq(26.0M)"
        Me.chkAdj26Freq260.UseVisualStyleBackColor = True
        '
        'chkAdj26Dev260
        '
        Me.chkAdj26Dev260.AutoSize = True
        Me.chkAdj26Dev260.Location = New System.Drawing.Point(27, 343)
        Me.chkAdj26Dev260.Name = "chkAdj26Dev260"
        Me.chkAdj26Dev260.Size = New System.Drawing.Size(84, 16)
        Me.chkAdj26Dev260.TabIndex = 64
        Me.chkAdj26Dev260.Text = "DEV(26.0M)"
        Me.chkAdj26Dev260.UseVisualStyleBackColor = True
        '
        'chkAdj26Sql1
        '
        Me.chkAdj26Sql1.AutoSize = True
        Me.chkAdj26Sql1.Location = New System.Drawing.Point(235, 389)
        Me.chkAdj26Sql1.Name = "chkAdj26Sql1"
        Me.chkAdj26Sql1.Size = New System.Drawing.Size(51, 16)
        Me.chkAdj26Sql1.TabIndex = 66
        Me.chkAdj26Sql1.Text = "SQL1"
        Me.chkAdj26Sql1.UseVisualStyleBackColor = True
        '
        'chkAdj26Sql9
        '
        Me.chkAdj26Sql9.AutoSize = True
        Me.chkAdj26Sql9.Location = New System.Drawing.Point(235, 411)
        Me.chkAdj26Sql9.Name = "chkAdj26Sql9"
        Me.chkAdj26Sql9.Size = New System.Drawing.Size(51, 16)
        Me.chkAdj26Sql9.TabIndex = 67
        Me.chkAdj26Sql9.Text = "SQL9"
        Me.chkAdj26Sql9.UseVisualStyleBackColor = True
        '
        'chkAdj26Smt1
        '
        Me.chkAdj26Smt1.AutoSize = True
        Me.chkAdj26Smt1.Location = New System.Drawing.Point(235, 461)
        Me.chkAdj26Smt1.Name = "chkAdj26Smt1"
        Me.chkAdj26Smt1.Size = New System.Drawing.Size(53, 16)
        Me.chkAdj26Smt1.TabIndex = 68
        Me.chkAdj26Smt1.Text = "SMT1"
        Me.chkAdj26Smt1.UseVisualStyleBackColor = True
        '
        'chkAdj26Smt3
        '
        Me.chkAdj26Smt3.AutoSize = True
        Me.chkAdj26Smt3.Location = New System.Drawing.Point(235, 483)
        Me.chkAdj26Smt3.Name = "chkAdj26Smt3"
        Me.chkAdj26Smt3.Size = New System.Drawing.Size(53, 16)
        Me.chkAdj26Smt3.TabIndex = 69
        Me.chkAdj26Smt3.Text = "SMT3"
        Me.chkAdj26Smt3.UseVisualStyleBackColor = True
        '
        'txtAdj26Smt3
        '
        Me.txtAdj26Smt3.Location = New System.Drawing.Point(328, 480)
        Me.txtAdj26Smt3.Name = "txtAdj26Smt3"
        Me.txtAdj26Smt3.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Smt3.TabIndex = 101
        '
        'txtAdj26Smt1
        '
        Me.txtAdj26Smt1.Location = New System.Drawing.Point(328, 457)
        Me.txtAdj26Smt1.Name = "txtAdj26Smt1"
        Me.txtAdj26Smt1.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Smt1.TabIndex = 100
        '
        'txtAdj26Dev260
        '
        Me.txtAdj26Dev260.Location = New System.Drawing.Point(119, 339)
        Me.txtAdj26Dev260.Name = "txtAdj26Dev260"
        Me.txtAdj26Dev260.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Dev260.TabIndex = 96
        '
        'txtAdj26Sql9
        '
        Me.txtAdj26Sql9.Location = New System.Drawing.Point(328, 407)
        Me.txtAdj26Sql9.Name = "txtAdj26Sql9"
        Me.txtAdj26Sql9.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Sql9.TabIndex = 99
        '
        'txtAdj26Sql1
        '
        Me.txtAdj26Sql1.Location = New System.Drawing.Point(328, 385)
        Me.txtAdj26Sql1.Name = "txtAdj26Sql1"
        Me.txtAdj26Sql1.Size = New System.Drawing.Size(100, 19)
        Me.txtAdj26Sql1.TabIndex = 98
        '
        'grpTest26
        '
        Me.grpTest26.Controls.Add(Me.chkTest26Minus3_192)
        Me.grpTest26.Controls.Add(Me.chkTest26Minus1_192)
        Me.grpTest26.Controls.Add(Me.chkTest26Plus1_192)
        Me.grpTest26.Controls.Add(Me.chkTest26Plus3_192)
        Me.grpTest26.Controls.Add(Me.Label128)
        Me.grpTest26.Controls.Add(Me.Label131)
        Me.grpTest26.Controls.Add(Me.Label137)
        Me.grpTest26.Controls.Add(Me.Label143)
        Me.grpTest26.Controls.Add(Me.txtTest26Minus3_192)
        Me.grpTest26.Controls.Add(Me.txtTest26Minus1_192)
        Me.grpTest26.Controls.Add(Me.txtTest26Plus3_192)
        Me.grpTest26.Controls.Add(Me.txtTest26Plus1_192)
        Me.grpTest26.Controls.Add(Me.chkTest26FskError192)
        Me.grpTest26.Controls.Add(Me.txtTest26FskError192)
        Me.grpTest26.Controls.Add(Me.chkTest26rs232c)
        Me.grpTest26.Controls.Add(Me.txtTest26rs232c)
        Me.grpTest26.Controls.Add(Me.chkTest26Minus3_260)
        Me.grpTest26.Controls.Add(Me.chkTest26Minus1_260)
        Me.grpTest26.Controls.Add(Me.chkTest26Plus1_260)
        Me.grpTest26.Controls.Add(Me.chkTest26Plus3_260)
        Me.grpTest26.Controls.Add(Me.chkTest26CS)
        Me.grpTest26.Controls.Add(Me.txtTest26CS)
        Me.grpTest26.Controls.Add(Me.txtTest26Freq192)
        Me.grpTest26.Controls.Add(Me.chkTest26Freq192)
        Me.grpTest26.Controls.Add(Me.txtTest26dev192)
        Me.grpTest26.Controls.Add(Me.chkTest26dev192)
        Me.grpTest26.Controls.Add(Me.btnClear26text)
        Me.grpTest26.Controls.Add(Me.txtTest26FreqOrdinary)
        Me.grpTest26.Controls.Add(Me.Label130)
        Me.grpTest26.Controls.Add(Me.txtTest26BER275)
        Me.grpTest26.Controls.Add(Me.chkTest26BER275)
        Me.grpTest26.Controls.Add(Me.chkTest26obw)
        Me.grpTest26.Controls.Add(Me.txtTest26BER265)
        Me.grpTest26.Controls.Add(Me.txtTest26HarmH)
        Me.grpTest26.Controls.Add(Me.chkTest26BER265)
        Me.grpTest26.Controls.Add(Me.txtTest26HarmM)
        Me.grpTest26.Controls.Add(Me.txtTest26Lpow275)
        Me.grpTest26.Controls.Add(Me.chkTest26HarmH)
        Me.grpTest26.Controls.Add(Me.txtTest26Mpow275)
        Me.grpTest26.Controls.Add(Me.txtTest26HarmL)
        Me.grpTest26.Controls.Add(Me.txtTest26Hpow275)
        Me.grpTest26.Controls.Add(Me.txtTest26AcprL)
        Me.grpTest26.Controls.Add(Me.chkTest26Hpow275)
        Me.grpTest26.Controls.Add(Me.chkTest26AcprH)
        Me.grpTest26.Controls.Add(Me.chkTest26Lpow275)
        Me.grpTest26.Controls.Add(Me.txtTest26Obw)
        Me.grpTest26.Controls.Add(Me.txtTest26AcprM)
        Me.grpTest26.Controls.Add(Me.chkTest26Mpow275)
        Me.grpTest26.Controls.Add(Me.txtTest26AcprH)
        Me.grpTest26.Controls.Add(Me.txtTest26Lpow265)
        Me.grpTest26.Controls.Add(Me.chkTest26AcprM)
        Me.grpTest26.Controls.Add(Me.txtTest26Mpow265)
        Me.grpTest26.Controls.Add(Me.chkTest26AcprL)
        Me.grpTest26.Controls.Add(Me.txtTest26Hpow265)
        Me.grpTest26.Controls.Add(Me.chkTest26HarmM)
        Me.grpTest26.Controls.Add(Me.chkTest26Hpow265)
        Me.grpTest26.Controls.Add(Me.chkTest26HarmL)
        Me.grpTest26.Controls.Add(Me.chkTest26Lpow265)
        Me.grpTest26.Controls.Add(Me.chkTest26Mpow265)
        Me.grpTest26.Controls.Add(Me.txtTest26Freq275)
        Me.grpTest26.Controls.Add(Me.Label129)
        Me.grpTest26.Controls.Add(Me.txtTest26Freq265)
        Me.grpTest26.Controls.Add(Me.Label139)
        Me.grpTest26.Controls.Add(Me.txtTest26Freq255)
        Me.grpTest26.Controls.Add(Me.Label138)
        Me.grpTest26.Controls.Add(Me.Button3)
        Me.grpTest26.Controls.Add(Me.Button4)
        Me.grpTest26.Controls.Add(Me.lblAutoSave26)
        Me.grpTest26.Controls.Add(Me.Label133)
        Me.grpTest26.Controls.Add(Me.Label134)
        Me.grpTest26.Controls.Add(Me.Label135)
        Me.grpTest26.Controls.Add(Me.Label136)
        Me.grpTest26.Controls.Add(Me.txtTest26Minus3_260)
        Me.grpTest26.Controls.Add(Me.txtTest26Minus1_260)
        Me.grpTest26.Controls.Add(Me.txtTest26Plus3_260)
        Me.grpTest26.Controls.Add(Me.txtTest26Plus1_260)
        Me.grpTest26.Controls.Add(Me.chkAutoSave26)
        Me.grpTest26.Controls.Add(Me.txtTest26Temp)
        Me.grpTest26.Controls.Add(Me.chkTest26Temp)
        Me.grpTest26.Controls.Add(Me.txtTest26smt2)
        Me.grpTest26.Controls.Add(Me.chkTest26smt2)
        Me.grpTest26.Controls.Add(Me.btnSel26TestEx)
        Me.grpTest26.Controls.Add(Me.btnSel26Test)
        Me.grpTest26.Controls.Add(Me.chkTest26_1KHz)
        Me.grpTest26.Controls.Add(Me.txtTest26BER255)
        Me.grpTest26.Controls.Add(Me.chkTest26FskError260)
        Me.grpTest26.Controls.Add(Me.txtTest26smt)
        Me.grpTest26.Controls.Add(Me.txtTest26FskError260)
        Me.grpTest26.Controls.Add(Me.txtTest26sql)
        Me.grpTest26.Controls.Add(Me.txtTest26_1KHz)
        Me.grpTest26.Controls.Add(Me.txtTest26dev260)
        Me.grpTest26.Controls.Add(Me.txtTest26Lpow255)
        Me.grpTest26.Controls.Add(Me.txtTest26Mpow255)
        Me.grpTest26.Controls.Add(Me.txtTest26Hpow255)
        Me.grpTest26.Controls.Add(Me.txtTest26Freq260)
        Me.grpTest26.Controls.Add(Me.chkTest26BER255)
        Me.grpTest26.Controls.Add(Me.chkTest26smt)
        Me.grpTest26.Controls.Add(Me.btnTest26)
        Me.grpTest26.Controls.Add(Me.chkTest26sql)
        Me.grpTest26.Controls.Add(Me.chkTest26Freq260)
        Me.grpTest26.Controls.Add(Me.chkTest26dev260)
        Me.grpTest26.Controls.Add(Me.chkTest26Hpow255)
        Me.grpTest26.Controls.Add(Me.chkTest26Lpow255)
        Me.grpTest26.Controls.Add(Me.chkTest26Mpow255)
        Me.grpTest26.Location = New System.Drawing.Point(488, 83)
        Me.grpTest26.Name = "grpTest26"
        Me.grpTest26.Size = New System.Drawing.Size(720, 561)
        Me.grpTest26.TabIndex = 653
        Me.grpTest26.TabStop = False
        '
        'chkTest26Minus3_192
        '
        Me.chkTest26Minus3_192.AutoSize = True
        Me.chkTest26Minus3_192.Enabled = False
        Me.chkTest26Minus3_192.Location = New System.Drawing.Point(260, 507)
        Me.chkTest26Minus3_192.Name = "chkTest26Minus3_192"
        Me.chkTest26Minus3_192.Size = New System.Drawing.Size(36, 16)
        Me.chkTest26Minus3_192.TabIndex = 653
        Me.chkTest26Minus3_192.Text = "-3"
        Me.chkTest26Minus3_192.UseVisualStyleBackColor = True
        '
        'chkTest26Minus1_192
        '
        Me.chkTest26Minus1_192.AutoSize = True
        Me.chkTest26Minus1_192.Enabled = False
        Me.chkTest26Minus1_192.Location = New System.Drawing.Point(260, 482)
        Me.chkTest26Minus1_192.Name = "chkTest26Minus1_192"
        Me.chkTest26Minus1_192.Size = New System.Drawing.Size(36, 16)
        Me.chkTest26Minus1_192.TabIndex = 652
        Me.chkTest26Minus1_192.Text = "-1"
        Me.chkTest26Minus1_192.UseVisualStyleBackColor = True
        '
        'chkTest26Plus1_192
        '
        Me.chkTest26Plus1_192.AutoSize = True
        Me.chkTest26Plus1_192.Enabled = False
        Me.chkTest26Plus1_192.Location = New System.Drawing.Point(260, 456)
        Me.chkTest26Plus1_192.Name = "chkTest26Plus1_192"
        Me.chkTest26Plus1_192.Size = New System.Drawing.Size(36, 16)
        Me.chkTest26Plus1_192.TabIndex = 651
        Me.chkTest26Plus1_192.Text = "+1"
        Me.chkTest26Plus1_192.UseVisualStyleBackColor = True
        '
        'chkTest26Plus3_192
        '
        Me.chkTest26Plus3_192.AutoSize = True
        Me.chkTest26Plus3_192.Enabled = False
        Me.chkTest26Plus3_192.Location = New System.Drawing.Point(259, 433)
        Me.chkTest26Plus3_192.Name = "chkTest26Plus3_192"
        Me.chkTest26Plus3_192.Size = New System.Drawing.Size(36, 16)
        Me.chkTest26Plus3_192.TabIndex = 650
        Me.chkTest26Plus3_192.Text = "+3"
        Me.chkTest26Plus3_192.UseVisualStyleBackColor = True
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(316, 508)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(17, 12)
        Me.Label128.TabIndex = 649
        Me.Label128.Text = "-3"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(316, 483)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(17, 12)
        Me.Label131.TabIndex = 648
        Me.Label131.Text = "-1"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(316, 458)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(17, 12)
        Me.Label137.TabIndex = 647
        Me.Label137.Text = "+1"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(315, 434)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(17, 12)
        Me.Label143.TabIndex = 646
        Me.Label143.Text = "+3"
        '
        'txtTest26Minus3_192
        '
        Me.txtTest26Minus3_192.Location = New System.Drawing.Point(342, 505)
        Me.txtTest26Minus3_192.Name = "txtTest26Minus3_192"
        Me.txtTest26Minus3_192.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Minus3_192.TabIndex = 645
        '
        'txtTest26Minus1_192
        '
        Me.txtTest26Minus1_192.Location = New System.Drawing.Point(342, 480)
        Me.txtTest26Minus1_192.Name = "txtTest26Minus1_192"
        Me.txtTest26Minus1_192.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Minus1_192.TabIndex = 644
        '
        'txtTest26Plus3_192
        '
        Me.txtTest26Plus3_192.Location = New System.Drawing.Point(342, 431)
        Me.txtTest26Plus3_192.Name = "txtTest26Plus3_192"
        Me.txtTest26Plus3_192.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Plus3_192.TabIndex = 643
        '
        'txtTest26Plus1_192
        '
        Me.txtTest26Plus1_192.Location = New System.Drawing.Point(342, 454)
        Me.txtTest26Plus1_192.Name = "txtTest26Plus1_192"
        Me.txtTest26Plus1_192.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Plus1_192.TabIndex = 642
        '
        'chkTest26FskError192
        '
        Me.chkTest26FskError192.AutoSize = True
        Me.chkTest26FskError192.Location = New System.Drawing.Point(259, 411)
        Me.chkTest26FskError192.Name = "chkTest26FskError192"
        Me.chkTest26FskError192.Size = New System.Drawing.Size(74, 16)
        Me.chkTest26FskError192.TabIndex = 641
        Me.chkTest26FskError192.Text = "FskE 19.2"
        Me.chkTest26FskError192.UseVisualStyleBackColor = True
        '
        'txtTest26FskError192
        '
        Me.txtTest26FskError192.Location = New System.Drawing.Point(342, 411)
        Me.txtTest26FskError192.Name = "txtTest26FskError192"
        Me.txtTest26FskError192.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26FskError192.TabIndex = 640
        '
        'chkTest26rs232c
        '
        Me.chkTest26rs232c.AutoSize = True
        Me.chkTest26rs232c.Location = New System.Drawing.Point(18, 528)
        Me.chkTest26rs232c.Name = "chkTest26rs232c"
        Me.chkTest26rs232c.Size = New System.Drawing.Size(65, 16)
        Me.chkTest26rs232c.TabIndex = 639
        Me.chkTest26rs232c.Text = "RS232C"
        Me.chkTest26rs232c.UseVisualStyleBackColor = True
        '
        'txtTest26rs232c
        '
        Me.txtTest26rs232c.Location = New System.Drawing.Point(137, 524)
        Me.txtTest26rs232c.Name = "txtTest26rs232c"
        Me.txtTest26rs232c.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26rs232c.TabIndex = 638
        '
        'chkTest26Minus3_260
        '
        Me.chkTest26Minus3_260.AutoSize = True
        Me.chkTest26Minus3_260.Enabled = False
        Me.chkTest26Minus3_260.Location = New System.Drawing.Point(260, 361)
        Me.chkTest26Minus3_260.Name = "chkTest26Minus3_260"
        Me.chkTest26Minus3_260.Size = New System.Drawing.Size(36, 16)
        Me.chkTest26Minus3_260.TabIndex = 637
        Me.chkTest26Minus3_260.Text = "-3"
        Me.chkTest26Minus3_260.UseVisualStyleBackColor = True
        '
        'chkTest26Minus1_260
        '
        Me.chkTest26Minus1_260.AutoSize = True
        Me.chkTest26Minus1_260.Enabled = False
        Me.chkTest26Minus1_260.Location = New System.Drawing.Point(260, 336)
        Me.chkTest26Minus1_260.Name = "chkTest26Minus1_260"
        Me.chkTest26Minus1_260.Size = New System.Drawing.Size(36, 16)
        Me.chkTest26Minus1_260.TabIndex = 636
        Me.chkTest26Minus1_260.Text = "-1"
        Me.chkTest26Minus1_260.UseVisualStyleBackColor = True
        '
        'chkTest26Plus1_260
        '
        Me.chkTest26Plus1_260.AutoSize = True
        Me.chkTest26Plus1_260.Enabled = False
        Me.chkTest26Plus1_260.Location = New System.Drawing.Point(260, 310)
        Me.chkTest26Plus1_260.Name = "chkTest26Plus1_260"
        Me.chkTest26Plus1_260.Size = New System.Drawing.Size(36, 16)
        Me.chkTest26Plus1_260.TabIndex = 635
        Me.chkTest26Plus1_260.Text = "+1"
        Me.chkTest26Plus1_260.UseVisualStyleBackColor = True
        '
        'chkTest26Plus3_260
        '
        Me.chkTest26Plus3_260.AutoSize = True
        Me.chkTest26Plus3_260.Enabled = False
        Me.chkTest26Plus3_260.Location = New System.Drawing.Point(259, 287)
        Me.chkTest26Plus3_260.Name = "chkTest26Plus3_260"
        Me.chkTest26Plus3_260.Size = New System.Drawing.Size(36, 16)
        Me.chkTest26Plus3_260.TabIndex = 634
        Me.chkTest26Plus3_260.Text = "+3"
        Me.chkTest26Plus3_260.UseVisualStyleBackColor = True
        '
        'chkTest26CS
        '
        Me.chkTest26CS.AutoSize = True
        Me.chkTest26CS.Location = New System.Drawing.Point(260, 187)
        Me.chkTest26CS.Name = "chkTest26CS"
        Me.chkTest26CS.Size = New System.Drawing.Size(39, 16)
        Me.chkTest26CS.TabIndex = 632
        Me.chkTest26CS.Text = "CS"
        Me.chkTest26CS.UseVisualStyleBackColor = True
        '
        'txtTest26CS
        '
        Me.txtTest26CS.Location = New System.Drawing.Point(342, 187)
        Me.txtTest26CS.Name = "txtTest26CS"
        Me.txtTest26CS.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26CS.TabIndex = 633
        '
        'txtTest26Freq192
        '
        Me.txtTest26Freq192.Location = New System.Drawing.Point(137, 167)
        Me.txtTest26Freq192.Name = "txtTest26Freq192"
        Me.txtTest26Freq192.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Freq192.TabIndex = 631
        '
        'chkTest26Freq192
        '
        Me.chkTest26Freq192.AutoSize = True
        Me.chkTest26Freq192.Location = New System.Drawing.Point(18, 167)
        Me.chkTest26Freq192.Name = "chkTest26Freq192"
        Me.chkTest26Freq192.Size = New System.Drawing.Size(84, 16)
        Me.chkTest26Freq192.TabIndex = 630
        Me.chkTest26Freq192.Text = "Freq(19.2M)"
        Me.chkTest26Freq192.UseVisualStyleBackColor = True
        '
        'txtTest26dev192
        '
        Me.txtTest26dev192.Location = New System.Drawing.Point(137, 499)
        Me.txtTest26dev192.Name = "txtTest26dev192"
        Me.txtTest26dev192.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26dev192.TabIndex = 629
        '
        'chkTest26dev192
        '
        Me.chkTest26dev192.AutoSize = True
        Me.chkTest26dev192.Location = New System.Drawing.Point(18, 502)
        Me.chkTest26dev192.Name = "chkTest26dev192"
        Me.chkTest26dev192.Size = New System.Drawing.Size(84, 16)
        Me.chkTest26dev192.TabIndex = 628
        Me.chkTest26dev192.Text = "DEV(19.2M)"
        Me.chkTest26dev192.UseVisualStyleBackColor = True
        '
        'btnClear26text
        '
        Me.btnClear26text.Location = New System.Drawing.Point(635, 27)
        Me.btnClear26text.Name = "btnClear26text"
        Me.btnClear26text.Size = New System.Drawing.Size(64, 23)
        Me.btnClear26text.TabIndex = 627
        Me.btnClear26text.Text = "CLEAR"
        Me.btnClear26text.UseVisualStyleBackColor = True
        '
        'txtTest26FreqOrdinary
        '
        Me.txtTest26FreqOrdinary.Location = New System.Drawing.Point(329, 50)
        Me.txtTest26FreqOrdinary.Name = "txtTest26FreqOrdinary"
        Me.txtTest26FreqOrdinary.Size = New System.Drawing.Size(71, 19)
        Me.txtTest26FreqOrdinary.TabIndex = 625
        Me.txtTest26FreqOrdinary.Text = "265.00000"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(404, 54)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(27, 12)
        Me.Label130.TabIndex = 626
        Me.Label130.Text = "MHz"
        '
        'txtTest26BER275
        '
        Me.txtTest26BER275.Location = New System.Drawing.Point(137, 449)
        Me.txtTest26BER275.Name = "txtTest26BER275"
        Me.txtTest26BER275.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26BER275.TabIndex = 624
        '
        'chkTest26BER275
        '
        Me.chkTest26BER275.AutoSize = True
        Me.chkTest26BER275.ForeColor = System.Drawing.Color.Red
        Me.chkTest26BER275.Location = New System.Drawing.Point(18, 449)
        Me.chkTest26BER275.Name = "chkTest26BER275"
        Me.chkTest26BER275.Size = New System.Drawing.Size(78, 16)
        Me.chkTest26BER275.TabIndex = 623
        Me.chkTest26BER275.Text = "275M BER"
        Me.chkTest26BER275.UseVisualStyleBackColor = True
        '
        'chkTest26obw
        '
        Me.chkTest26obw.AutoSize = True
        Me.chkTest26obw.Location = New System.Drawing.Point(486, 120)
        Me.chkTest26obw.Name = "chkTest26obw"
        Me.chkTest26obw.Size = New System.Drawing.Size(49, 16)
        Me.chkTest26obw.TabIndex = 111
        Me.chkTest26obw.Text = "OBW"
        Me.chkTest26obw.UseVisualStyleBackColor = True
        '
        'txtTest26BER265
        '
        Me.txtTest26BER265.Location = New System.Drawing.Point(137, 424)
        Me.txtTest26BER265.Name = "txtTest26BER265"
        Me.txtTest26BER265.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26BER265.TabIndex = 622
        '
        'txtTest26HarmH
        '
        Me.txtTest26HarmH.Location = New System.Drawing.Point(569, 217)
        Me.txtTest26HarmH.Name = "txtTest26HarmH"
        Me.txtTest26HarmH.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26HarmH.TabIndex = 109
        '
        'chkTest26BER265
        '
        Me.chkTest26BER265.AutoSize = True
        Me.chkTest26BER265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkTest26BER265.Location = New System.Drawing.Point(18, 424)
        Me.chkTest26BER265.Name = "chkTest26BER265"
        Me.chkTest26BER265.Size = New System.Drawing.Size(78, 16)
        Me.chkTest26BER265.TabIndex = 621
        Me.chkTest26BER265.Text = "265M BER"
        Me.chkTest26BER265.UseVisualStyleBackColor = True
        '
        'txtTest26HarmM
        '
        Me.txtTest26HarmM.Location = New System.Drawing.Point(569, 242)
        Me.txtTest26HarmM.Name = "txtTest26HarmM"
        Me.txtTest26HarmM.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26HarmM.TabIndex = 108
        '
        'txtTest26Lpow275
        '
        Me.txtTest26Lpow275.Location = New System.Drawing.Point(137, 374)
        Me.txtTest26Lpow275.Name = "txtTest26Lpow275"
        Me.txtTest26Lpow275.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Lpow275.TabIndex = 620
        '
        'chkTest26HarmH
        '
        Me.chkTest26HarmH.AutoSize = True
        Me.chkTest26HarmH.Location = New System.Drawing.Point(486, 217)
        Me.chkTest26HarmH.Name = "chkTest26HarmH"
        Me.chkTest26HarmH.Size = New System.Drawing.Size(73, 16)
        Me.chkTest26HarmH.TabIndex = 110
        Me.chkTest26HarmH.Text = "HARM.-H"
        Me.chkTest26HarmH.UseVisualStyleBackColor = True
        '
        'txtTest26Mpow275
        '
        Me.txtTest26Mpow275.Location = New System.Drawing.Point(137, 352)
        Me.txtTest26Mpow275.Name = "txtTest26Mpow275"
        Me.txtTest26Mpow275.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Mpow275.TabIndex = 619
        '
        'txtTest26HarmL
        '
        Me.txtTest26HarmL.Location = New System.Drawing.Point(569, 267)
        Me.txtTest26HarmL.Name = "txtTest26HarmL"
        Me.txtTest26HarmL.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26HarmL.TabIndex = 107
        '
        'txtTest26Hpow275
        '
        Me.txtTest26Hpow275.Location = New System.Drawing.Point(137, 330)
        Me.txtTest26Hpow275.Name = "txtTest26Hpow275"
        Me.txtTest26Hpow275.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Hpow275.TabIndex = 618
        '
        'txtTest26AcprL
        '
        Me.txtTest26AcprL.Location = New System.Drawing.Point(569, 192)
        Me.txtTest26AcprL.Name = "txtTest26AcprL"
        Me.txtTest26AcprL.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26AcprL.TabIndex = 106
        '
        'chkTest26Hpow275
        '
        Me.chkTest26Hpow275.AutoSize = True
        Me.chkTest26Hpow275.ForeColor = System.Drawing.Color.Red
        Me.chkTest26Hpow275.Location = New System.Drawing.Point(18, 330)
        Me.chkTest26Hpow275.Name = "chkTest26Hpow275"
        Me.chkTest26Hpow275.Size = New System.Drawing.Size(88, 16)
        Me.chkTest26Hpow275.TabIndex = 615
        Me.chkTest26Hpow275.Text = "275M H Pow"
        Me.chkTest26Hpow275.UseVisualStyleBackColor = True
        '
        'chkTest26AcprH
        '
        Me.chkTest26AcprH.AutoSize = True
        Me.chkTest26AcprH.Location = New System.Drawing.Point(486, 143)
        Me.chkTest26AcprH.Name = "chkTest26AcprH"
        Me.chkTest26AcprH.Size = New System.Drawing.Size(69, 16)
        Me.chkTest26AcprH.TabIndex = 112
        Me.chkTest26AcprH.Text = "ACPR-H"
        Me.chkTest26AcprH.UseVisualStyleBackColor = True
        '
        'chkTest26Lpow275
        '
        Me.chkTest26Lpow275.AutoSize = True
        Me.chkTest26Lpow275.ForeColor = System.Drawing.Color.Red
        Me.chkTest26Lpow275.Location = New System.Drawing.Point(18, 374)
        Me.chkTest26Lpow275.Name = "chkTest26Lpow275"
        Me.chkTest26Lpow275.Size = New System.Drawing.Size(86, 16)
        Me.chkTest26Lpow275.TabIndex = 617
        Me.chkTest26Lpow275.Text = "275M L Pow"
        Me.chkTest26Lpow275.UseVisualStyleBackColor = True
        '
        'txtTest26Obw
        '
        Me.txtTest26Obw.Location = New System.Drawing.Point(569, 116)
        Me.txtTest26Obw.Name = "txtTest26Obw"
        Me.txtTest26Obw.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Obw.TabIndex = 105
        '
        'txtTest26AcprM
        '
        Me.txtTest26AcprM.Location = New System.Drawing.Point(569, 167)
        Me.txtTest26AcprM.Name = "txtTest26AcprM"
        Me.txtTest26AcprM.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26AcprM.TabIndex = 117
        '
        'chkTest26Mpow275
        '
        Me.chkTest26Mpow275.AutoSize = True
        Me.chkTest26Mpow275.ForeColor = System.Drawing.Color.Red
        Me.chkTest26Mpow275.Location = New System.Drawing.Point(18, 352)
        Me.chkTest26Mpow275.Name = "chkTest26Mpow275"
        Me.chkTest26Mpow275.Size = New System.Drawing.Size(89, 16)
        Me.chkTest26Mpow275.TabIndex = 616
        Me.chkTest26Mpow275.Text = "275M M Pow"
        Me.chkTest26Mpow275.UseVisualStyleBackColor = True
        '
        'txtTest26AcprH
        '
        Me.txtTest26AcprH.Location = New System.Drawing.Point(569, 141)
        Me.txtTest26AcprH.Name = "txtTest26AcprH"
        Me.txtTest26AcprH.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26AcprH.TabIndex = 118
        '
        'txtTest26Lpow265
        '
        Me.txtTest26Lpow265.Location = New System.Drawing.Point(137, 305)
        Me.txtTest26Lpow265.Name = "txtTest26Lpow265"
        Me.txtTest26Lpow265.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Lpow265.TabIndex = 614
        '
        'chkTest26AcprM
        '
        Me.chkTest26AcprM.AutoSize = True
        Me.chkTest26AcprM.Location = New System.Drawing.Point(486, 168)
        Me.chkTest26AcprM.Name = "chkTest26AcprM"
        Me.chkTest26AcprM.Size = New System.Drawing.Size(70, 16)
        Me.chkTest26AcprM.TabIndex = 119
        Me.chkTest26AcprM.Text = "ACPR-M"
        Me.chkTest26AcprM.UseVisualStyleBackColor = True
        '
        'txtTest26Mpow265
        '
        Me.txtTest26Mpow265.Location = New System.Drawing.Point(137, 283)
        Me.txtTest26Mpow265.Name = "txtTest26Mpow265"
        Me.txtTest26Mpow265.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Mpow265.TabIndex = 613
        '
        'chkTest26AcprL
        '
        Me.chkTest26AcprL.AutoSize = True
        Me.chkTest26AcprL.Location = New System.Drawing.Point(486, 192)
        Me.chkTest26AcprL.Name = "chkTest26AcprL"
        Me.chkTest26AcprL.Size = New System.Drawing.Size(67, 16)
        Me.chkTest26AcprL.TabIndex = 120
        Me.chkTest26AcprL.Text = "ACPR-L"
        Me.chkTest26AcprL.UseVisualStyleBackColor = True
        '
        'txtTest26Hpow265
        '
        Me.txtTest26Hpow265.Location = New System.Drawing.Point(137, 261)
        Me.txtTest26Hpow265.Name = "txtTest26Hpow265"
        Me.txtTest26Hpow265.Size = New System.Drawing.Size(100, 19)
        Me.txtTest26Hpow265.TabIndex = 612
        '
        'chkTest26HarmM
        '
        Me.chkTest26HarmM.AutoSize = True
        Me.chkTest26HarmM.Location = New System.Drawing.Point(486, 243)
        Me.chkTest26HarmM.Name = "chkTest26HarmM"
        Me.chkTest26HarmM.Size = New System.Drawing.Size(74, 16)
        Me.chkTest26HarmM.TabIndex = 121
        Me.chkTest26HarmM.Text = "HARM.-M"
        Me.chkTest26HarmM.UseVisualStyleBackColor = True
        '
        'chkTest26Hpow265
        '
        Me.chkTest26Hpow265.AutoSize = True
        Me.chkTest26Hpow265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkTest26Hpow265.Location = New System.Drawing.Point(18, 261)
        Me.chkTest26Hpow265.Name = "chkTest26Hpow265"
        Me.chkTest26Hpow265.Size = New System.Drawing.Size(88, 16)
        Me.chkTest26Hpow265.TabIndex = 609
        Me.chkTest26Hpow265.Text = "265M H Pow"
        Me.chkTest26Hpow265.UseVisualStyleBackColor = True
        '
        'chkTest26HarmL
        '
        Me.chkTest26HarmL.AutoSize = True
        Me.chkTest26HarmL.Location = New System.Drawing.Point(486, 265)
        Me.chkTest26HarmL.Name = "chkTest26HarmL"
        Me.chkTest26HarmL.Size = New System.Drawing.Size(71, 16)
        Me.chkTest26HarmL.TabIndex = 122
        Me.chkTest26HarmL.Text = "HARM.-L"
        Me.chkTest26HarmL.UseVisualStyleBackColor = True
        '
        'chkTest26Lpow265
        '
        Me.chkTest26Lpow265.AutoSize = True
        Me.chkTest26Lpow265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkTest26Lpow265.Location = New System.Drawing.Point(18, 305)
        Me.chkTest26Lpow265.Name = "chkTest26Lpow265"
        Me.chkTest26Lpow265.Size = New System.Drawing.Size(86, 16)
        Me.chkTest26Lpow265.TabIndex = 611
        Me.chkTest26Lpow265.Text = "265M L Pow"
    End Sub

End Class
