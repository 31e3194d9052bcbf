Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Me.TabPageCommand.Controls.Add(Me.txtVariable8)
        Me.TabPageCommand.Controls.Add(Me.btnX82battResult)
        Me.TabPageCommand.Controls.Add(Me.btnChCheckerResult)
        Me.TabPageCommand.Controls.Add(Me.cmbMapFile)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable7)
        Me.TabPageCommand.Controls.Add(Me.txtVariable7)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable6)
        Me.TabPageCommand.Controls.Add(Me.txtVariable6)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable5)
        Me.TabPageCommand.Controls.Add(Me.txtVariable5)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable4)
        Me.TabPageCommand.Controls.Add(Me.txtVariable4)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable3)
        Me.TabPageCommand.Controls.Add(Me.txtVariable3)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable2)
        Me.TabPageCommand.Controls.Add(Me.txtVariable2)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable1)
        Me.TabPageCommand.Controls.Add(Me.txtVariable1)
        Me.TabPageCommand.Controls.Add(Me.btnReadVariable0)
        Me.TabPageCommand.Controls.Add(Me.Label119)
        Me.TabPageCommand.Controls.Add(Me.txtVariable0)
        Me.TabPageCommand.Controls.Add(Me.Label118)
        Me.TabPageCommand.Controls.Add(Me.txtCmdConfirm)
        Me.TabPageCommand.Controls.Add(Me.chkCommentHead)
        Me.TabPageCommand.Controls.Add(Me.chkCommentTail)
        Me.TabPageCommand.Controls.Add(Me.txtAllReadAdr)
        Me.TabPageCommand.Controls.Add(Me.btnFlashRX_2)
        Me.TabPageCommand.Controls.Add(Me.btn2571txt2c)
        Me.TabPageCommand.Controls.Add(Me.btn2571txt2mac)
        Me.TabPageCommand.Controls.Add(Me.chkPortNoClose)
        Me.TabPageCommand.Controls.Add(Me.btnLoadWrite2485)
        Me.TabPageCommand.Controls.Add(Me.txt2571)
        Me.TabPageCommand.Controls.Add(Me.btnLoadWrite2571)
        Me.TabPageCommand.Controls.Add(Me.GroupBox1)
        Me.TabPageCommand.Controls.Add(Me.txtHFnameCmd)
        Me.TabPageCommand.Controls.Add(Me.btnConfirmBTstate)
        Me.TabPageCommand.Controls.Add(Me.btnListClear)
        Me.TabPageCommand.Controls.Add(Me.txtDebug)
        Me.TabPageCommand.Controls.Add(Me.btDeletePairing)
        Me.TabPageCommand.Controls.Add(Me.btConnectPairing)
        Me.TabPageCommand.Controls.Add(Me.btReadPairing)
        Me.TabPageCommand.Controls.Add(Me.listPairing)
        Me.TabPageCommand.Controls.Add(Me.btnCmd26)
        Me.TabPageCommand.Controls.Add(Me.txtCmd26)
        Me.TabPageCommand.Controls.Add(Me.btnCmd25)
        Me.TabPageCommand.Controls.Add(Me.btnCmd24)
        Me.TabPageCommand.Controls.Add(Me.btnCmd23)
        Me.TabPageCommand.Controls.Add(Me.txtCmd25)
        Me.TabPageCommand.Controls.Add(Me.txtCmd24)
        Me.TabPageCommand.Controls.Add(Me.txtCmd23)
        Me.TabPageCommand.Controls.Add(Me.btnCmd22)
        Me.TabPageCommand.Controls.Add(Me.btnCmd21)
        Me.TabPageCommand.Controls.Add(Me.btnCmd20)
        Me.TabPageCommand.Controls.Add(Me.txtCmd22)
        Me.TabPageCommand.Controls.Add(Me.txtCmd21)
        Me.TabPageCommand.Controls.Add(Me.txtCmd20)
        Me.TabPageCommand.Controls.Add(Me.btnHSpairingMode)
        Me.TabPageCommand.Controls.Add(Me.btnDPX2pairingMode)
        Me.TabPageCommand.Controls.Add(Me.btnEzRestart)
        Me.TabPageCommand.Controls.Add(Me.txtTimeout)
        Me.TabPageCommand.Controls.Add(Me.chkTimeout)
        Me.TabPageCommand.Controls.Add(Me.txtMOTx1_2)
        Me.TabPageCommand.Controls.Add(Me.pbar2)
        Me.TabPageCommand.Controls.Add(Me.btnFlashX1_2)
        Me.TabPageCommand.Controls.Add(Me.btnALLCD)
        Me.TabPageCommand.Controls.Add(Me.btnCmd11)
        Me.TabPageCommand.Controls.Add(Me.btnCmd19)
        Me.TabPageCommand.Controls.Add(Me.btnCmd12)
        Me.TabPageCommand.Controls.Add(Me.btnCmd18)
        Me.TabPageCommand.Controls.Add(Me.btnCmd10)
        Me.TabPageCommand.Controls.Add(Me.btnCmd17)
        Me.TabPageCommand.Controls.Add(Me.btnCmd14)
        Me.TabPageCommand.Controls.Add(Me.btnCmd16)
        Me.TabPageCommand.Controls.Add(Me.btnCmd15)
        Me.TabPageCommand.Controls.Add(Me.btnCmd13)
        Me.TabPageCommand.Controls.Add(Me.txtCmd10)
        Me.TabPageCommand.Controls.Add(Me.txtCmd11)
        Me.TabPageCommand.Controls.Add(Me.txtCmd12)
        Me.TabPageCommand.Controls.Add(Me.txtCmd19)
        Me.TabPageCommand.Controls.Add(Me.txtCmd13)
        Me.TabPageCommand.Controls.Add(Me.txtCmd18)
        Me.TabPageCommand.Controls.Add(Me.txtCmd14)
        Me.TabPageCommand.Controls.Add(Me.txtCmd15)
        Me.TabPageCommand.Controls.Add(Me.txtCmd16)
        Me.TabPageCommand.Controls.Add(Me.txtCmd17)
        Me.TabPageCommand.Controls.Add(Me.btnEEPROMload)
        Me.TabPageCommand.Controls.Add(Me.btnEEPROMsave)
        Me.TabPageCommand.Controls.Add(Me.btnAllWrite)
        Me.TabPageCommand.Controls.Add(Me.btnAllRead)
        Me.TabPageCommand.Controls.Add(Me.btnBK2write)
        Me.TabPageCommand.Controls.Add(Me.btnBK2read)
        Me.TabPageCommand.Controls.Add(Me.btnBKwrite)
        Me.TabPageCommand.Controls.Add(Me.btnBKread)
        Me.TabPageCommand.Controls.Add(Me.btnCpuReset)
        Me.TabPageCommand.Controls.Add(Me.btnUserReset2)
        Me.TabPageCommand.Controls.Add(Me.txtRes)
        Me.TabPageCommand.Controls.Add(Me.txtCmd0)
        Me.TabPageCommand.Controls.Add(Me.txtCmd1)
        Me.TabPageCommand.Controls.Add(Me.txtCmd2)
        Me.TabPageCommand.Controls.Add(Me.btnCmd1)
        Me.TabPageCommand.Controls.Add(Me.btnCmd9)
        Me.TabPageCommand.Controls.Add(Me.btnCmd2)
        Me.TabPageCommand.Controls.Add(Me.btnCmd8)
        Me.TabPageCommand.Controls.Add(Me.btnCmd0)
        Me.TabPageCommand.Controls.Add(Me.txtCmd9)
        Me.TabPageCommand.Controls.Add(Me.txtCmd3)
        Me.TabPageCommand.Controls.Add(Me.txtCmd8)
        Me.TabPageCommand.Controls.Add(Me.txtCmd4)
        Me.TabPageCommand.Controls.Add(Me.btnCmd7)
        Me.TabPageCommand.Controls.Add(Me.txtCmd5)
        Me.TabPageCommand.Controls.Add(Me.btnCmd4)
        Me.TabPageCommand.Controls.Add(Me.txtCmd6)
        Me.TabPageCommand.Controls.Add(Me.btnCmd6)
        Me.TabPageCommand.Controls.Add(Me.txtCmd7)
        Me.TabPageCommand.Controls.Add(Me.btnCmd5)
        Me.TabPageCommand.Controls.Add(Me.btnCmd3)
        Me.TabPageCommand.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCommand.Name = "TabPageCommand"
        Me.TabPageCommand.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCommand.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageCommand.TabIndex = 1
        Me.TabPageCommand.Text = "Command"
        Me.TabPageCommand.UseVisualStyleBackColor = True
        '
        'btnReadVariable19
        '
        Me.btnReadVariable19.Location = New System.Drawing.Point(1174, 558)
        Me.btnReadVariable19.Name = "btnReadVariable19"
        Me.btnReadVariable19.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable19.TabIndex = 575
        Me.btnReadVariable19.Text = "読"
        Me.btnReadVariable19.UseVisualStyleBackColor = True
        '
        'txtVariable19
        '
        Me.txtVariable19.Location = New System.Drawing.Point(1064, 560)
        Me.txtVariable19.Name = "txtVariable19"
        Me.txtVariable19.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable19.TabIndex = 574
        '
        'btnReadVariable18
        '
        Me.btnReadVariable18.Location = New System.Drawing.Point(1174, 533)
        Me.btnReadVariable18.Name = "btnReadVariable18"
        Me.btnReadVariable18.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable18.TabIndex = 573
        Me.btnReadVariable18.Text = "読"
        Me.btnReadVariable18.UseVisualStyleBackColor = True
        '
        'txtVariable18
        '
        Me.txtVariable18.Location = New System.Drawing.Point(1064, 535)
        Me.txtVariable18.Name = "txtVariable18"
        Me.txtVariable18.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable18.TabIndex = 572
        '
        'btnReadVariable17
        '
        Me.btnReadVariable17.Location = New System.Drawing.Point(1174, 508)
        Me.btnReadVariable17.Name = "btnReadVariable17"
        Me.btnReadVariable17.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable17.TabIndex = 571
        Me.btnReadVariable17.Text = "読"
        Me.btnReadVariable17.UseVisualStyleBackColor = True
        '
        'txtVariable17
        '
        Me.txtVariable17.Location = New System.Drawing.Point(1064, 510)
        Me.txtVariable17.Name = "txtVariable17"
        Me.txtVariable17.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable17.TabIndex = 570
        '
        'btnReadVariable16
        '
        Me.btnReadVariable16.Location = New System.Drawing.Point(1174, 483)
        Me.btnReadVariable16.Name = "btnReadVariable16"
        Me.btnReadVariable16.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable16.TabIndex = 569
        Me.btnReadVariable16.Text = "読"
        Me.btnReadVariable16.UseVisualStyleBackColor = True
        '
        'txtVariable16
        '
        Me.txtVariable16.Location = New System.Drawing.Point(1064, 485)
        Me.txtVariable16.Name = "txtVariable16"
        Me.txtVariable16.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable16.TabIndex = 568
        '
        'btnReadVariable15
        '
        Me.btnReadVariable15.Location = New System.Drawing.Point(1174, 458)
        Me.btnReadVariable15.Name = "btnReadVariable15"
        Me.btnReadVariable15.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable15.TabIndex = 567
        Me.btnReadVariable15.Text = "読"
        Me.btnReadVariable15.UseVisualStyleBackColor = True
        '
        'txtVariable15
        '
        Me.txtVariable15.Location = New System.Drawing.Point(1064, 460)
        Me.txtVariable15.Name = "txtVariable15"
        Me.txtVariable15.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable15.TabIndex = 566
        '
        'btnReadVariable14
        '
        Me.btnReadVariable14.Location = New System.Drawing.Point(1174, 433)
        Me.btnReadVariable14.Name = "btnReadVariable14"
        Me.btnReadVariable14.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable14.TabIndex = 565
        Me.btnReadVariable14.Text = "読"
        Me.btnReadVariable14.UseVisualStyleBackColor = True
        '
        'txtVariable14
        '
        Me.txtVariable14.Location = New System.Drawing.Point(1064, 435)
        Me.txtVariable14.Name = "txtVariable14"
        Me.txtVariable14.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable14.TabIndex = 564
        '
        'btnReadVariable13
        '
        Me.btnReadVariable13.Location = New System.Drawing.Point(1174, 408)
        Me.btnReadVariable13.Name = "btnReadVariable13"
        Me.btnReadVariable13.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable13.TabIndex = 563
        Me.btnReadVariable13.Text = "読"
        Me.btnReadVariable13.UseVisualStyleBackColor = True
        '
        'txtVariable13
        '
        Me.txtVariable13.Location = New System.Drawing.Point(1064, 410)
        Me.txtVariable13.Name = "txtVariable13"
        Me.txtVariable13.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable13.TabIndex = 562
        '
        'btnReadVariable12
        '
        Me.btnReadVariable12.Location = New System.Drawing.Point(1174, 383)
        Me.btnReadVariable12.Name = "btnReadVariable12"
        Me.btnReadVariable12.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable12.TabIndex = 561
        Me.btnReadVariable12.Text = "読"
        Me.btnReadVariable12.UseVisualStyleBackColor = True
        '
        'txtVariable12
        '
        Me.txtVariable12.Location = New System.Drawing.Point(1064, 385)
        Me.txtVariable12.Name = "txtVariable12"
        Me.txtVariable12.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable12.TabIndex = 560
        '
        'btnReadVariable11
        '
        Me.btnReadVariable11.Location = New System.Drawing.Point(1174, 358)
        Me.btnReadVariable11.Name = "btnReadVariable11"
        Me.btnReadVariable11.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable11.TabIndex = 559
        Me.btnReadVariable11.Text = "読"
        Me.btnReadVariable11.UseVisualStyleBackColor = True
        '
        'txtVariable11
        '
        Me.txtVariable11.Location = New System.Drawing.Point(1064, 360)
        Me.txtVariable11.Name = "txtVariable11"
        Me.txtVariable11.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable11.TabIndex = 558
        '
        'btnReadVariable10
        '
        Me.btnReadVariable10.Location = New System.Drawing.Point(1174, 333)
        Me.btnReadVariable10.Name = "btnReadVariable10"
        Me.btnReadVariable10.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable10.TabIndex = 557
        Me.btnReadVariable10.Text = "読"
        Me.btnReadVariable10.UseVisualStyleBackColor = True
        '
        'txtVariable10
        '
        Me.txtVariable10.Location = New System.Drawing.Point(1064, 335)
        Me.txtVariable10.Name = "txtVariable10"
        Me.txtVariable10.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable10.TabIndex = 556
        '
        'btnReadVariable9
        '
        Me.btnReadVariable9.Location = New System.Drawing.Point(1174, 308)
        Me.btnReadVariable9.Name = "btnReadVariable9"
        Me.btnReadVariable9.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable9.TabIndex = 555
        Me.btnReadVariable9.Text = "読"
        Me.btnReadVariable9.UseVisualStyleBackColor = True
        '
        'txtVariable9
        '
        Me.txtVariable9.Location = New System.Drawing.Point(1064, 310)
        Me.txtVariable9.Name = "txtVariable9"
        Me.txtVariable9.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable9.TabIndex = 554
        '
        'btnReadVariable8
        '
        Me.btnReadVariable8.Location = New System.Drawing.Point(1174, 283)
        Me.btnReadVariable8.Name = "btnReadVariable8"
        Me.btnReadVariable8.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable8.TabIndex = 553
        Me.btnReadVariable8.Text = "読"
        Me.btnReadVariable8.UseVisualStyleBackColor = True
        '
        'txtVariable8
        '
        Me.txtVariable8.Location = New System.Drawing.Point(1064, 285)
        Me.txtVariable8.Name = "txtVariable8"
        Me.txtVariable8.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable8.TabIndex = 552
        '
        'btnX82battResult
        '
        Me.btnX82battResult.Location = New System.Drawing.Point(761, 557)
        Me.btnX82battResult.Name = "btnX82battResult"
        Me.btnX82battResult.Size = New System.Drawing.Size(120, 22)
        Me.btnX82battResult.TabIndex = 551
        Me.btnX82battResult.Text = "X82電池の確認"
        Me.btnX82battResult.UseVisualStyleBackColor = True
        '
        'btnChCheckerResult
        '
        Me.btnChCheckerResult.Location = New System.Drawing.Point(948, 201)
        Me.btnChCheckerResult.Name = "btnChCheckerResult"
        Me.btnChCheckerResult.Size = New System.Drawing.Size(104, 23)
        Me.btnChCheckerResult.TabIndex = 550
        Me.btnChCheckerResult.Text = "チェッカーの結果"
        Me.btnChCheckerResult.UseVisualStyleBackColor = True
        '
        'cmbMapFile
        '
        Me.cmbMapFile.AllowDrop = True
        Me.cmbMapFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMapFile.FormattingEnabled = True
        Me.cmbMapFile.Location = New System.Drawing.Point(1064, 45)
        Me.cmbMapFile.Name = "cmbMapFile"
        Me.cmbMapFile.Size = New System.Drawing.Size(150, 20)
        Me.cmbMapFile.TabIndex = 549
        '
        'btnReadVariable7
        '
        Me.btnReadVariable7.Location = New System.Drawing.Point(1174, 258)
        Me.btnReadVariable7.Name = "btnReadVariable7"
        Me.btnReadVariable7.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable7.TabIndex = 234
        Me.btnReadVariable7.Text = "読"
        Me.btnReadVariable7.UseVisualStyleBackColor = True
        '
        'txtVariable7
        '
        Me.txtVariable7.Location = New System.Drawing.Point(1064, 260)
        Me.txtVariable7.Name = "txtVariable7"
        Me.txtVariable7.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable7.TabIndex = 233
        '
        'btnReadVariable6
        '
        Me.btnReadVariable6.Location = New System.Drawing.Point(1174, 233)
        Me.btnReadVariable6.Name = "btnReadVariable6"
        Me.btnReadVariable6.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable6.TabIndex = 232
        Me.btnReadVariable6.Text = "読"
        Me.btnReadVariable6.UseVisualStyleBackColor = True
        '
        'txtVariable6
        '
        Me.txtVariable6.Location = New System.Drawing.Point(1064, 235)
        Me.txtVariable6.Name = "txtVariable6"
        Me.txtVariable6.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable6.TabIndex = 231
        '
        'btnReadVariable5
        '
        Me.btnReadVariable5.Location = New System.Drawing.Point(1174, 208)
        Me.btnReadVariable5.Name = "btnReadVariable5"
        Me.btnReadVariable5.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable5.TabIndex = 230
        Me.btnReadVariable5.Text = "読"
        Me.btnReadVariable5.UseVisualStyleBackColor = True
        '
        'txtVariable5
        '
        Me.txtVariable5.Location = New System.Drawing.Point(1064, 210)
        Me.txtVariable5.Name = "txtVariable5"
        Me.txtVariable5.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable5.TabIndex = 229
        '
        'btnReadVariable4
        '
        Me.btnReadVariable4.Location = New System.Drawing.Point(1174, 183)
        Me.btnReadVariable4.Name = "btnReadVariable4"
        Me.btnReadVariable4.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable4.TabIndex = 228
        Me.btnReadVariable4.Text = "読"
        Me.btnReadVariable4.UseVisualStyleBackColor = True
        '
        'txtVariable4
        '
        Me.txtVariable4.Location = New System.Drawing.Point(1064, 185)
        Me.txtVariable4.Name = "txtVariable4"
        Me.txtVariable4.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable4.TabIndex = 227
        '
        'btnReadVariable3
        '
        Me.btnReadVariable3.Location = New System.Drawing.Point(1174, 158)
        Me.btnReadVariable3.Name = "btnReadVariable3"
        Me.btnReadVariable3.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable3.TabIndex = 226
        Me.btnReadVariable3.Text = "読"
        Me.btnReadVariable3.UseVisualStyleBackColor = True
        '
        'txtVariable3
        '
        Me.txtVariable3.Location = New System.Drawing.Point(1064, 160)
        Me.txtVariable3.Name = "txtVariable3"
        Me.txtVariable3.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable3.TabIndex = 225
        '
        'btnReadVariable2
        '
        Me.btnReadVariable2.Location = New System.Drawing.Point(1174, 133)
        Me.btnReadVariable2.Name = "btnReadVariable2"
        Me.btnReadVariable2.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable2.TabIndex = 224
        Me.btnReadVariable2.Text = "読"
        Me.btnReadVariable2.UseVisualStyleBackColor = True
        '
        'txtVariable2
        '
        Me.txtVariable2.Location = New System.Drawing.Point(1064, 135)
        Me.txtVariable2.Name = "txtVariable2"
        Me.txtVariable2.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable2.TabIndex = 223
        '
        'btnReadVariable1
        '
        Me.btnReadVariable1.Location = New System.Drawing.Point(1174, 108)
        Me.btnReadVariable1.Name = "btnReadVariable1"
        Me.btnReadVariable1.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable1.TabIndex = 222
        Me.btnReadVariable1.Text = "読"
        Me.btnReadVariable1.UseVisualStyleBackColor = True
        '
        'txtVariable1
        '
        Me.txtVariable1.Location = New System.Drawing.Point(1064, 110)
        Me.txtVariable1.Name = "txtVariable1"
        Me.txtVariable1.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable1.TabIndex = 221
        '
        'btnReadVariable0
        '
        Me.btnReadVariable0.Location = New System.Drawing.Point(1174, 83)
        Me.btnReadVariable0.Name = "btnReadVariable0"
        Me.btnReadVariable0.Size = New System.Drawing.Size(27, 23)
        Me.btnReadVariable0.TabIndex = 220
        Me.btnReadVariable0.Text = "読"
        Me.btnReadVariable0.UseVisualStyleBackColor = True
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(1062, 70)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(29, 12)
        Me.Label119.TabIndex = 219
        Me.Label119.Text = "変数"
        '
        'txtVariable0
        '
        Me.txtVariable0.Location = New System.Drawing.Point(1064, 85)
        Me.txtVariable0.Name = "txtVariable0"
        Me.txtVariable0.Size = New System.Drawing.Size(104, 19)
        Me.txtVariable0.TabIndex = 218
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(1062, 31)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(46, 12)
        Me.Label118.TabIndex = 217
        Me.Label118.Text = "map file"
        '
        'txtCmdConfirm
        '
        Me.txtCmdConfirm.Location = New System.Drawing.Point(348, 34)
        Me.txtCmdConfirm.Name = "txtCmdConfirm"
        Me.txtCmdConfirm.ReadOnly = True
        Me.txtCmdConfirm.Size = New System.Drawing.Size(396, 19)
        Me.txtCmdConfirm.TabIndex = 215
        '
        'chkCommentHead
        '
        Me.chkCommentHead.AutoSize = True
        Me.chkCommentHead.Checked = True
        Me.chkCommentHead.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommentHead.Location = New System.Drawing.Point(34, 11)
        Me.chkCommentHead.Name = "chkCommentHead"
        Me.chkCommentHead.Size = New System.Drawing.Size(110, 16)
        Me.chkCommentHead.TabIndex = 214
        Me.chkCommentHead.Text = "ALより前はコメント"
        Me.chkCommentHead.UseVisualStyleBackColor = True
        '
        'chkCommentTail
        '
        Me.chkCommentTail.AutoSize = True
        Me.chkCommentTail.Checked = True
        Me.chkCommentTail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommentTail.Location = New System.Drawing.Point(183, 11)
        Me.chkCommentTail.Name = "chkCommentTail"
        Me.chkCommentTail.Size = New System.Drawing.Size(149, 16)
        Me.chkCommentTail.TabIndex = 213
        Me.chkCommentTail.Text = "(spaceと)//以降はコメント"
        Me.chkCommentTail.UseVisualStyleBackColor = True
        '
        'txtAllReadAdr
        '
        Me.txtAllReadAdr.Location = New System.Drawing.Point(948, 168)
        Me.txtAllReadAdr.Name = "txtAllReadAdr"
        Me.txtAllReadAdr.Size = New System.Drawing.Size(104, 19)
        Me.txtAllReadAdr.TabIndex = 212
        '
        'btnFlashRX_2
        '
        Me.btnFlashRX_2.Location = New System.Drawing.Point(882, 101)
        Me.btnFlashRX_2.Name = "btnFlashRX_2"
        Me.btnFlashRX_2.Size = New System.Drawing.Size(60, 23)
        Me.btnFlashRX_2.TabIndex = 211
        Me.btnFlashRX_2.Text = "RX FU"
        Me.btnFlashRX_2.UseVisualStyleBackColor = True
        '
        'btn2571txt2c
        '
        Me.btn2571txt2c.Location = New System.Drawing.Point(954, 234)
        Me.btn2571txt2c.Name = "btn2571txt2c"
        Me.btn2571txt2c.Size = New System.Drawing.Size(64, 54)
        Me.btn2571txt2c.TabIndex = 210
        Me.btn2571txt2c.Text = "2571 txt->C lang."
        Me.btn2571txt2c.UseVisualStyleBackColor = True
        '
        'btn2571txt2mac
        '
        Me.btn2571txt2mac.Location = New System.Drawing.Point(761, 136)
        Me.btn2571txt2mac.Name = "btn2571txt2mac"
        Me.btn2571txt2mac.Size = New System.Drawing.Size(109, 23)
        Me.btn2571txt2mac.TabIndex = 189
        Me.btn2571txt2mac.Text = "2571 txt->mac"
        Me.btn2571txt2mac.UseVisualStyleBackColor = True
        '
        'chkPortNoClose
        '
        Me.chkPortNoClose.AutoSize = True
        Me.chkPortNoClose.Location = New System.Drawing.Point(348, 11)
        Me.chkPortNoClose.Name = "chkPortNoClose"
        Me.chkPortNoClose.Size = New System.Drawing.Size(65, 16)
        Me.chkPortNoClose.TabIndex = 188
        Me.chkPortNoClose.Text = "閉じない"
        Me.chkPortNoClose.UseVisualStyleBackColor = True
        '
        'btnLoadWrite2485
        '
        Me.btnLoadWrite2485.Location = New System.Drawing.Point(922, 44)
        Me.btnLoadWrite2485.Name = "btnLoadWrite2485"
        Me.btnLoadWrite2485.Size = New System.Drawing.Size(83, 23)
        Me.btnLoadWrite2485.TabIndex = 187
        Me.btnLoadWrite2485.Text = "ケン用2485"
        Me.btnLoadWrite2485.UseVisualStyleBackColor = True
        '
        'txt2571
        '
        Me.txt2571.AllowDrop = True
        Me.txt2571.Location = New System.Drawing.Point(793, 17)
        Me.txt2571.Name = "txt2571"
        Me.txt2571.ReadOnly = True
        Me.txt2571.Size = New System.Drawing.Size(123, 19)
        Me.txt2571.TabIndex = 186
        '
        'btnLoadWrite2571
        '
        Me.btnLoadWrite2571.Location = New System.Drawing.Point(922, 15)
        Me.btnLoadWrite2571.Name = "btnLoadWrite2571"
        Me.btnLoadWrite2571.Size = New System.Drawing.Size(83, 23)
        Me.btnLoadWrite2571.TabIndex = 185
        Me.btnLoadWrite2571.Text = "ケン用2571"
        Me.btnLoadWrite2571.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank31)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank30)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank29)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank28)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank27)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank26)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank25)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank24)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank23)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank22)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank21)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank20)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank19)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank18)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank17)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank16)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank15)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank14)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank13)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank12)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank11)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank10)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank9)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank8)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank7)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank6)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank5)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank4)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank3)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank2)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank1)
        Me.GroupBox1.Controls.Add(Me.rdoCmdBank0)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(25, 625)
        Me.GroupBox1.TabIndex = 184
        Me.GroupBox1.TabStop = False
        '
        'rdoCmdBank31
        '
        Me.rdoCmdBank31.AutoSize = True
        Me.rdoCmdBank31.Location = New System.Drawing.Point(5, 593)
        Me.rdoCmdBank31.Name = "rdoCmdBank31"
        Me.rdoCmdBank31.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank31.TabIndex = 31
        Me.rdoCmdBank31.UseVisualStyleBackColor = True
        '
        'rdoCmdBank30
        '
        Me.rdoCmdBank30.AutoSize = True
        Me.rdoCmdBank30.Location = New System.Drawing.Point(5, 574)
        Me.rdoCmdBank30.Name = "rdoCmdBank30"
        Me.rdoCmdBank30.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank30.TabIndex = 30
        Me.rdoCmdBank30.UseVisualStyleBackColor = True
        '
        'rdoCmdBank29
        '
        Me.rdoCmdBank29.AutoSize = True
        Me.rdoCmdBank29.Location = New System.Drawing.Point(5, 555)
        Me.rdoCmdBank29.Name = "rdoCmdBank29"
        Me.rdoCmdBank29.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank29.TabIndex = 29
        Me.rdoCmdBank29.UseVisualStyleBackColor = True
        '
        'rdoCmdBank28
        '
        Me.rdoCmdBank28.AutoSize = True
        Me.rdoCmdBank28.Location = New System.Drawing.Point(5, 537)
        Me.rdoCmdBank28.Name = "rdoCmdBank28"
        Me.rdoCmdBank28.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank28.TabIndex = 28
        Me.rdoCmdBank28.UseVisualStyleBackColor = True
        '
        'rdoCmdBank27
        '
        Me.rdoCmdBank27.AutoSize = True
        Me.rdoCmdBank27.Location = New System.Drawing.Point(5, 518)
        Me.rdoCmdBank27.Name = "rdoCmdBank27"
        Me.rdoCmdBank27.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank27.TabIndex = 27
        Me.rdoCmdBank27.UseVisualStyleBackColor = True
        '
        'rdoCmdBank26
        '
        Me.rdoCmdBank26.AutoSize = True
        Me.rdoCmdBank26.Location = New System.Drawing.Point(5, 499)
        Me.rdoCmdBank26.Name = "rdoCmdBank26"
        Me.rdoCmdBank26.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank26.TabIndex = 26
        Me.rdoCmdBank26.UseVisualStyleBackColor = True
        '
        'rdoCmdBank25
        '
        Me.rdoCmdBank25.AutoSize = True
        Me.rdoCmdBank25.Location = New System.Drawing.Point(5, 480)
        Me.rdoCmdBank25.Name = "rdoCmdBank25"
        Me.rdoCmdBank25.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank25.TabIndex = 25
        Me.rdoCmdBank25.UseVisualStyleBackColor = True
        '
        'rdoCmdBank24
        '
        Me.rdoCmdBank24.AutoSize = True
        Me.rdoCmdBank24.Location = New System.Drawing.Point(5, 462)
        Me.rdoCmdBank24.Name = "rdoCmdBank24"
        Me.rdoCmdBank24.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank24.TabIndex = 24
        Me.rdoCmdBank24.UseVisualStyleBackColor = True
        '
        'rdoCmdBank23
        '
        Me.rdoCmdBank23.AutoSize = True
        Me.rdoCmdBank23.Location = New System.Drawing.Point(5, 443)
        Me.rdoCmdBank23.Name = "rdoCmdBank23"
        Me.rdoCmdBank23.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank23.TabIndex = 23
        Me.rdoCmdBank23.UseVisualStyleBackColor = True
        '
        'rdoCmdBank22
        '
        Me.rdoCmdBank22.AutoSize = True
        Me.rdoCmdBank22.Location = New System.Drawing.Point(5, 424)
        Me.rdoCmdBank22.Name = "rdoCmdBank22"
        Me.rdoCmdBank22.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank22.TabIndex = 22
        Me.rdoCmdBank22.UseVisualStyleBackColor = True
        '
        'rdoCmdBank21
        '
        Me.rdoCmdBank21.AutoSize = True
        Me.rdoCmdBank21.Location = New System.Drawing.Point(5, 405)
        Me.rdoCmdBank21.Name = "rdoCmdBank21"
        Me.rdoCmdBank21.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank21.TabIndex = 21
        Me.rdoCmdBank21.UseVisualStyleBackColor = True
        '
        'rdoCmdBank20
        '
        Me.rdoCmdBank20.AutoSize = True
        Me.rdoCmdBank20.Location = New System.Drawing.Point(5, 387)
        Me.rdoCmdBank20.Name = "rdoCmdBank20"
        Me.rdoCmdBank20.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank20.TabIndex = 20
        Me.rdoCmdBank20.UseVisualStyleBackColor = True
        '
        'rdoCmdBank19
        '
        Me.rdoCmdBank19.AutoSize = True
        Me.rdoCmdBank19.Location = New System.Drawing.Point(5, 368)
        Me.rdoCmdBank19.Name = "rdoCmdBank19"
        Me.rdoCmdBank19.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank19.TabIndex = 19
        Me.rdoCmdBank19.UseVisualStyleBackColor = True
        '
        'rdoCmdBank18
        '
        Me.rdoCmdBank18.AutoSize = True
        Me.rdoCmdBank18.Location = New System.Drawing.Point(5, 349)
        Me.rdoCmdBank18.Name = "rdoCmdBank18"
        Me.rdoCmdBank18.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank18.TabIndex = 18
        Me.rdoCmdBank18.UseVisualStyleBackColor = True
        '
        'rdoCmdBank17
        '
        Me.rdoCmdBank17.AutoSize = True
        Me.rdoCmdBank17.Location = New System.Drawing.Point(5, 330)
        Me.rdoCmdBank17.Name = "rdoCmdBank17"
        Me.rdoCmdBank17.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank17.TabIndex = 17
        Me.rdoCmdBank17.UseVisualStyleBackColor = True
        '
        'rdoCmdBank16
        '
        Me.rdoCmdBank16.AutoSize = True
        Me.rdoCmdBank16.Location = New System.Drawing.Point(5, 312)
        Me.rdoCmdBank16.Name = "rdoCmdBank16"
        Me.rdoCmdBank16.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank16.TabIndex = 16
        Me.rdoCmdBank16.UseVisualStyleBackColor = True
        '
        'rdoCmdBank15
        '
        Me.rdoCmdBank15.AutoSize = True
        Me.rdoCmdBank15.Location = New System.Drawing.Point(5, 293)
        Me.rdoCmdBank15.Name = "rdoCmdBank15"
        Me.rdoCmdBank15.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank15.TabIndex = 15
        Me.rdoCmdBank15.UseVisualStyleBackColor = True
        '
        'rdoCmdBank14
        '
        Me.rdoCmdBank14.AutoSize = True
        Me.rdoCmdBank14.Location = New System.Drawing.Point(5, 274)
        Me.rdoCmdBank14.Name = "rdoCmdBank14"
        Me.rdoCmdBank14.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank14.TabIndex = 14
        Me.rdoCmdBank14.UseVisualStyleBackColor = True
        '
        'rdoCmdBank13
        '
        Me.rdoCmdBank13.AutoSize = True
        Me.rdoCmdBank13.Location = New System.Drawing.Point(5, 255)
        Me.rdoCmdBank13.Name = "rdoCmdBank13"
        Me.rdoCmdBank13.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank13.TabIndex = 13
        Me.rdoCmdBank13.UseVisualStyleBackColor = True
        '
        'rdoCmdBank12
        '
        Me.rdoCmdBank12.AutoSize = True
        Me.rdoCmdBank12.Location = New System.Drawing.Point(5, 237)
        Me.rdoCmdBank12.Name = "rdoCmdBank12"
        Me.rdoCmdBank12.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank12.TabIndex = 12
        Me.rdoCmdBank12.UseVisualStyleBackColor = True
        '
        'rdoCmdBank11
        '
        Me.rdoCmdBank11.AutoSize = True
        Me.rdoCmdBank11.Location = New System.Drawing.Point(5, 218)
        Me.rdoCmdBank11.Name = "rdoCmdBank11"
        Me.rdoCmdBank11.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank11.TabIndex = 11
        Me.rdoCmdBank11.UseVisualStyleBackColor = True
        '
        'rdoCmdBank10
        '
        Me.rdoCmdBank10.AutoSize = True
        Me.rdoCmdBank10.Location = New System.Drawing.Point(5, 199)
        Me.rdoCmdBank10.Name = "rdoCmdBank10"
        Me.rdoCmdBank10.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank10.TabIndex = 10
        Me.rdoCmdBank10.UseVisualStyleBackColor = True
        '
        'rdoCmdBank9
        '
        Me.rdoCmdBank9.AutoSize = True
        Me.rdoCmdBank9.Location = New System.Drawing.Point(5, 180)
        Me.rdoCmdBank9.Name = "rdoCmdBank9"
        Me.rdoCmdBank9.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank9.TabIndex = 9
        Me.rdoCmdBank9.UseVisualStyleBackColor = True
        '
        'rdoCmdBank8
        '
        Me.rdoCmdBank8.AutoSize = True
        Me.rdoCmdBank8.Location = New System.Drawing.Point(5, 162)
        Me.rdoCmdBank8.Name = "rdoCmdBank8"
        Me.rdoCmdBank8.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank8.TabIndex = 8
        Me.rdoCmdBank8.UseVisualStyleBackColor = True
        '
        'rdoCmdBank7
        '
        Me.rdoCmdBank7.AutoSize = True
        Me.rdoCmdBank7.Location = New System.Drawing.Point(5, 143)
        Me.rdoCmdBank7.Name = "rdoCmdBank7"
        Me.rdoCmdBank7.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank7.TabIndex = 7
        Me.rdoCmdBank7.UseVisualStyleBackColor = True
        '
        'rdoCmdBank6
        '
        Me.rdoCmdBank6.AutoSize = True
        Me.rdoCmdBank6.Location = New System.Drawing.Point(5, 124)
        Me.rdoCmdBank6.Name = "rdoCmdBank6"
        Me.rdoCmdBank6.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank6.TabIndex = 6
        Me.rdoCmdBank6.UseVisualStyleBackColor = True
        '
        'rdoCmdBank5
        '
        Me.rdoCmdBank5.AutoSize = True
        Me.rdoCmdBank5.Location = New System.Drawing.Point(5, 105)
        Me.rdoCmdBank5.Name = "rdoCmdBank5"
        Me.rdoCmdBank5.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank5.TabIndex = 5
        Me.rdoCmdBank5.UseVisualStyleBackColor = True
        '
        'rdoCmdBank4
        '
        Me.rdoCmdBank4.AutoSize = True
        Me.rdoCmdBank4.Location = New System.Drawing.Point(5, 87)
        Me.rdoCmdBank4.Name = "rdoCmdBank4"
        Me.rdoCmdBank4.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank4.TabIndex = 4
        Me.rdoCmdBank4.UseVisualStyleBackColor = True
        '
        'rdoCmdBank3
        '
        Me.rdoCmdBank3.AutoSize = True
        Me.rdoCmdBank3.Location = New System.Drawing.Point(5, 68)
        Me.rdoCmdBank3.Name = "rdoCmdBank3"
        Me.rdoCmdBank3.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank3.TabIndex = 3
        Me.rdoCmdBank3.UseVisualStyleBackColor = True
        '
        'rdoCmdBank2
        '
        Me.rdoCmdBank2.AutoSize = True
        Me.rdoCmdBank2.Location = New System.Drawing.Point(5, 49)
        Me.rdoCmdBank2.Name = "rdoCmdBank2"
        Me.rdoCmdBank2.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank2.TabIndex = 2
        Me.rdoCmdBank2.UseVisualStyleBackColor = True
        '
        'rdoCmdBank1
        '
        Me.rdoCmdBank1.AutoSize = True
        Me.rdoCmdBank1.Location = New System.Drawing.Point(5, 30)
        Me.rdoCmdBank1.Name = "rdoCmdBank1"
        Me.rdoCmdBank1.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank1.TabIndex = 1
        Me.rdoCmdBank1.UseVisualStyleBackColor = True
        '
        'rdoCmdBank0
        '
        Me.rdoCmdBank0.AutoSize = True
        Me.rdoCmdBank0.Location = New System.Drawing.Point(5, 12)
        Me.rdoCmdBank0.Name = "rdoCmdBank0"
        Me.rdoCmdBank0.Size = New System.Drawing.Size(14, 13)
        Me.rdoCmdBank0.TabIndex = 0
        Me.rdoCmdBank0.UseVisualStyleBackColor = True
        '
        'txtHFnameCmd
        '
        Me.txtHFnameCmd.Location = New System.Drawing.Point(761, 585)
        Me.txtHFnameCmd.Name = "txtHFnameCmd"
        Me.txtHFnameCmd.ReadOnly = True
        Me.txtHFnameCmd.Size = New System.Drawing.Size(257, 19)
        Me.txtHFnameCmd.TabIndex = 183
        '
        'btnConfirmBTstate
        '
        Me.btnConfirmBTstate.Location = New System.Drawing.Point(954, 294)
        Me.btnConfirmBTstate.Name = "btnConfirmBTstate"
        Me.btnConfirmBTstate.Size = New System.Drawing.Size(64, 34)
        Me.btnConfirmBTstate.TabIndex = 182
        Me.btnConfirmBTstate.Text = "確認"
        Me.btnConfirmBTstate.UseVisualStyleBackColor = True
        '
        'btnListClear
        '
        Me.btnListClear.Location = New System.Drawing.Point(887, 294)
        Me.btnListClear.Name = "btnListClear"
        Me.btnListClear.Size = New System.Drawing.Size(55, 34)
        Me.btnListClear.TabIndex = 178
        Me.btnListClear.Text = "クリア"
        Me.btnListClear.UseVisualStyleBackColor = True
        '
        'txtDebug
        '
        Me.txtDebug.Location = New System.Drawing.Point(873, 515)
        Me.txtDebug.Name = "txtDebug"
        Me.txtDebug.Size = New System.Drawing.Size(145, 19)
        Me.txtDebug.TabIndex = 177
        Me.txtDebug.Visible = False
        '
        'btDeletePairing
        '
        Me.btDeletePairing.Location = New System.Drawing.Point(898, 464)
        Me.btDeletePairing.Name = "btDeletePairing"
        Me.btDeletePairing.Size = New System.Drawing.Size(120, 34)
        Me.btDeletePairing.TabIndex = 176
        Me.btDeletePairing.Text = "選択した機器を削除"
        Me.btDeletePairing.UseVisualStyleBackColor = True
        '
        'btConnectPairing
        '
        Me.btConnectPairing.Location = New System.Drawing.Point(761, 464)
        Me.btConnectPairing.Name = "btConnectPairing"
        Me.btConnectPairing.Size = New System.Drawing.Size(120, 34)
        Me.btConnectPairing.TabIndex = 175
        Me.btConnectPairing.Text = "選択した機器に接続"
        Me.btConnectPairing.UseVisualStyleBackColor = True
        '
        'btReadPairing
        '
        Me.btReadPairing.Location = New System.Drawing.Point(761, 294)
        Me.btReadPairing.Name = "btReadPairing"
        Me.btReadPairing.Size = New System.Drawing.Size(120, 34)
        Me.btReadPairing.TabIndex = 174
        Me.btReadPairing.Text = "ペアリング情報取得"
        Me.btReadPairing.UseVisualStyleBackColor = True
        '
        'listPairing
        '
        Me.listPairing.FormattingEnabled = True
        Me.listPairing.HorizontalScrollbar = True
        Me.listPairing.ItemHeight = 12
        Me.listPairing.Location = New System.Drawing.Point(761, 334)
        Me.listPairing.Name = "listPairing"
        Me.listPairing.Size = New System.Drawing.Size(257, 124)
        Me.listPairing.TabIndex = 173
        '
        'btnCmd26
        '
        Me.btnCmd26.Location = New System.Drawing.Point(597, 605)
        Me.btnCmd26.Name = "btnCmd26"
        Me.btnCmd26.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd26.TabIndex = 172
        Me.btnCmd26.UseVisualStyleBackColor = True
        Me.btnCmd26.Visible = False
        '
        'txtCmd26
        '
        Me.txtCmd26.Location = New System.Drawing.Point(348, 608)
        Me.txtCmd26.Name = "txtCmd26"
        Me.txtCmd26.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd26.TabIndex = 171
        Me.txtCmd26.Visible = False
        '
        'btnCmd25
        '
        Me.btnCmd25.Location = New System.Drawing.Point(597, 580)
        Me.btnCmd25.Name = "btnCmd25"
        Me.btnCmd25.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd25.TabIndex = 170
        Me.btnCmd25.UseVisualStyleBackColor = True
        Me.btnCmd25.Visible = False
        '
        'btnCmd24
        '
        Me.btnCmd24.Location = New System.Drawing.Point(282, 632)
        Me.btnCmd24.Name = "btnCmd24"
        Me.btnCmd24.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd24.TabIndex = 169
        Me.btnCmd24.UseVisualStyleBackColor = True
        '
        'btnCmd23
        '
        Me.btnCmd23.Location = New System.Drawing.Point(282, 607)
        Me.btnCmd23.Name = "btnCmd23"
        Me.btnCmd23.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd23.TabIndex = 168
        Me.btnCmd23.UseVisualStyleBackColor = True
        '
        'txtCmd25
        '
        Me.txtCmd25.Location = New System.Drawing.Point(348, 583)
        Me.txtCmd25.Name = "txtCmd25"
        Me.txtCmd25.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd25.TabIndex = 167
        Me.txtCmd25.Visible = False
        '
        'txtCmd24
        '
        Me.txtCmd24.Location = New System.Drawing.Point(33, 635)
        Me.txtCmd24.Name = "txtCmd24"
        Me.txtCmd24.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd24.TabIndex = 166
        '
        'txtCmd23
        '
        Me.txtCmd23.Location = New System.Drawing.Point(33, 610)
        Me.txtCmd23.Name = "txtCmd23"
        Me.txtCmd23.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd23.TabIndex = 165
        '
        'btnCmd22
        '
        Me.btnCmd22.Location = New System.Drawing.Point(282, 582)
        Me.btnCmd22.Name = "btnCmd22"
        Me.btnCmd22.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd22.TabIndex = 164
        Me.btnCmd22.UseVisualStyleBackColor = True
        '
        'btnCmd21
        '
        Me.btnCmd21.Location = New System.Drawing.Point(282, 557)
        Me.btnCmd21.Name = "btnCmd21"
        Me.btnCmd21.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd21.TabIndex = 163
        Me.btnCmd21.UseVisualStyleBackColor = True
        '
        'btnCmd20
        '
        Me.btnCmd20.Location = New System.Drawing.Point(282, 532)
        Me.btnCmd20.Name = "btnCmd20"
        Me.btnCmd20.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd20.TabIndex = 162
        Me.btnCmd20.UseVisualStyleBackColor = True
        '
        'txtCmd22
        '
        Me.txtCmd22.Location = New System.Drawing.Point(33, 585)
        Me.txtCmd22.Name = "txtCmd22"
        Me.txtCmd22.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd22.TabIndex = 161
        '
        'txtCmd21
        '
        Me.txtCmd21.Location = New System.Drawing.Point(33, 560)
        Me.txtCmd21.Name = "txtCmd21"
        Me.txtCmd21.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd21.TabIndex = 160
        '
        'txtCmd20
        '
        Me.txtCmd20.Location = New System.Drawing.Point(33, 535)
        Me.txtCmd20.Name = "txtCmd20"
        Me.txtCmd20.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd20.TabIndex = 159
        '
        'btnHSpairingMode
        '
        Me.btnHSpairingMode.Location = New System.Drawing.Point(894, 604)
        Me.btnHSpairingMode.Name = "btnHSpairingMode"
        Me.btnHSpairingMode.Size = New System.Drawing.Size(127, 23)
        Me.btnHSpairingMode.TabIndex = 158
        Me.btnHSpairingMode.Text = "80/87 pairing mode"
        Me.btnHSpairingMode.UseVisualStyleBackColor = True
        '
        'btnDPX2pairingMode
        '
        Me.btnDPX2pairingMode.Location = New System.Drawing.Point(761, 604)
        Me.btnDPX2pairingMode.Name = "btnDPX2pairingMode"
        Me.btnDPX2pairingMode.Size = New System.Drawing.Size(127, 23)
        Me.btnDPX2pairingMode.TabIndex = 157
        Me.btnDPX2pairingMode.Text = "DPX2 pairing mode"
        Me.btnDPX2pairingMode.UseVisualStyleBackColor = True
        '
        'btnEzRestart
        '
        Me.btnEzRestart.Location = New System.Drawing.Point(761, 107)
        Me.btnEzRestart.Name = "btnEzRestart"
        Me.btnEzRestart.Size = New System.Drawing.Size(83, 23)
        Me.btnEzRestart.TabIndex = 156
        Me.btnEzRestart.Text = "EZ restart"
        Me.btnEzRestart.UseVisualStyleBackColor = True
        '
        'txtTimeout
        '
        Me.txtTimeout.AllowDrop = True
        Me.txtTimeout.Location = New System.Drawing.Point(694, 7)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(50, 19)
        Me.txtTimeout.TabIndex = 155
        Me.txtTimeout.Text = "1000"
        '
        'chkTimeout
        '
        Me.chkTimeout.AutoSize = True
        Me.chkTimeout.Checked = True
        Me.chkTimeout.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTimeout.Location = New System.Drawing.Point(600, 9)
        Me.chkTimeout.Name = "chkTimeout"
        Me.chkTimeout.Size = New System.Drawing.Size(88, 16)
        Me.chkTimeout.TabIndex = 52
        Me.chkTimeout.Text = "Timeout(ms)"
        Me.chkTimeout.UseVisualStyleBackColor = True
        '
        'txtMOTx1_2
        '
        Me.txtMOTx1_2.AllowDrop = True
        Me.txtMOTx1_2.Location = New System.Drawing.Point(882, 76)
        Me.txtMOTx1_2.Name = "txtMOTx1_2"
        Me.txtMOTx1_2.ReadOnly = True
        Me.txtMOTx1_2.Size = New System.Drawing.Size(123, 19)
        Me.txtMOTx1_2.TabIndex = 29
        '
        'pbar2
        '
        Me.pbar2.Location = New System.Drawing.Point(882, 130)
        Me.pbar2.Name = "pbar2"
        Me.pbar2.Size = New System.Drawing.Size(123, 28)
        Me.pbar2.Step = 1
        Me.pbar2.TabIndex = 49
        Me.pbar2.Visible = False
        '
        'btnFlashX1_2
        '
        Me.btnFlashX1_2.Enabled = False
        Me.btnFlashX1_2.Location = New System.Drawing.Point(945, 101)
        Me.btnFlashX1_2.Name = "btnFlashX1_2"
        Me.btnFlashX1_2.Size = New System.Drawing.Size(60, 23)
        Me.btnFlashX1_2.TabIndex = 29
        Me.btnFlashX1_2.Text = "X1 FU"
        Me.btnFlashX1_2.UseVisualStyleBackColor = True
        '
        'btnALLCD
        '
        Me.btnALLCD.Location = New System.Drawing.Point(451, 9)
        Me.btnALLCD.Name = "btnALLCD"
        Me.btnALLCD.Size = New System.Drawing.Size(83, 18)
        Me.btnALLCD.TabIndex = 154
        Me.btnALLCD.Text = "LCD read"
        Me.btnALLCD.UseVisualStyleBackColor = True
        '
        'btnCmd11
        '
        Me.btnCmd11.Location = New System.Drawing.Point(282, 307)
        Me.btnCmd11.Name = "btnCmd11"
        Me.btnCmd11.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd11.TabIndex = 144
        Me.btnCmd11.UseVisualStyleBackColor = True
        '
        'btnCmd19
        '
        Me.btnCmd19.Location = New System.Drawing.Point(282, 507)
        Me.btnCmd19.Name = "btnCmd19"
        Me.btnCmd19.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd19.TabIndex = 153
        Me.btnCmd19.UseVisualStyleBackColor = True
        '
        'btnCmd12
        '
        Me.btnCmd12.Location = New System.Drawing.Point(282, 332)
        Me.btnCmd12.Name = "btnCmd12"
        Me.btnCmd12.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd12.TabIndex = 145
        Me.btnCmd12.UseVisualStyleBackColor = True
        '
        'btnCmd18
        '
        Me.btnCmd18.Location = New System.Drawing.Point(282, 482)
        Me.btnCmd18.Name = "btnCmd18"
        Me.btnCmd18.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd18.TabIndex = 152
        Me.btnCmd18.UseVisualStyleBackColor = True
        '
        'btnCmd10
        '
        Me.btnCmd10.Location = New System.Drawing.Point(282, 283)
        Me.btnCmd10.Name = "btnCmd10"
        Me.btnCmd10.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd10.TabIndex = 146
        Me.btnCmd10.UseVisualStyleBackColor = True
        '
        'btnCmd17
        '
        Me.btnCmd17.Location = New System.Drawing.Point(282, 457)
        Me.btnCmd17.Name = "btnCmd17"
        Me.btnCmd17.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd17.TabIndex = 151
        Me.btnCmd17.UseVisualStyleBackColor = True
        '
        'btnCmd14
        '
        Me.btnCmd14.Location = New System.Drawing.Point(282, 382)
        Me.btnCmd14.Name = "btnCmd14"
        Me.btnCmd14.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd14.TabIndex = 150
        Me.btnCmd14.UseVisualStyleBackColor = True
        '
        'btnCmd16
        '
        Me.btnCmd16.Location = New System.Drawing.Point(282, 432)
        Me.btnCmd16.Name = "btnCmd16"
        Me.btnCmd16.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd16.TabIndex = 149
        Me.btnCmd16.UseVisualStyleBackColor = True
        '
        'btnCmd15
        '
        Me.btnCmd15.Location = New System.Drawing.Point(282, 407)
        Me.btnCmd15.Name = "btnCmd15"
        Me.btnCmd15.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd15.TabIndex = 148
        Me.btnCmd15.UseVisualStyleBackColor = True
        '
        'btnCmd13
        '
        Me.btnCmd13.Location = New System.Drawing.Point(282, 357)
        Me.btnCmd13.Name = "btnCmd13"
        Me.btnCmd13.Size = New System.Drawing.Size(50, 23)
        Me.btnCmd13.TabIndex = 147
        Me.btnCmd13.UseVisualStyleBackColor = True
        '
        'txtCmd10
        '
        Me.txtCmd10.Location = New System.Drawing.Point(33, 285)
        Me.txtCmd10.Name = "txtCmd10"
        Me.txtCmd10.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd10.TabIndex = 134
        '
        'txtCmd11
        '
        Me.txtCmd11.Location = New System.Drawing.Point(33, 310)
        Me.txtCmd11.Name = "txtCmd11"
        Me.txtCmd11.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd11.TabIndex = 135
        '
        'txtCmd12
        '
        Me.txtCmd12.Location = New System.Drawing.Point(33, 335)
        Me.txtCmd12.Name = "txtCmd12"
        Me.txtCmd12.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd12.TabIndex = 136
        '
        'txtCmd19
        '
        Me.txtCmd19.Location = New System.Drawing.Point(33, 510)
        Me.txtCmd19.Name = "txtCmd19"
        Me.txtCmd19.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd19.TabIndex = 143
        '
        'txtCmd13
        '
        Me.txtCmd13.Location = New System.Drawing.Point(33, 360)
        Me.txtCmd13.Name = "txtCmd13"
        Me.txtCmd13.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd13.TabIndex = 137
        '
        'txtCmd18
        '
        Me.txtCmd18.Location = New System.Drawing.Point(33, 485)
        Me.txtCmd18.Name = "txtCmd18"
        Me.txtCmd18.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd18.TabIndex = 142
        '
        'txtCmd14
        '
        Me.txtCmd14.Location = New System.Drawing.Point(33, 385)
        Me.txtCmd14.Name = "txtCmd14"
        Me.txtCmd14.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd14.TabIndex = 138
        '
        'txtCmd15
        '
        Me.txtCmd15.Location = New System.Drawing.Point(33, 410)
        Me.txtCmd15.Name = "txtCmd15"
        Me.txtCmd15.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd15.TabIndex = 139
        '
        'txtCmd16
        '
        Me.txtCmd16.Location = New System.Drawing.Point(33, 435)
        Me.txtCmd16.Name = "txtCmd16"
        Me.txtCmd16.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd16.TabIndex = 140
        '
        'txtCmd17
        '
        Me.txtCmd17.Location = New System.Drawing.Point(33, 460)
        Me.txtCmd17.Name = "txtCmd17"
        Me.txtCmd17.Size = New System.Drawing.Size(243, 19)
        Me.txtCmd17.TabIndex = 141
        '
        'btnEEPROMload
        '
        Me.btnEEPROMload.Location = New System.Drawing.Point(859, 224)
        Me.btnEEPROMload.Name = "btnEEPROMload"
        Me.btnEEPROMload.Size = New System.Drawing.Size(83, 23)
        Me.btnEEPROMload.TabIndex = 132
        Me.btnEEPROMload.Text = "Data Load"
        Me.btnEEPROMload.UseVisualStyleBackColor = True
        '
        'btnEEPROMsave
        '
        Me.btnEEPROMsave.Location = New System.Drawing.Point(859, 195)
        Me.btnEEPROMsave.Name = "btnEEPROMsave"
        Me.btnEEPROMsave.Size = New System.Drawing.Size(83, 23)
        Me.btnEEPROMsave.TabIndex = 131
        Me.btnEEPROMsave.Text = "Data Save"
        Me.btnEEPROMsave.UseVisualStyleBackColor = True
        '
        'btnAllWrite
        '
        Me.btnAllWrite.Enabled = False
        Me.btnAllWrite.Location = New System.Drawing.Point(859, 253)
        Me.btnAllWrite.Name = "btnAllWrite"
        Me.btnAllWrite.Size = New System.Drawing.Size(83, 23)
        Me.btnAllWrite.TabIndex = 130
        Me.btnAllWrite.Text = "ALL write"
        Me.btnAllWrite.UseVisualStyleBackColor = True
        '
        'btnAllRead
        '
        Me.btnAllRead.Location = New System.Drawing.Point(859, 166)
        Me.btnAllRead.Name = "btnAllRead"
        Me.btnAllRead.Size = New System.Drawing.Size(83, 23)
        Me.btnAllRead.TabIndex = 129
        Me.btnAllRead.Text = "ALL read"
        Me.btnAllRead.UseVisualStyleBackColor = True
        '
        'btnBK2write
        '
        Me.btnBK2write.Enabled = False
        Me.btnBK2write.Location = New System.Drawing.Point(761, 253)
        Me.btnBK2write.Name = "btnBK2write"
        Me.btnBK2write.Size = New System.Drawing.Size(83, 23)
        Me.btnBK2write.TabIndex = 128
        Me.btnBK2write.Text = "BK2 write"
        Me.btnBK2write.UseVisualStyleBackColor = True
        '
        'btnBK2read
        '
        Me.btnBK2read.Location = New System.Drawing.Point(761, 224)
        Me.btnBK2read.Name = "btnBK2read"
        Me.btnBK2read.Size = New System.Drawing.Size(83, 23)
        Me.btnBK2read.TabIndex = 127
        Me.btnBK2read.Text = "BK2 read"
        Me.btnBK2read.UseVisualStyleBackColor = True
        '
        'btnBKwrite
        '
        Me.btnBKwrite.Enabled = False
        Me.btnBKwrite.Location = New System.Drawing.Point(761, 195)
        Me.btnBKwrite.Name = "btnBKwrite"
        Me.btnBKwrite.Size = New System.Drawing.Size(83, 23)
        Me.btnBKwrite.TabIndex = 126
        Me.btnBKwrite.Text = "BK write"
        Me.btnBKwrite.UseVisualStyleBackColor = True
        '
        'btnBKread
        '
        Me.btnBKread.Location = New System.Drawing.Point(761, 166)
        Me.btnBKread.Name = "btnBKread"
        Me.btnBKread.Size = New System.Drawing.Size(83, 23)
        Me.btnBKread.TabIndex = 125
        Me.btnBKread.Text = "BK read"
        Me.btnBKread.UseVisualStyleBackColor = True
        '
        'btnCpuReset
        '
        Me.btnCpuReset.Location = New System.Drawing.Point(761, 78)
        Me.btnCpuReset.Name = "btnCpuReset"
        Me.btnCpuReset.Size = New System.Drawing.Size(83, 23)
        Me.btnCpuReset.TabIndex = 124
        Me.btnCpuReset.Text = "CPU Reset"
        Me.btnCpuReset.UseVisualStyleBackColor = True
        '
        'btnUserReset2
        '
        Me.btnUserReset2.Location = New System.Drawing.Point(761, 49)
        Me.btnUserReset2.Name = "btnUserReset2"
        Me.btnUserReset2.Size = New System.Drawing.Size(83, 23)
        Me.btnUserReset2.TabIndex = 123
        Me.btnUserReset2.Text = "User Reset"
        Me.btnUserReset2.UseVisualStyleBackColor = True
        '
        'TabPageAdjTest
        '
        Me.TabPageAdjTest.Controls.Add(Me.grpTexio)
        Me.TabPageAdjTest.Controls.Add(Me.btnTestCSopp)
        Me.TabPageAdjTest.Controls.Add(Me.lblFreqTestRx)
        Me.TabPageAdjTest.Controls.Add(Me.lblFreqTestTx)
        Me.TabPageAdjTest.Controls.Add(Me.lblFreqAdjRx)
        Me.TabPageAdjTest.Controls.Add(Me.lblFreqAdjTx)
        Me.TabPageAdjTest.Controls.Add(Me.txtFreqTestRx)
        Me.TabPageAdjTest.Controls.Add(Me.txtFreqAdjRx)
        Me.TabPageAdjTest.Controls.Add(Me.txtFreqTestTx)
        Me.TabPageAdjTest.Controls.Add(Me.txtFreqAdjTx)
        Me.TabPageAdjTest.Controls.Add(Me.btnBTvoxADget)
        Me.TabPageAdjTest.Controls.Add(Me.TextBox1)
        Me.TabPageAdjTest.Controls.Add(Me.btnGotoAndStartAging)
        Me.TabPageAdjTest.Controls.Add(Me.chkAlarmCheck)
        Me.TabPageAdjTest.Controls.Add(Me.btnGotoAging)
        Me.TabPageAdjTest.Controls.Add(Me.chkAdjAndTest)
        Me.TabPageAdjTest.Controls.Add(Me.chkAllCh)
        Me.TabPageAdjTest.Controls.Add(Me.chkDisableMacAddressCheck)
        Me.TabPageAdjTest.Controls.Add(Me.lblBBtest)
        Me.TabPageAdjTest.Controls.Add(Me.txtSinc)
        Me.TabPageAdjTest.Controls.Add(Me.txtNoSinc)
        Me.TabPageAdjTest.Controls.Add(Me.txtTexioSettingVoltage)
        Me.TabPageAdjTest.Controls.Add(Me.btnOpenClosePWA)
        Me.TabPageAdjTest.Controls.Add(Me.txtMacAddress)
        Me.TabPageAdjTest.Controls.Add(Me.lblMacAddress)
        Me.TabPageAdjTest.Controls.Add(Me.chkJapanese)
        Me.TabPageAdjTest.Controls.Add(Me.lbl5Wjudge)
        Me.TabPageAdjTest.Controls.Add(Me.txt5Wjudge)
        Me.TabPageAdjTest.Controls.Add(Me.lbl5Wadj)
        Me.TabPageAdjTest.Controls.Add(Me.txt5Wadj)
        Me.TabPageAdjTest.Controls.Add(Me.btnTestMode)
        Me.TabPageAdjTest.Controls.Add(Me.grpModel)
        Me.TabPageAdjTest.Controls.Add(Me.btnSaveCheckedItem)
        Me.TabPageAdjTest.Controls.Add(Me.btnReadSave)
        Me.TabPageAdjTest.Controls.Add(Me.btnTestCS)
        Me.TabPageAdjTest.Controls.Add(Me.Label1)
        Me.TabPageAdjTest.Controls.Add(Me.btnStop)
        Me.TabPageAdjTest.Controls.Add(Me.btnSave)
        Me.TabPageAdjTest.Controls.Add(Me.btnUserReset)
        Me.TabPageAdjTest.Controls.Add(Me.btnAllBlack)
        Me.TabPageAdjTest.Controls.Add(Me.btnExitFact)
        Me.TabPageAdjTest.Controls.Add(Me.btnClearTextbox)
        Me.TabPageAdjTest.Controls.Add(Me.grpTest)
        Me.TabPageAdjTest.Controls.Add(Me.grpAdj)
        Me.TabPageAdjTest.Controls.Add(Me.txtProgress)
        Me.TabPageAdjTest.Controls.Add(Me.txt014dev)
        Me.TabPageAdjTest.Controls.Add(Me.txt014fskErr)
        Me.TabPageAdjTest.Controls.Add(Me.txt014Pow)
        Me.TabPageAdjTest.Controls.Add(Me.txtRF014ser)
        Me.TabPageAdjTest.Controls.Add(Me.txt014freq)
        Me.TabPageAdjTest.Controls.Add(Me.btnDis)
        Me.TabPageAdjTest.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAdjTest.Name = "TabPageAdjTest"
        Me.TabPageAdjTest.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAdjTest.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageAdjTest.TabIndex = 2
        Me.TabPageAdjTest.Text = "Adj & Test"
        Me.TabPageAdjTest.UseVisualStyleBackColor = True
        '
        'grpTexio
        '
        Me.grpTexio.Controls.Add(Me.txt1kHzExtTerm)
        Me.grpTexio.Controls.Add(Me.btn1kHzExtTerm)
        Me.grpTexio.Controls.Add(Me.chkTexio)
        Me.grpTexio.Controls.Add(Me.txt1kHz4pole)
        Me.grpTexio.Controls.Add(Me.txtPARcorrectionValue)
        Me.grpTexio.Controls.Add(Me.txt1kHzEMS97)
        Me.grpTexio.Controls.Add(Me.btn1kHz4pole)
        Me.grpTexio.Controls.Add(Me.lblPARcorrectionValue)
        Me.grpTexio.Controls.Add(Me.btn1kHzEMS97)

    End Sub
End Class
