Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()
        Me.btnDmy1.Text = "AL~DJX100"
        Me.btnDmy1.UseVisualStyleBackColor = True
        '
        'btnDebug035AM
        '
        Me.btnDebug035AM.Location = New System.Drawing.Point(23, 148)
        Me.btnDebug035AM.Name = "btnDebug035AM"
        Me.btnDebug035AM.Size = New System.Drawing.Size(64, 23)
        Me.btnDebug035AM.TabIndex = 293
        Me.btnDebug035AM.Text = "AM"
        Me.btnDebug035AM.UseVisualStyleBackColor = True
        '
        'chkOSinOre
        '
        Me.chkOSinOre.AutoSize = True
        Me.chkOSinOre.Location = New System.Drawing.Point(48, 214)
        Me.chkOSinOre.Name = "chkOSinOre"
        Me.chkOSinOre.Size = New System.Drawing.Size(39, 16)
        Me.chkOSinOre.TabIndex = 211
        Me.chkOSinOre.Text = "OS"
        Me.chkOSinOre.UseVisualStyleBackColor = True
        '
        'btnDebugAutoSave
        '
        Me.btnDebugAutoSave.Location = New System.Drawing.Point(799, 517)
        Me.btnDebugAutoSave.Name = "btnDebugAutoSave"
        Me.btnDebugAutoSave.Size = New System.Drawing.Size(117, 23)
        Me.btnDebugAutoSave.TabIndex = 210
        Me.btnDebugAutoSave.Text = "データ保存デバッグ"
        Me.btnDebugAutoSave.UseVisualStyleBackColor = True
        '
        'btnDebug035FM
        '
        Me.btnDebug035FM.Location = New System.Drawing.Point(23, 119)
        Me.btnDebug035FM.Name = "btnDebug035FM"
        Me.btnDebug035FM.Size = New System.Drawing.Size(64, 23)
        Me.btnDebug035FM.TabIndex = 292
        Me.btnDebug035FM.Text = "FM"
        Me.btnDebug035FM.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(168, 190)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 28)
        Me.Button1.TabIndex = 509
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(168, 224)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(95, 19)
        Me.TextBox2.TabIndex = 510
        '
        'txtRenesasOffset
        '
        Me.txtRenesasOffset.Location = New System.Drawing.Point(473, 633)
        Me.txtRenesasOffset.Name = "txtRenesasOffset"
        Me.txtRenesasOffset.Size = New System.Drawing.Size(64, 19)
        Me.txtRenesasOffset.TabIndex = 209
        '
        'btnGetCharInfo
        '
        Me.btnGetCharInfo.Location = New System.Drawing.Point(301, 631)
        Me.btnGetCharInfo.Name = "btnGetCharInfo"
        Me.btnGetCharInfo.Size = New System.Drawing.Size(50, 23)
        Me.btnGetCharInfo.TabIndex = 208
        Me.btnGetCharInfo.Text = "1文字"
        Me.btnGetCharInfo.UseVisualStyleBackColor = True
        '
        'txtCharCode
        '
        Me.txtCharCode.Location = New System.Drawing.Point(403, 633)
        Me.txtCharCode.Name = "txtCharCode"
        Me.txtCharCode.Size = New System.Drawing.Size(64, 19)
        Me.txtCharCode.TabIndex = 207
        '
        'txtCharacter
        '
        Me.txtCharacter.Location = New System.Drawing.Point(357, 633)
        Me.txtCharacter.Name = "txtCharacter"
        Me.txtCharacter.Size = New System.Drawing.Size(40, 19)
        Me.txtCharacter.TabIndex = 205
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(299, 610)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(415, 12)
        Me.Label3.TabIndex = 204
        Me.Label3.Text = "↑ルネサスオリジナル配列の16*16のフォントを縦横変換して受信機で扱いやすい" &
    "形式に"
        '
        'txtFontConvert
        '
        Me.txtFontConvert.AllowDrop = True
        Me.txtFontConvert.Location = New System.Drawing.Point(301, 587)
        Me.txtFontConvert.Name = "txtFontConvert"
        Me.txtFontConvert.ReadOnly = True
        Me.txtFontConvert.Size = New System.Drawing.Size(376, 19)
        Me.txtFontConvert.TabIndex = 203
        '
        'txtPsKeyNewCmdTest
        '
        Me.txtPsKeyNewCmdTest.Location = New System.Drawing.Point(26, 533)
        Me.txtPsKeyNewCmdTest.Name = "txtPsKeyNewCmdTest"
        Me.txtPsKeyNewCmdTest.Size = New System.Drawing.Size(130, 19)
        Me.txtPsKeyNewCmdTest.TabIndex = 200
        '
        'btnPsKeyNewCmdTest
        '
        Me.btnPsKeyNewCmdTest.Location = New System.Drawing.Point(26, 504)
        Me.btnPsKeyNewCmdTest.Name = "btnPsKeyNewCmdTest"
        Me.btnPsKeyNewCmdTest.Size = New System.Drawing.Size(130, 23)
        Me.btnPsKeyNewCmdTest.TabIndex = 199
        Me.btnPsKeyNewCmdTest.Text = "PS key 新コマンド検証"
        Me.btnPsKeyNewCmdTest.UseVisualStyleBackColor = True
        '
        'btnShutdown
        '
        Me.btnShutdown.Location = New System.Drawing.Point(698, 504)
        Me.btnShutdown.Name = "btnShutdown"
        Me.btnShutdown.Size = New System.Drawing.Size(75, 23)
        Me.btnShutdown.TabIndex = 198
        Me.btnShutdown.Text = "もう帰る"
        Me.btnShutdown.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(109, 451)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(27, 12)
        Me.Label41.TabIndex = 197
        Me.Label41.Text = "byte"
        '
        'txtByte
        '
        Me.txtByte.Location = New System.Drawing.Point(26, 448)
        Me.txtByte.Name = "txtByte"
        Me.txtByte.Size = New System.Drawing.Size(77, 19)
        Me.txtByte.TabIndex = 196
        '
        'btnCopyOreOutput
        '
        Me.btnCopyOreOutput.Location = New System.Drawing.Point(245, 26)
        Me.btnCopyOreOutput.Name = "btnCopyOreOutput"
        Me.btnCopyOreOutput.Size = New System.Drawing.Size(50, 23)
        Me.btnCopyOreOutput.TabIndex = 195
        Me.btnCopyOreOutput.Text = "copy"
        Me.btnCopyOreOutput.UseVisualStyleBackColor = True
        '
        'btnCopyOreInput
        '
        Me.btnCopyOreInput.Location = New System.Drawing.Point(163, 277)
        Me.btnCopyOreInput.Name = "btnCopyOreInput"
        Me.btnCopyOreInput.Size = New System.Drawing.Size(50, 23)
        Me.btnCopyOreInput.TabIndex = 194
        Me.btnCopyOreInput.Text = "copy"
        Me.btnCopyOreInput.UseVisualStyleBackColor = True
        '
        'btnClearOreInput
        '
        Me.btnClearOreInput.Location = New System.Drawing.Point(219, 277)
        Me.btnClearOreInput.Name = "btnClearOreInput"
        Me.btnClearOreInput.Size = New System.Drawing.Size(22, 23)
        Me.btnClearOreInput.TabIndex = 193
        Me.btnClearOreInput.Text = "x"
        Me.btnClearOreInput.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(142, 451)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 12)
        Me.Label40.TabIndex = 192
        Me.Label40.Text = "CRC"
        '
        'txtCRC
        '
        Me.txtCRC.Location = New System.Drawing.Point(177, 448)
        Me.txtCRC.Name = "txtCRC"
        Me.txtCRC.Size = New System.Drawing.Size(64, 19)
        Me.txtCRC.TabIndex = 191
        '
        'btnWhitening
        '
        Me.btnWhitening.Location = New System.Drawing.Point(245, 419)
        Me.btnWhitening.Name = "btnWhitening"
        Me.btnWhitening.Size = New System.Drawing.Size(50, 23)
        Me.btnWhitening.TabIndex = 190
        Me.btnWhitening.Text = "white"
        Me.btnWhitening.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(299, 539)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(372, 12)
        Me.Label39.TabIndex = 189
        Me.Label39.Text = "↑CQオーム作のBMPをドロップしたらG7/X11にそのまま埋め込める形式に変換"
        '
        'txtCQohm
        '
        Me.txtCQohm.AllowDrop = True
        Me.txtCQohm.Location = New System.Drawing.Point(301, 517)
        Me.txtCQohm.Name = "txtCQohm"
        Me.txtCQohm.ReadOnly = True
        Me.txtCQohm.Size = New System.Drawing.Size(376, 19)
        Me.txtCQohm.TabIndex = 61
        '
        'txtManualCmd
        '
        Me.txtManualCmd.AllowDrop = True
        Me.txtManualCmd.Location = New System.Drawing.Point(698, 48)
        Me.txtManualCmd.Name = "txtManualCmd"
        Me.txtManualCmd.ReadOnly = True
        Me.txtManualCmd.Size = New System.Drawing.Size(299, 19)
        Me.txtManualCmd.TabIndex = 60
        '
        'txtManualRes
        '
        Me.txtManualRes.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtManualRes.Location = New System.Drawing.Point(698, 84)
        Me.txtManualRes.Multiline = True
        Me.txtManualRes.Name = "txtManualRes"
        Me.txtManualRes.ReadOnly = True
        Me.txtManualRes.Size = New System.Drawing.Size(299, 358)
        Me.txtManualRes.TabIndex = 59
        '
        'txtFile2
        '
        Me.txtFile2.Location = New System.Drawing.Point(98, 68)
        Me.txtFile2.Name = "txtFile2"
        Me.txtFile2.Size = New System.Drawing.Size(128, 19)
        Me.txtFile2.TabIndex = 58
        Me.txtFile2.Text = "d:\al\m60main\"
        '
        'txtFile1
        '
        Me.txtFile1.Location = New System.Drawing.Point(98, 43)
        Me.txtFile1.Name = "txtFile1"
        Me.txtFile1.Size = New System.Drawing.Size(128, 19)
        Me.txtFile1.TabIndex = 57
        Me.txtFile1.Text = "d:\al\s70\"
        '
        'btnHex2Bin
        '
        Me.btnHex2Bin.Location = New System.Drawing.Point(44, 236)
        Me.btnHex2Bin.Name = "btnHex2Bin"
        Me.btnHex2Bin.Size = New System.Drawing.Size(75, 23)
        Me.btnHex2Bin.TabIndex = 56
        Me.btnHex2Bin.Text = "HEX -> BIN"
        Me.btnHex2Bin.UseVisualStyleBackColor = True
        Me.btnHex2Bin.Visible = False
        '
        'btnExpandSMS
        '
        Me.btnExpandSMS.Location = New System.Drawing.Point(98, 277)
        Me.btnExpandSMS.Name = "btnExpandSMS"
        Me.btnExpandSMS.Size = New System.Drawing.Size(75, 23)
        Me.btnExpandSMS.TabIndex = 55
        Me.btnExpandSMS.Text = "Expand"
        Me.btnExpandSMS.UseVisualStyleBackColor = True
        Me.btnExpandSMS.Visible = False
        '
        'btnMakeSMS
        '
        Me.btnMakeSMS.Location = New System.Drawing.Point(26, 277)
        Me.btnMakeSMS.Name = "btnMakeSMS"
        Me.btnMakeSMS.Size = New System.Drawing.Size(75, 23)
        Me.btnMakeSMS.TabIndex = 54
        Me.btnMakeSMS.Text = "Make"
        Me.btnMakeSMS.UseVisualStyleBackColor = True
        Me.btnMakeSMS.Visible = False
        '
        'txtSMS
        '
        Me.txtSMS.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSMS.Location = New System.Drawing.Point(26, 306)
        Me.txtSMS.Multiline = True
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Size = New System.Drawing.Size(217, 136)
        Me.txtSMS.TabIndex = 53
        '
        'btnFC2
        '
        Me.btnFC2.Location = New System.Drawing.Point(98, 101)
        Me.btnFC2.Name = "btnFC2"
        Me.btnFC2.Size = New System.Drawing.Size(75, 23)
        Me.btnFC2.TabIndex = 52
        Me.btnFC2.Text = "FC2"
        Me.btnFC2.UseVisualStyleBackColor = True
        '
        'txtFC
        '
        Me.txtFC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFC.Location = New System.Drawing.Point(301, 26)
        Me.txtFC.Multiline = True
        Me.txtFC.Name = "txtFC"
        Me.txtFC.ReadOnly = True
        Me.txtFC.Size = New System.Drawing.Size(376, 477)
        Me.txtFC.TabIndex = 51
        '
        'TabPageX82
        '
        Me.TabPageX82.Controls.Add(Me.btnPsLink0Clear)
        Me.TabPageX82.Controls.Add(Me.btnClear82CpuID)
        Me.TabPageX82.Controls.Add(Me.txt82CpuID)
        Me.TabPageX82.Controls.Add(Me.btn82CpuID)
        Me.TabPageX82.Controls.Add(Me.chk82finishSound)
        Me.TabPageX82.Controls.Add(Me.btnSaveFolderName82)
        Me.TabPageX82.Controls.Add(Me.txtSaveFolderName82)
        Me.TabPageX82.Controls.Add(Me.grp82sense)
        Me.TabPageX82.Controls.Add(Me.chk82FreqOffset)
        Me.TabPageX82.Controls.Add(Me.txt82FreqOffset)
        Me.TabPageX82.Controls.Add(Me.btnExitFact3)
        Me.TabPageX82.Controls.Add(Me.txt82smtNraw)
        Me.TabPageX82.Controls.Add(Me.txt82sqlNraw)
        Me.TabPageX82.Controls.Add(Me.txt82smtAraw)
        Me.TabPageX82.Controls.Add(Me.txt82sqlAraw)
        Me.TabPageX82.Controls.Add(Me.btnSaveFileFromMe82)
        Me.TabPageX82.Controls.Add(Me.btnFrom82toMe)
        Me.TabPageX82.Controls.Add(Me.btnSaveCheckedItem82)
        Me.TabPageX82.Controls.Add(Me.txt82senseImagePrevResult)
        Me.TabPageX82.Controls.Add(Me.txt82sensePrevResult)
        Me.TabPageX82.Controls.Add(Me.txt82senseSaveFileForNG)
        Me.TabPageX82.Controls.Add(Me.btn82senseSaveFile)
        Me.TabPageX82.Controls.Add(Me.txt82senseSaveFile)
        Me.TabPageX82.Controls.Add(Me.txtRF007mode)
        Me.TabPageX82.Controls.Add(Me.GroupBox21)
        Me.TabPageX82.Controls.Add(Me.GroupBox5)
        Me.TabPageX82.Controls.Add(Me.txtProgress82)
        Me.TabPageX82.Controls.Add(Me.txtRF007serial)
        Me.TabPageX82.Controls.Add(Me.cmdRfConnect)
        Me.TabPageX82.Location = New System.Drawing.Point(4, 22)
        Me.TabPageX82.Name = "TabPageX82"
        Me.TabPageX82.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageX82.Size = New System.Drawing.Size(1232, 664)
        Me.TabPageX82.TabIndex = 15
        Me.TabPageX82.Text = "X82 fact"
        Me.TabPageX82.UseVisualStyleBackColor = True
        '
        'btnPsLink0Clear
        '
        Me.btnPsLink0Clear.Location = New System.Drawing.Point(864, 547)
        Me.btnPsLink0Clear.Name = "btnPsLink0Clear"
        Me.btnPsLink0Clear.Size = New System.Drawing.Size(194, 23)
        Me.btnPsLink0Clear.TabIndex = 664
        Me.btnPsLink0Clear.Text = "Try shipping NG 16 recover"
        Me.btnPsLink0Clear.UseVisualStyleBackColor = True
        '
        'btnClear82CpuID
        '
        Me.btnClear82CpuID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClear82CpuID.Location = New System.Drawing.Point(728, 624)
        Me.btnClear82CpuID.Name = "btnClear82CpuID"
        Me.btnClear82CpuID.Size = New System.Drawing.Size(69, 23)
        Me.btnClear82CpuID.TabIndex = 663
        Me.btnClear82CpuID.Text = "CLEAR"
        Me.btnClear82CpuID.UseVisualStyleBackColor = True
        '
        'txt82CpuID
        '
        Me.txt82CpuID.Location = New System.Drawing.Point(184, 626)
        Me.txt82CpuID.Name = "txt82CpuID"
        Me.txt82CpuID.Size = New System.Drawing.Size(538, 19)
        Me.txt82CpuID.TabIndex = 663
        '
        'btn82CpuID
        '
        Me.btn82CpuID.Location = New System.Drawing.Point(114, 624)
        Me.btn82CpuID.Name = "btn82CpuID"
        Me.btn82CpuID.Size = New System.Drawing.Size(64, 23)
        Me.btn82CpuID.TabIndex = 662
        Me.btn82CpuID.Text = "CPU ID"
        Me.btn82CpuID.UseVisualStyleBackColor = True
        '
        'chk82finishSound
        '
        Me.chk82finishSound.AutoSize = True
        Me.chk82finishSound.Checked = True
        Me.chk82finishSound.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk82finishSound.Location = New System.Drawing.Point(849, 590)
        Me.chk82finishSound.Name = "chk82finishSound"
        Me.chk82finishSound.Size = New System.Drawing.Size(90, 16)
        Me.chk82finishSound.TabIndex = 661
        Me.chk82finishSound.Text = "Finish Sound"
        Me.chk82finishSound.UseVisualStyleBackColor = True
        '
        'btnSaveFolderName82
        '
        Me.btnSaveFolderName82.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveFolderName82.Location = New System.Drawing.Point(883, 187)
        Me.btnSaveFolderName82.Name = "btnSaveFolderName82"
        Me.btnSaveFolderName82.Size = New System.Drawing.Size(80, 23)
        Me.btnSaveFolderName82.TabIndex = 653
        Me.btnSaveFolderName82.Text = "Save Folder"
        Me.btnSaveFolderName82.UseVisualStyleBackColor = True
        '
        'txtSaveFolderName82
        '
        Me.txtSaveFolderName82.Enabled = False
        Me.txtSaveFolderName82.Location = New System.Drawing.Point(969, 189)
        Me.txtSaveFolderName82.Name = "txtSaveFolderName82"
        Me.txtSaveFolderName82.Size = New System.Drawing.Size(243, 19)
        Me.txtSaveFolderName82.TabIndex = 652
        '
        'grp82sense
        '
        Me.grp82sense.Controls.Add(Me.btn82senseStart)
        Me.grp82sense.Controls.Add(Me.txt82senseStart)
        Me.grp82sense.Controls.Add(Me.txt82senseEnd)
        Me.grp82sense.Controls.Add(Me.txt82senseNowFreq)
        Me.grp82sense.Controls.Add(Me.txt82senseMod)
        Me.grp82sense.Controls.Add(Me.txt82senseNowResult)
        Me.grp82sense.Controls.Add(Me.Label120)
        Me.grp82sense.Controls.Add(Me.Label121)
        Me.grp82sense.Controls.Add(Me.txt82senseStep)
        Me.grp82sense.Controls.Add(Me.Label122)
        Me.grp82sense.Controls.Add(Me.txt82senseImageNowResult)
        Me.grp82sense.Location = New System.Drawing.Point(43, 427)
        Me.grp82sense.Name = "grp82sense"
        Me.grp82sense.Size = New System.Drawing.Size(289, 179)
        Me.grp82sense.TabIndex = 651
        Me.grp82sense.TabStop = False
        Me.grp82sense.Visible = False
        '
        'btn82senseStart
        '
        Me.btn82senseStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn82senseStart.Location = New System.Drawing.Point(28, 18)
        Me.btn82senseStart.Name = "btn82senseStart"
        Me.btn82senseStart.Size = New System.Drawing.Size(94, 23)
        Me.btn82senseStart.TabIndex = 596
        Me.btn82senseStart.Text = "Sense start"
        Me.btn82senseStart.UseVisualStyleBackColor = True
        '
        'txt82senseStart
        '
        Me.txt82senseStart.Location = New System.Drawing.Point(27, 47)
        Me.txt82senseStart.Name = "txt82senseStart"
        Me.txt82senseStart.Size = New System.Drawing.Size(37, 19)
        Me.txt82senseStart.TabIndex = 592
        Me.txt82senseStart.Text = "108"
        '
        'txt82senseEnd
        '
        Me.txt82senseEnd.Location = New System.Drawing.Point(141, 54)
        Me.txt82senseEnd.Name = "txt82senseEnd"
        Me.txt82senseEnd.Size = New System.Drawing.Size(37, 19)
        Me.txt82senseEnd.TabIndex = 593
        Me.txt82senseEnd.Text = "470"
        '
        'txt82senseNowFreq
        '
        Me.txt82senseNowFreq.Location = New System.Drawing.Point(27, 97)
        Me.txt82senseNowFreq.Name = "txt82senseNowFreq"
        Me.txt82senseNowFreq.Size = New System.Drawing.Size(95, 19)
        Me.txt82senseNowFreq.TabIndex = 594
        '
        'txt82senseMod
        '
        Me.txt82senseMod.Location = New System.Drawing.Point(141, 97)
        Me.txt82senseMod.Name = "txt82senseMod"
        Me.txt82senseMod.Size = New System.Drawing.Size(60, 19)
        Me.txt82senseMod.TabIndex = 595
        '
        'txt82senseNowResult
        '
        Me.txt82senseNowResult.Location = New System.Drawing.Point(27, 122)
        Me.txt82senseNowResult.Name = "txt82senseNowResult"
        Me.txt82senseNowResult.Size = New System.Drawing.Size(196, 19)
        Me.txt82senseNowResult.TabIndex = 597
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(70, 50)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(45, 12)
        Me.Label120.TabIndex = 602
        Me.Label120.Text = "MHzから"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(184, 57)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(46, 12)
        Me.Label121.TabIndex = 603
        Me.Label121.Text = "MHzまで"
        '
        'txt82senseStep
        '
        Me.txt82senseStep.Location = New System.Drawing.Point(28, 72)
        Me.txt82senseStep.Name = "txt82senseStep"
        Me.txt82senseStep.Size = New System.Drawing.Size(37, 19)
        Me.txt82senseStep.TabIndex = 604
        Me.txt82senseStep.Text = "10"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(71, 75)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(80, 12)
        Me.Label122.TabIndex = 605
        Me.Label122.Text = "MHz間隔でやる"
        '
        'txt82senseImageNowResult
        '
        Me.txt82senseImageNowResult.Location = New System.Drawing.Point(28, 147)
        Me.txt82senseImageNowResult.Name = "txt82senseImageNowResult"
        Me.txt82senseImageNowResult.Size = New System.Drawing.Size(196, 19)
        Me.txt82senseImageNowResult.TabIndex = 606
        '
        'chk82FreqOffset
        '
        Me.chk82FreqOffset.AutoSize = True
        Me.chk82FreqOffset.Location = New System.Drawing.Point(627, 19)
        Me.chk82FreqOffset.Name = "chk82FreqOffset"
        Me.chk82FreqOffset.Size = New System.Drawing.Size(108, 16)
        Me.chk82FreqOffset.TabIndex = 649
        Me.chk82FreqOffset.Text = "Freq offset(kHz)"
        Me.chk82FreqOffset.UseVisualStyleBackColor = True
        '
        'txt82FreqOffset
        '
        Me.txt82FreqOffset.Location = New System.Drawing.Point(627, 35)
        Me.txt82FreqOffset.Name = "txt82FreqOffset"
        Me.txt82FreqOffset.Size = New System.Drawing.Size(95, 19)
        Me.txt82FreqOffset.TabIndex = 619
        Me.txt82FreqOffset.Text = "100"
        Me.txt82FreqOffset.Visible = False
        '
        'btnExitFact3
        '
        Me.btnExitFact3.Location = New System.Drawing.Point(728, 34)
        Me.btnExitFact3.Name = "btnExitFact3"
        Me.btnExitFact3.Size = New System.Drawing.Size(98, 23)
        Me.btnExitFact3.TabIndex = 618
        Me.btnExitFact3.Text = "Exit Factory"
        Me.btnExitFact3.UseVisualStyleBackColor = True
        '
        'txt82smtNraw
        '
        Me.txt82smtNraw.Location = New System.Drawing.Point(872, 353)
        Me.txt82smtNraw.Name = "txt82smtNraw"
        Me.txt82smtNraw.Size = New System.Drawing.Size(243, 19)
        Me.txt82smtNraw.TabIndex = 616
        '
        'txt82sqlNraw
        '
        Me.txt82sqlNraw.Location = New System.Drawing.Point(872, 328)
        Me.txt82sqlNraw.Name = "txt82sqlNraw"
        Me.txt82sqlNraw.Size = New System.Drawing.Size(243, 19)
        Me.txt82sqlNraw.TabIndex = 614
        '
        'txt82smtAraw
        '
        Me.txt82smtAraw.Location = New System.Drawing.Point(872, 503)
        Me.txt82smtAraw.Name = "txt82smtAraw"
        Me.txt82smtAraw.Size = New System.Drawing.Size(243, 19)
        Me.txt82smtAraw.TabIndex = 617
        '
        'txt82sqlAraw
        '
        Me.txt82sqlAraw.Location = New System.Drawing.Point(872, 478)
        Me.txt82sqlAraw.Name = "txt82sqlAraw"
        Me.txt82sqlAraw.Size = New System.Drawing.Size(243, 19)
        Me.txt82sqlAraw.TabIndex = 615
        '
        'btnSaveFileFromMe82
        '
        Me.btnSaveFileFromMe82.Location = New System.Drawing.Point(1110, 119)
        Me.btnSaveFileFromMe82.Name = "btnSaveFileFromMe82"
        Me.btnSaveFileFromMe82.Size = New System.Drawing.Size(102, 62)
        Me.btnSaveFileFromMe82.TabIndex = 613
        Me.btnSaveFileFromMe82.Text = "Save To File"
        Me.btnSaveFileFromMe82.UseVisualStyleBackColor = True
        '
        'btnFrom82toMe
        '
        Me.btnFrom82toMe.Location = New System.Drawing.Point(1002, 119)
        Me.btnFrom82toMe.Name = "btnFrom82toMe"
        Me.btnFrom82toMe.Size = New System.Drawing.Size(102, 62)
        Me.btnFrom82toMe.TabIndex = 612
        Me.btnFrom82toMe.Text = "From RADIO to ME"
        Me.btnFrom82toMe.UseVisualStyleBackColor = True
        '
        'btnSaveCheckedItem82
        '
        Me.btnSaveCheckedItem82.Location = New System.Drawing.Point(883, 119)
        Me.btnSaveCheckedItem82.Name = "btnSaveCheckedItem82"
        Me.btnSaveCheckedItem82.Size = New System.Drawing.Size(113, 62)
        Me.btnSaveCheckedItem82.TabIndex = 611
        Me.btnSaveCheckedItem82.Text = "Write to RADIO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " from ME(update checked Test" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "item only)"
        Me.btnSaveCheckedItem82.UseVisualStyleBackColor = True
        '
        'txt82senseImagePrevResult
        '
        Me.txt82senseImagePrevResult.Location = New System.Drawing.Point(1023, 639)
        Me.txt82senseImagePrevResult.Name = "txt82senseImagePrevResult"
        Me.txt82senseImagePrevResult.Size = New System.Drawing.Size(196, 19)
        Me.txt82senseImagePrevResult.TabIndex = 607
        Me.txt82senseImagePrevResult.Visible = False
        '
        'txt82sensePrevResult
        '
        Me.txt82sensePrevResult.Location = New System.Drawing.Point(1022, 614)
        Me.txt82sensePrevResult.Name = "txt82sensePrevResult"
        Me.txt82sensePrevResult.Size = New System.Drawing.Size(196, 19)
        Me.txt82sensePrevResult.TabIndex = 601
        Me.txt82sensePrevResult.Visible = False
        '
        'txt82senseSaveFileForNG
        '
        Me.txt82senseSaveFileForNG.AllowDrop = True
        Me.txt82senseSaveFileForNG.Location = New System.Drawing.Point(794, 639)
        Me.txt82senseSaveFileForNG.Name = "txt82senseSaveFileForNG"
        Me.txt82senseSaveFileForNG.ReadOnly = True
        Me.txt82senseSaveFileForNG.Size = New System.Drawing.Size(222, 19)
        Me.txt82senseSaveFileForNG.TabIndex = 600
        Me.txt82senseSaveFileForNG.Visible = False
        '
        'btn82senseSaveFile
        '
        Me.btn82senseSaveFile.Location = New System.Drawing.Point(1143, 586)
        Me.btn82senseSaveFile.Name = "btn82senseSaveFile"
        Me.btn82senseSaveFile.Size = New System.Drawing.Size(75, 23)
        Me.btn82senseSaveFile.TabIndex = 599
        Me.btn82senseSaveFile.Text = "File"
        Me.btn82senseSaveFile.UseVisualStyleBackColor = True
        Me.btn82senseSaveFile.Visible = False
        '
        'txt82senseSaveFile
        '
        Me.txt82senseSaveFile.AllowDrop = True
        Me.txt82senseSaveFile.Location = New System.Drawing.Point(794, 614)
        Me.txt82senseSaveFile.Name = "txt82senseSaveFile"
        Me.txt82senseSaveFile.ReadOnly = True
        Me.txt82senseSaveFile.Size = New System.Drawing.Size(222, 19)
        Me.txt82senseSaveFile.TabIndex = 598
        Me.txt82senseSaveFile.Visible = False
        '
        'txtRF007mode
        '
        Me.txtRF007mode.Enabled = False
        Me.txtRF007mode.Location = New System.Drawing.Point(883, 85)
        Me.txtRF007mode.Name = "txtRF007mode"
        Me.txtRF007mode.Size = New System.Drawing.Size(100, 19)
        Me.txtRF007mode.TabIndex = 591
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.TextBox15)
        Me.GroupBox21.Controls.Add(Me.txt82shippingCorrectVal)
        Me.GroupBox21.Controls.Add(Me.chk82shipping)
        Me.GroupBox21.Controls.Add(Me.txt82shippingResult)
        Me.GroupBox21.Controls.Add(Me.TextBox13)
        Me.GroupBox21.Controls.Add(Me.TextBox16)
        Me.GroupBox21.Controls.Add(Me.TextBox14)
        Me.GroupBox21.Controls.Add(Me.chk82commIF)
        Me.GroupBox21.Controls.Add(Me.txt82commIF)
        Me.GroupBox21.Controls.Add(Me.btnEnterTestModeX82)
        Me.GroupBox21.Controls.Add(Me.chk82chip)
        Me.GroupBox21.Controls.Add(Me.lbl82passLv)
        Me.GroupBox21.Controls.Add(Me.lbl82SGoutput)
        Me.GroupBox21.Controls.Add(Me.TextBox27)
        Me.GroupBox21.Controls.Add(Me.txt82chip)
        Me.GroupBox21.Controls.Add(Me.TextBox28)
        Me.GroupBox21.Controls.Add(Me.TextBox29)
        Me.GroupBox21.Controls.Add(Me.TextBox30)
        Me.GroupBox21.Controls.Add(Me.txt82sqlA_SG)
        Me.GroupBox21.Controls.Add(Me.txt82smtA_SG)
        Me.GroupBox21.Controls.Add(Me.TextBox33)
        Me.GroupBox21.Controls.Add(Me.TextBox34)
        Me.GroupBox21.Controls.Add(Me.TextBox35)
        Me.GroupBox21.Controls.Add(Me.TextBox36)
        Me.GroupBox21.Controls.Add(Me.TextBox37)
        Me.GroupBox21.Controls.Add(Me.TextBox38)
        Me.GroupBox21.Controls.Add(Me.txt82sqlN_SG)
        Me.GroupBox21.Controls.Add(Me.txt82smtN_SG)
        Me.GroupBox21.Controls.Add(Me.txt82attPass)
        Me.GroupBox21.Controls.Add(Me.TextBox22)
        Me.GroupBox21.Controls.Add(Me.txt82bp1Pass)
        Me.GroupBox21.Controls.Add(Me.txt82distApass)
        Me.GroupBox21.Controls.Add(Me.TextBox25)
        Me.GroupBox21.Controls.Add(Me.TextBox26)
        Me.GroupBox21.Controls.Add(Me.txt82bp2Pass)
        Me.GroupBox21.Controls.Add(Me.txt82bp3Pass)
        Me.GroupBox21.Controls.Add(Me.txt82bp4Pass)
        Me.GroupBox21.Controls.Add(Me.txt82distNpass)
        Me.GroupBox21.Controls.Add(Me.txt82snNpass)
        Me.GroupBox21.Controls.Add(Me.txt82afNpass)
        Me.GroupBox21.Controls.Add(Me.TextBox19)
        Me.GroupBox21.Controls.Add(Me.TextBox20)
        Me.GroupBox21.Controls.Add(Me.lblAutoSave82)
        Me.GroupBox21.Controls.Add(Me.chkAutoSave82)
        Me.GroupBox21.Controls.Add(Me.btn82test)
        Me.GroupBox21.Controls.Add(Me.txt82bp2)
        Me.GroupBox21.Controls.Add(Me.txt82bp3)
        Me.GroupBox21.Controls.Add(Me.txt82bp4)
        Me.GroupBox21.Controls.Add(Me.btnCheck82test)
        Me.GroupBox21.Controls.Add(Me.txt82bp1)
        Me.GroupBox21.Controls.Add(Me.btnClear82test)
        Me.GroupBox21.Controls.Add(Me.txt82distN)
        Me.GroupBox21.Controls.Add(Me.txt82distA)
        Me.GroupBox21.Controls.Add(Me.chk82tr2280)
        Me.GroupBox21.Controls.Add(Me.txt82snN)
        Me.GroupBox21.Controls.Add(Me.chk82att)
        Me.GroupBox21.Controls.Add(Me.txt82afN)
        Me.GroupBox21.Controls.Add(Me.txt82tr2280)
        Me.GroupBox21.Controls.Add(Me.chk82bp3)
        Me.GroupBox21.Controls.Add(Me.txt82att)
        Me.GroupBox21.Controls.Add(Me.chk82bp2)
        Me.GroupBox21.Controls.Add(Me.chk82smtN)
        Me.GroupBox21.Controls.Add(Me.chk82bp4)
        Me.GroupBox21.Controls.Add(Me.chk82sqlN)
        Me.GroupBox21.Controls.Add(Me.chk82bp1)
        Me.GroupBox21.Controls.Add(Me.chk82distN)
        Me.GroupBox21.Controls.Add(Me.chk82afN)
        Me.GroupBox21.Controls.Add(Me.chk82smtA)
        Me.GroupBox21.Controls.Add(Me.txt82smtN)
        Me.GroupBox21.Controls.Add(Me.chk82snN)
        Me.GroupBox21.Controls.Add(Me.txt82sqlN)
        Me.GroupBox21.Controls.Add(Me.txt82smtA)
        Me.GroupBox21.Controls.Add(Me.chk82distA)
        Me.GroupBox21.Controls.Add(Me.txt82sqlA)
        Me.GroupBox21.Controls.Add(Me.chk82sqlA)
        Me.GroupBox21.Location = New System.Drawing.Point(354, 63)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(489, 543)
        Me.GroupBox21.TabIndex = 587
        Me.GroupBox21.TabStop = False
        '
        'TextBox15
        '
        Me.TextBox15.Enabled = False
        Me.TextBox15.Location = New System.Drawing.Point(119, 509)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(43, 19)
        Me.TextBox15.TabIndex = 662
        Me.TextBox15.Visible = False
        '
        'txt82shippingCorrectVal
        '
        Me.txt82shippingCorrectVal.Enabled = False
        Me.txt82shippingCorrectVal.Location = New System.Drawing.Point(119, 484)
        Me.txt82shippingCorrectVal.Name = "txt82shippingCorrectVal"
        Me.txt82shippingCorrectVal.Size = New System.Drawing.Size(92, 19)
        Me.txt82shippingCorrectVal.TabIndex = 658
        Me.txt82shippingCorrectVal.Text = "E79AD314"
        '
        'chk82shipping
        '
        Me.chk82shipping.AutoSize = True
        Me.chk82shipping.Location = New System.Drawing.Point(23, 485)
        Me.chk82shipping.Name = "chk82shipping"
        Me.chk82shipping.Size = New System.Drawing.Size(83, 16)
        Me.chk82shipping.TabIndex = 657
        Me.chk82shipping.Text = "[SHIPPING]"
        Me.chk82shipping.UseVisualStyleBackColor = True
        '
        'txt82shippingResult
        '
        Me.txt82shippingResult.Location = New System.Drawing.Point(217, 483)
        Me.txt82shippingResult.Name = "txt82shippingResult"
        Me.txt82shippingResult.Size = New System.Drawing.Size(243, 19)
        Me.txt82shippingResult.TabIndex = 656
        '
        'TextBox13
        '
        Me.TextBox13.Enabled = False
        Me.TextBox13.Location = New System.Drawing.Point(119, 459)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(43, 19)
        Me.TextBox13.TabIndex = 655
        Me.TextBox13.Visible = False
        '
        'TextBox16
        '
        Me.TextBox16.Enabled = False
        Me.TextBox16.Location = New System.Drawing.Point(168, 509)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(43, 19)
        Me.TextBox16.TabIndex = 661
        Me.TextBox16.Visible = False
        '
        'TextBox14
        '
        Me.TextBox14.Enabled = False
        Me.TextBox14.Location = New System.Drawing.Point(168, 459)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(43, 19)
        Me.TextBox14.TabIndex = 654
        Me.TextBox14.Visible = False
        '
        'chk82commIF
        '
        Me.chk82commIF.AutoSize = True
        Me.chk82commIF.Location = New System.Drawing.Point(23, 460)
        Me.chk82commIF.Name = "chk82commIF"
        Me.chk82commIF.Size = New System.Drawing.Size(76, 16)
        Me.chk82commIF.TabIndex = 653
        Me.chk82commIF.Text = "[COMMIF]"
        Me.chk82commIF.UseVisualStyleBackColor = True
        '
        'txt82commIF
        '
        Me.txt82commIF.Location = New System.Drawing.Point(217, 458)
        Me.txt82commIF.Name = "txt82commIF"
        Me.txt82commIF.Size = New System.Drawing.Size(243, 19)
        Me.txt82commIF.TabIndex = 652
        '
        'btnEnterTestModeX82
        '
        Me.btnEnterTestModeX82.Location = New System.Drawing.Point(374, 18)
        Me.btnEnterTestModeX82.Name = "btnEnterTestModeX82"
        Me.btnEnterTestModeX82.Size = New System.Drawing.Size(98, 23)
        Me.btnEnterTestModeX82.TabIndex = 651
        Me.btnEnterTestModeX82.Text = "Enter Test Mode"
        Me.btnEnterTestModeX82.UseVisualStyleBackColor = True
        '
        'chk82chip
        '
        Me.chk82chip.AutoSize = True
        Me.chk82chip.Location = New System.Drawing.Point(23, 510)
        Me.chk82chip.Name = "chk82chip"
        Me.chk82chip.Size = New System.Drawing.Size(58, 16)
        Me.chk82chip.TabIndex = 660
        Me.chk82chip.Text = "[CHIP]"
        Me.chk82chip.UseVisualStyleBackColor = True
        '
        'lbl82passLv
        '
        Me.lbl82passLv.AutoSize = True
        Me.lbl82passLv.Location = New System.Drawing.Point(168, 94)
        Me.lbl82passLv.Name = "lbl82passLv"
        Me.lbl82passLv.Size = New System.Drawing.Size(52, 12)
        Me.lbl82passLv.TabIndex = 639
        Me.lbl82passLv.Text = "PASS Lv."
        '
        'lbl82SGoutput
        '
        Me.lbl82SGoutput.AutoSize = True
        Me.lbl82SGoutput.Location = New System.Drawing.Point(106, 94)
        Me.lbl82SGoutput.Name = "lbl82SGoutput"
        Me.lbl82SGoutput.Size = New System.Drawing.Size(56, 12)
        Me.lbl82SGoutput.TabIndex = 638
        Me.lbl82SGoutput.Text = "SG output"
        '
        'TextBox27
        '
        Me.TextBox27.Enabled = False
        Me.TextBox27.Location = New System.Drawing.Point(119, 309)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(43, 19)
        Me.TextBox27.TabIndex = 632
        Me.TextBox27.Visible = False
        '
        'txt82chip
        '
        Me.txt82chip.Location = New System.Drawing.Point(217, 508)
        Me.txt82chip.Name = "txt82chip"
        Me.txt82chip.Size = New System.Drawing.Size(243, 19)
        Me.txt82chip.TabIndex = 659
        '
        'TextBox28
        '
        Me.TextBox28.Enabled = False
        Me.TextBox28.Location = New System.Drawing.Point(119, 334)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(43, 19)
        Me.TextBox28.TabIndex = 633
        Me.TextBox28.Visible = False
        '
        'TextBox29
        '
        Me.TextBox29.Enabled = False
        Me.TextBox29.Location = New System.Drawing.Point(119, 359)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(43, 19)
        Me.TextBox29.TabIndex = 634
        Me.TextBox29.Visible = False
        '
        'TextBox30
        '
        Me.TextBox30.Enabled = False
        Me.TextBox30.Location = New System.Drawing.Point(119, 384)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(43, 19)
        Me.TextBox30.TabIndex = 635
        Me.TextBox30.Visible = False
        '
        'txt82sqlA_SG
        '
        Me.txt82sqlA_SG.Enabled = False
        Me.txt82sqlA_SG.Location = New System.Drawing.Point(119, 409)
        Me.txt82sqlA_SG.Name = "txt82sqlA_SG"
        Me.txt82sqlA_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82sqlA_SG.TabIndex = 636
        Me.txt82sqlA_SG.Text = "10"
        '
        'txt82smtA_SG
        '
        Me.txt82smtA_SG.Enabled = False
        Me.txt82smtA_SG.Location = New System.Drawing.Point(119, 434)
        Me.txt82smtA_SG.Name = "txt82smtA_SG"
        Me.txt82smtA_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82smtA_SG.TabIndex = 637
        Me.txt82smtA_SG.Text = "20"
        '
        'TextBox33
        '
        Me.TextBox33.Enabled = False
        Me.TextBox33.Location = New System.Drawing.Point(119, 109)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(43, 19)
        Me.TextBox33.TabIndex = 624
        Me.TextBox33.Visible = False
        '
        'TextBox34
        '
        Me.TextBox34.Enabled = False
        Me.TextBox34.Location = New System.Drawing.Point(119, 134)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(43, 19)
        Me.TextBox34.TabIndex = 625
        Me.TextBox34.Visible = False
        '
        'TextBox35
        '
        Me.TextBox35.Enabled = False
        Me.TextBox35.Location = New System.Drawing.Point(119, 159)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(43, 19)
        Me.TextBox35.TabIndex = 626
        Me.TextBox35.Visible = False
        '
        'TextBox36
        '
        Me.TextBox36.Enabled = False
        Me.TextBox36.Location = New System.Drawing.Point(119, 184)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(43, 19)
        Me.TextBox36.TabIndex = 627
        Me.TextBox36.Visible = False
        '
        'TextBox37
        '
        Me.TextBox37.Enabled = False
        Me.TextBox37.Location = New System.Drawing.Point(119, 209)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(43, 19)
        Me.TextBox37.TabIndex = 628
        Me.TextBox37.Visible = False
        '
        'TextBox38
        '
        Me.TextBox38.Enabled = False
        Me.TextBox38.Location = New System.Drawing.Point(119, 234)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(43, 19)
        Me.TextBox38.TabIndex = 629
        Me.TextBox38.Visible = False
        '
        'txt82sqlN_SG
        '
        Me.txt82sqlN_SG.Enabled = False
        Me.txt82sqlN_SG.Location = New System.Drawing.Point(119, 259)
        Me.txt82sqlN_SG.Name = "txt82sqlN_SG"
        Me.txt82sqlN_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82sqlN_SG.TabIndex = 630
        Me.txt82sqlN_SG.Text = "10"
        '
        'txt82smtN_SG
        '
        Me.txt82smtN_SG.Enabled = False
        Me.txt82smtN_SG.Location = New System.Drawing.Point(119, 284)
        Me.txt82smtN_SG.Name = "txt82smtN_SG"
        Me.txt82smtN_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82smtN_SG.TabIndex = 631
        Me.txt82smtN_SG.Text = "20"
        '
        'txt82attPass
        '
        Me.txt82attPass.Enabled = False
        Me.txt82attPass.Location = New System.Drawing.Point(168, 309)
        Me.txt82attPass.Name = "txt82attPass"
        Me.txt82attPass.Size = New System.Drawing.Size(43, 19)
        Me.txt82attPass.TabIndex = 618
        Me.txt82attPass.Text = "14.0"
        '
        'TextBox22
        '
        Me.TextBox22.Enabled = False
        Me.TextBox22.Location = New System.Drawing.Point(168, 334)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(43, 19)
        Me.TextBox22.TabIndex = 619
        Me.TextBox22.Visible = False
        '
        'txt82bp1Pass
        '
        Me.txt82bp1Pass.Enabled = False
        Me.txt82bp1Pass.Location = New System.Drawing.Point(168, 359)
        Me.txt82bp1Pass.Name = "txt82bp1Pass"
        Me.txt82bp1Pass.Size = New System.Drawing.Size(43, 19)
        Me.txt82bp1Pass.TabIndex = 620
        Me.txt82bp1Pass.Text = "5"
        '
        'txt82distApass
        '
        Me.txt82distApass.Enabled = False
        Me.txt82distApass.Location = New System.Drawing.Point(168, 384)
        Me.txt82distApass.Name = "txt82distApass"
        Me.txt82distApass.Size = New System.Drawing.Size(43, 19)
        Me.txt82distApass.TabIndex = 621
        Me.txt82distApass.Text = "5"
        '
        'TextBox25
        '
        Me.TextBox25.Enabled = False
        Me.TextBox25.Location = New System.Drawing.Point(168, 409)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(43, 19)
        Me.TextBox25.TabIndex = 622
        Me.TextBox25.Visible = False
        '
        'TextBox26
        '
        Me.TextBox26.Enabled = False
        Me.TextBox26.Location = New System.Drawing.Point(168, 434)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(43, 19)
        Me.TextBox26.TabIndex = 623
        Me.TextBox26.Visible = False
        '
        'txt82bp2Pass
        '
        Me.txt82bp2Pass.Enabled = False
        Me.txt82bp2Pass.Location = New System.Drawing.Point(168, 109)
        Me.txt82bp2Pass.Name = "txt82bp2Pass"
        Me.txt82bp2Pass.Size = New System.Drawing.Size(43, 19)
        Me.txt82bp2Pass.TabIndex = 610
        Me.txt82bp2Pass.Text = "-5"
        '
        'txt82bp3Pass
        '
        Me.txt82bp3Pass.Enabled = False
        Me.txt82bp3Pass.Location = New System.Drawing.Point(168, 134)
        Me.txt82bp3Pass.Name = "txt82bp3Pass"
        Me.txt82bp3Pass.Size = New System.Drawing.Size(43, 19)
        Me.txt82bp3Pass.TabIndex = 611
        Me.txt82bp3Pass.Text = "-5"
        '
        'txt82bp4Pass
        '
        Me.txt82bp4Pass.Enabled = False
        Me.txt82bp4Pass.Location = New System.Drawing.Point(168, 159)
        Me.txt82bp4Pass.Name = "txt82bp4Pass"
        Me.txt82bp4Pass.Size = New System.Drawing.Size(43, 19)
        Me.txt82bp4Pass.TabIndex = 612
        Me.txt82bp4Pass.Text = "-5"
        '
        'txt82distNpass
        '
        Me.txt82distNpass.Enabled = False
        Me.txt82distNpass.Location = New System.Drawing.Point(168, 184)
        Me.txt82distNpass.Name = "txt82distNpass"
        Me.txt82distNpass.Size = New System.Drawing.Size(43, 19)
        Me.txt82distNpass.TabIndex = 613
        Me.txt82distNpass.Text = "5"
        '
        'txt82snNpass
        '
        Me.txt82snNpass.Enabled = False
        Me.txt82snNpass.Location = New System.Drawing.Point(168, 209)
        Me.txt82snNpass.Name = "txt82snNpass"
        Me.txt82snNpass.Size = New System.Drawing.Size(43, 19)
        Me.txt82snNpass.TabIndex = 614
        Me.txt82snNpass.Text = "30"
        '
        'txt82afNpass
        '
        Me.txt82afNpass.Enabled = False
        Me.txt82afNpass.Location = New System.Drawing.Point(168, 234)
        Me.txt82afNpass.Name = "txt82afNpass"
        Me.txt82afNpass.Size = New System.Drawing.Size(43, 19)
        Me.txt82afNpass.TabIndex = 615
        Me.txt82afNpass.Text = "0.8"
        '
        'TextBox19
        '
        Me.TextBox19.Enabled = False
        Me.TextBox19.Location = New System.Drawing.Point(168, 259)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(43, 19)
        Me.TextBox19.TabIndex = 616
        Me.TextBox19.Visible = False
        '
        'TextBox20
        '
        Me.TextBox20.Enabled = False
        Me.TextBox20.Location = New System.Drawing.Point(168, 284)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(43, 19)
        Me.TextBox20.TabIndex = 617
        Me.TextBox20.Visible = False
        '
        'lblAutoSave82
        '
        Me.lblAutoSave82.AutoSize = True
        Me.lblAutoSave82.Location = New System.Drawing.Point(138, 32)
        Me.lblAutoSave82.Name = "lblAutoSave82"
        Me.lblAutoSave82.Size = New System.Drawing.Size(121, 12)
        Me.lblAutoSave82.TabIndex = 609
        Me.lblAutoSave82.Text = "Auto save to the UNIT"
        '
        'chkAutoSave82
        '
        Me.chkAutoSave82.AutoSize = True
        Me.chkAutoSave82.Checked = True
        Me.chkAutoSave82.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoSave82.Enabled = False
        Me.chkAutoSave82.Location = New System.Drawing.Point(120, 31)
        Me.chkAutoSave82.Name = "chkAutoSave82"
        Me.chkAutoSave82.Size = New System.Drawing.Size(15, 14)
        Me.chkAutoSave82.TabIndex = 608
        Me.chkAutoSave82.UseVisualStyleBackColor = True
        '
        'btn82test
        '
        Me.btn82test.Location = New System.Drawing.Point(28, 26)
        Me.btn82test.Name = "btn82test"
        Me.btn82test.Size = New System.Drawing.Size(75, 23)
        Me.btn82test.TabIndex = 583
        Me.btn82test.Text = "Test X82"
        Me.btn82test.UseVisualStyleBackColor = True
        '
        'txt82bp2
        '
        Me.txt82bp2.Location = New System.Drawing.Point(217, 108)
        Me.txt82bp2.Name = "txt82bp2"
        Me.txt82bp2.Size = New System.Drawing.Size(243, 19)
        Me.txt82bp2.TabIndex = 551
        '
        'txt82bp3
        '
        Me.txt82bp3.Location = New System.Drawing.Point(217, 133)
        Me.txt82bp3.Name = "txt82bp3"
        Me.txt82bp3.Size = New System.Drawing.Size(243, 19)
        Me.txt82bp3.TabIndex = 552
        '
        'txt82bp4
        '
        Me.txt82bp4.Location = New System.Drawing.Point(217, 158)
        Me.txt82bp4.Name = "txt82bp4"
        Me.txt82bp4.Size = New System.Drawing.Size(243, 19)
        Me.txt82bp4.TabIndex = 553
        '
        'btnCheck82test
        '
        Me.btnCheck82test.Location = New System.Drawing.Point(28, 55)
        Me.btnCheck82test.Name = "btnCheck82test"
        Me.btnCheck82test.Size = New System.Drawing.Size(64, 23)
        Me.btnCheck82test.TabIndex = 587
        Me.btnCheck82test.Text = "Check"
        Me.btnCheck82test.UseVisualStyleBackColor = True
        '
        'txt82bp1
        '
        Me.txt82bp1.Location = New System.Drawing.Point(217, 358)
        Me.txt82bp1.Name = "txt82bp1"
        Me.txt82bp1.Size = New System.Drawing.Size(243, 19)
        Me.txt82bp1.TabIndex = 554
        '
        'btnClear82test
        '
        Me.btnClear82test.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClear82test.Location = New System.Drawing.Point(140, 55)
        Me.btnClear82test.Name = "btnClear82test"
        Me.btnClear82test.Size = New System.Drawing.Size(69, 23)
        Me.btnClear82test.TabIndex = 585
        Me.btnClear82test.Text = "CLEAR"
        Me.btnClear82test.UseVisualStyleBackColor = True
        '
        'txt82distN
        '
        Me.txt82distN.Location = New System.Drawing.Point(217, 183)
        Me.txt82distN.Name = "txt82distN"
        Me.txt82distN.Size = New System.Drawing.Size(243, 19)
        Me.txt82distN.TabIndex = 555
        '
        'txt82distA
        '
        Me.txt82distA.Location = New System.Drawing.Point(217, 383)
        Me.txt82distA.Name = "txt82distA"
        Me.txt82distA.Size = New System.Drawing.Size(243, 19)
        Me.txt82distA.TabIndex = 556
        '
        'chk82tr2280
        '
        Me.chk82tr2280.AutoSize = True
        Me.chk82tr2280.Location = New System.Drawing.Point(23, 335)
        Me.chk82tr2280.Name = "chk82tr2280"
        Me.chk82tr2280.Size = New System.Drawing.Size(71, 16)
        Me.chk82tr2280.TabIndex = 582
        Me.chk82tr2280.Text = "[TR2280]"
        Me.chk82tr2280.UseVisualStyleBackColor = True
        '
        'txt82snN
        '
        Me.txt82snN.Location = New System.Drawing.Point(217, 208)
        Me.txt82snN.Name = "txt82snN"
        Me.txt82snN.Size = New System.Drawing.Size(243, 19)
        Me.txt82snN.TabIndex = 557
        '
        'chk82att
        '
        Me.chk82att.AutoSize = True
        Me.chk82att.Location = New System.Drawing.Point(23, 310)
        Me.chk82att.Name = "chk82att"
        Me.chk82att.Size = New System.Drawing.Size(70, 16)
        Me.chk82att.TabIndex = 579
        Me.chk82att.Text = "[ATT **]"
        Me.chk82att.UseVisualStyleBackColor = True
        '
        'txt82afN
        '
        Me.txt82afN.Location = New System.Drawing.Point(217, 233)
        Me.txt82afN.Name = "txt82afN"
        Me.txt82afN.Size = New System.Drawing.Size(243, 19)
        Me.txt82afN.TabIndex = 558
        '
        'txt82tr2280
        '
        Me.txt82tr2280.Location = New System.Drawing.Point(217, 333)
        Me.txt82tr2280.Name = "txt82tr2280"
        Me.txt82tr2280.Size = New System.Drawing.Size(243, 19)
        Me.txt82tr2280.TabIndex = 578
        '
        'chk82bp3
        '
        Me.chk82bp3.AutoSize = True
        Me.chk82bp3.Location = New System.Drawing.Point(23, 135)
        Me.chk82bp3.Name = "chk82bp3"
        Me.chk82bp3.Size = New System.Drawing.Size(83, 16)
        Me.chk82bp3.TabIndex = 560
        Me.chk82bp3.Text = "[BP3]sense"
        Me.chk82bp3.UseVisualStyleBackColor = True
        '
        'txt82att
        '
        Me.txt82att.Location = New System.Drawing.Point(217, 308)
        Me.txt82att.Name = "txt82att"
        Me.txt82att.Size = New System.Drawing.Size(243, 19)
        Me.txt82att.TabIndex = 575
        '
        'chk82bp2
        '
        Me.chk82bp2.AutoSize = True
        Me.chk82bp2.Location = New System.Drawing.Point(23, 110)
        Me.chk82bp2.Name = "chk82bp2"
        Me.chk82bp2.Size = New System.Drawing.Size(83, 16)
        Me.chk82bp2.TabIndex = 559
        Me.chk82bp2.Text = "[BP2]sense"
        Me.chk82bp2.UseVisualStyleBackColor = True
        '
        'chk82smtN
        '
        Me.chk82smtN.AutoSize = True
        Me.chk82smtN.Location = New System.Drawing.Point(23, 285)
        Me.chk82smtN.Name = "chk82smtN"
        Me.chk82smtN.Size = New System.Drawing.Size(67, 16)
        Me.chk82smtN.TabIndex = 573
        Me.chk82smtN.Text = "[SMT N]"
        Me.chk82smtN.UseVisualStyleBackColor = True
        '
        'chk82bp4
        '
        Me.chk82bp4.AutoSize = True
        Me.chk82bp4.Location = New System.Drawing.Point(23, 160)
        Me.chk82bp4.Name = "chk82bp4"
        Me.chk82bp4.Size = New System.Drawing.Size(83, 16)
        Me.chk82bp4.TabIndex = 561
        Me.chk82bp4.Text = "[BP4]sense"
        Me.chk82bp4.UseVisualStyleBackColor = True
        '
        'chk82sqlN
        '
        Me.chk82sqlN.AutoSize = True
        Me.chk82sqlN.Location = New System.Drawing.Point(23, 260)
        Me.chk82sqlN.Name = "chk82sqlN"
        Me.chk82sqlN.Size = New System.Drawing.Size(65, 16)
        Me.chk82sqlN.TabIndex = 571
        Me.chk82sqlN.Text = "[SQL N]"
        Me.chk82sqlN.UseVisualStyleBackColor = True
        '
        'chk82bp1
        '
        Me.chk82bp1.AutoSize = True
        Me.chk82bp1.Location = New System.Drawing.Point(23, 360)
        Me.chk82bp1.Name = "chk82bp1"
        Me.chk82bp1.Size = New System.Drawing.Size(83, 16)
        Me.chk82bp1.TabIndex = 562
        Me.chk82bp1.Text = "[BP1]sense"
        Me.chk82bp1.UseVisualStyleBackColor = True
        '
        'chk82distN
        '
        Me.chk82distN.AutoSize = True
        Me.chk82distN.Location = New System.Drawing.Point(23, 185)
        Me.chk82distN.Name = "chk82distN"
        Me.chk82distN.Size = New System.Drawing.Size(69, 16)
        Me.chk82distN.TabIndex = 563
        Me.chk82distN.Text = "[DIST N]"
        Me.chk82distN.UseVisualStyleBackColor = True
        '
        'chk82afN
        '
        Me.chk82afN.AutoSize = True
        Me.chk82afN.Location = New System.Drawing.Point(23, 235)
        Me.chk82afN.Name = "chk82afN"
        Me.chk82afN.Size = New System.Drawing.Size(59, 16)
        Me.chk82afN.TabIndex = 566
        Me.chk82afN.Text = "[AF N]"
        Me.chk82afN.UseVisualStyleBackColor = True
        '
        'chk82smtA
        '
        Me.chk82smtA.AutoSize = True
        Me.chk82smtA.Location = New System.Drawing.Point(23, 435)
        Me.chk82smtA.Name = "chk82smtA"
        Me.chk82smtA.Size = New System.Drawing.Size(67, 16)
        Me.chk82smtA.TabIndex = 574
        Me.chk82smtA.Text = "[SMT A]"
        Me.chk82smtA.UseVisualStyleBackColor = True
        '
        'txt82smtN
        '
        Me.txt82smtN.Location = New System.Drawing.Point(217, 283)
        Me.txt82smtN.Name = "txt82smtN"
        Me.txt82smtN.Size = New System.Drawing.Size(243, 19)
        Me.txt82smtN.TabIndex = 569
        '
        'chk82snN
        '
        Me.chk82snN.AutoSize = True
        Me.chk82snN.Location = New System.Drawing.Point(23, 210)
        Me.chk82snN.Name = "chk82snN"
        Me.chk82snN.Size = New System.Drawing.Size(65, 16)
        Me.chk82snN.TabIndex = 565
        Me.chk82snN.Text = "[S/N N]"
        Me.chk82snN.UseVisualStyleBackColor = True
        '
        'txt82sqlN
        '
        Me.txt82sqlN.Location = New System.Drawing.Point(217, 258)
        Me.txt82sqlN.Name = "txt82sqlN"
        Me.txt82sqlN.Size = New System.Drawing.Size(243, 19)
        Me.txt82sqlN.TabIndex = 567
        '
        'txt82smtA
        '
        Me.txt82smtA.Location = New System.Drawing.Point(217, 433)
        Me.txt82smtA.Name = "txt82smtA"
        Me.txt82smtA.Size = New System.Drawing.Size(243, 19)
        Me.txt82smtA.TabIndex = 570
        '
        'chk82distA
        '
        Me.chk82distA.AutoSize = True
        Me.chk82distA.Location = New System.Drawing.Point(23, 385)
        Me.chk82distA.Name = "chk82distA"
        Me.chk82distA.Size = New System.Drawing.Size(69, 16)
        Me.chk82distA.TabIndex = 564
        Me.chk82distA.Text = "[DIST A]"
        Me.chk82distA.UseVisualStyleBackColor = True
        '
        'txt82sqlA
        '
        Me.txt82sqlA.Location = New System.Drawing.Point(217, 408)
        Me.txt82sqlA.Name = "txt82sqlA"
        Me.txt82sqlA.Size = New System.Drawing.Size(243, 19)
        Me.txt82sqlA.TabIndex = 568
        '
        'chk82sqlA
        '
        Me.chk82sqlA.AutoSize = True
        Me.chk82sqlA.Location = New System.Drawing.Point(23, 410)
        Me.chk82sqlA.Name = "chk82sqlA"
        Me.chk82sqlA.Size = New System.Drawing.Size(65, 16)
        Me.chk82sqlA.TabIndex = 572
        Me.chk82sqlA.Text = "[SQL A]"
        Me.chk82sqlA.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnAllBlack3)
        Me.GroupBox5.Controls.Add(Me.chk82adj5v)
        Me.GroupBox5.Controls.Add(Me.txt82adj5v)
        Me.GroupBox5.Controls.Add(Me.lbl82adjSG)
        Me.GroupBox5.Controls.Add(Me.txt82adjSqlFm1_SG)
        Me.GroupBox5.Controls.Add(Me.txt82adjSqlFm9_SG)
        Me.GroupBox5.Controls.Add(Me.txt82adjSmtFmL_SG)
        Me.GroupBox5.Controls.Add(Me.txt82adjSmtFmH_SG)
        Me.GroupBox5.Controls.Add(Me.txt82adjSqlAm1_SG)
        Me.GroupBox5.Controls.Add(Me.txt82adjSqlAm9_SG)
        Me.GroupBox5.Controls.Add(Me.txt82adjSmtAmL_SG)
        Me.GroupBox5.Controls.Add(Me.txt82adjSmtAmH_SG)
        Me.GroupBox5.Controls.Add(Me.btn82adjust)
        Me.GroupBox5.Controls.Add(Me.txt82adjSqlFm1)
        Me.GroupBox5.Controls.Add(Me.txt82adjSqlFm9)
        Me.GroupBox5.Controls.Add(Me.txt82adjSmtFmL)
        Me.GroupBox5.Controls.Add(Me.btnCheck82adj)
        Me.GroupBox5.Controls.Add(Me.txt82adjSmtFmH)
        Me.GroupBox5.Controls.Add(Me.txt82adjSqlAm1)
        Me.GroupBox5.Controls.Add(Me.btnClear82adj)
        Me.GroupBox5.Controls.Add(Me.txt82adjSqlAm9)
        Me.GroupBox5.Controls.Add(Me.txt82adjSmtAmL)
        Me.GroupBox5.Controls.Add(Me.txt82adjSmtAmH)
        Me.GroupBox5.Controls.Add(Me.chk82adjSql3H)
        Me.GroupBox5.Controls.Add(Me.chk82adjSql3L)
        Me.GroupBox5.Controls.Add(Me.chk82adjSmtFmH)
        Me.GroupBox5.Controls.Add(Me.chk82adjSmFmtL)
        Me.GroupBox5.Controls.Add(Me.chk82adjSqlAH)
        Me.GroupBox5.Controls.Add(Me.chk82adjSqlAL)
        Me.GroupBox5.Controls.Add(Me.chk82adjSmtAmH)
        Me.GroupBox5.Controls.Add(Me.chk82adjSmtAmL)
        Me.GroupBox5.Location = New System.Drawing.Point(43, 63)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(294, 354)
        Me.GroupBox5.TabIndex = 590
        Me.GroupBox5.TabStop = False
        '
        'btnAllBlack3
        '
        Me.btnAllBlack3.Location = New System.Drawing.Point(187, 18)
        Me.btnAllBlack3.Name = "btnAllBlack3"
        Me.btnAllBlack3.Size = New System.Drawing.Size(98, 23)
        Me.btnAllBlack3.TabIndex = 650
        Me.btnAllBlack3.Text = "ALL Black"
        Me.btnAllBlack3.UseVisualStyleBackColor = True
        '
        'chk82adj5v
        '
        Me.chk82adj5v.AutoSize = True
        Me.chk82adj5v.Location = New System.Drawing.Point(28, 314)
        Me.chk82adj5v.Name = "chk82adj5v"
        Me.chk82adj5v.Size = New System.Drawing.Size(72, 16)
        Me.chk82adj5v.TabIndex = 649
        Me.chk82adj5v.Text = "[BATT 5]"
        Me.chk82adj5v.UseVisualStyleBackColor = True
        '
        'txt82adj5v
        '
        Me.txt82adj5v.Location = New System.Drawing.Point(174, 311)
        Me.txt82adj5v.Name = "txt82adj5v"
        Me.txt82adj5v.Size = New System.Drawing.Size(95, 19)
        Me.txt82adj5v.TabIndex = 648
        '
        'lbl82adjSG
        '
        Me.lbl82adjSG.AutoSize = True
        Me.lbl82adjSG.Location = New System.Drawing.Point(112, 96)
        Me.lbl82adjSG.Name = "lbl82adjSG"
        Me.lbl82adjSG.Size = New System.Drawing.Size(56, 12)
        Me.lbl82adjSG.TabIndex = 647
        Me.lbl82adjSG.Text = "SG output"
        '
        'txt82adjSqlFm1_SG
        '
        Me.txt82adjSqlFm1_SG.Enabled = False
        Me.txt82adjSqlFm1_SG.Location = New System.Drawing.Point(125, 111)
        Me.txt82adjSqlFm1_SG.Name = "txt82adjSqlFm1_SG"
        Me.txt82adjSqlFm1_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82adjSqlFm1_SG.TabIndex = 639
        Me.txt82adjSqlFm1_SG.Text = "-13"
        '
        'txt82adjSqlFm9_SG
        '
        Me.txt82adjSqlFm9_SG.Enabled = False
        Me.txt82adjSqlFm9_SG.Location = New System.Drawing.Point(125, 136)
        Me.txt82adjSqlFm9_SG.Name = "txt82adjSqlFm9_SG"
        Me.txt82adjSqlFm9_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82adjSqlFm9_SG.TabIndex = 640
        Me.txt82adjSqlFm9_SG.Text = "-3"
        '
        'txt82adjSmtFmL_SG
        '
        Me.txt82adjSmtFmL_SG.Enabled = False
        Me.txt82adjSmtFmL_SG.Location = New System.Drawing.Point(125, 161)
        Me.txt82adjSmtFmL_SG.Name = "txt82adjSmtFmL_SG"
        Me.txt82adjSmtFmL_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82adjSmtFmL_SG.TabIndex = 641
        Me.txt82adjSmtFmL_SG.Text = "-5"
        '
        'txt82adjSmtFmH_SG
        '
        Me.txt82adjSmtFmH_SG.Enabled = False
        Me.txt82adjSmtFmH_SG.Location = New System.Drawing.Point(125, 186)
        Me.txt82adjSmtFmH_SG.Name = "txt82adjSmtFmH_SG"
        Me.txt82adjSmtFmH_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82adjSmtFmH_SG.TabIndex = 642
        Me.txt82adjSmtFmH_SG.Text = "16"
        '
        'txt82adjSqlAm1_SG
        '
        Me.txt82adjSqlAm1_SG.Enabled = False
        Me.txt82adjSqlAm1_SG.Location = New System.Drawing.Point(125, 211)
        Me.txt82adjSqlAm1_SG.Name = "txt82adjSqlAm1_SG"
        Me.txt82adjSqlAm1_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82adjSqlAm1_SG.TabIndex = 643
        Me.txt82adjSqlAm1_SG.Text = "-9"
        '
        'txt82adjSqlAm9_SG
        '
        Me.txt82adjSqlAm9_SG.Enabled = False
        Me.txt82adjSqlAm9_SG.Location = New System.Drawing.Point(125, 236)
        Me.txt82adjSqlAm9_SG.Name = "txt82adjSqlAm9_SG"
        Me.txt82adjSqlAm9_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82adjSqlAm9_SG.TabIndex = 644
        Me.txt82adjSqlAm9_SG.Text = "1"
        '
        'txt82adjSmtAmL_SG
        '
        Me.txt82adjSmtAmL_SG.Enabled = False
        Me.txt82adjSmtAmL_SG.Location = New System.Drawing.Point(125, 261)
        Me.txt82adjSmtAmL_SG.Name = "txt82adjSmtAmL_SG"
        Me.txt82adjSmtAmL_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82adjSmtAmL_SG.TabIndex = 645
        Me.txt82adjSmtAmL_SG.Text = "6"
        '
        'txt82adjSmtAmH_SG
        '
        Me.txt82adjSmtAmH_SG.Enabled = False
        Me.txt82adjSmtAmH_SG.Location = New System.Drawing.Point(125, 286)
        Me.txt82adjSmtAmH_SG.Name = "txt82adjSmtAmH_SG"
        Me.txt82adjSmtAmH_SG.Size = New System.Drawing.Size(43, 19)
        Me.txt82adjSmtAmH_SG.TabIndex = 646
        Me.txt82adjSmtAmH_SG.Text = "15"
        '
        'btn82adjust
        '
        Me.btn82adjust.Location = New System.Drawing.Point(28, 27)
        Me.btn82adjust.Name = "btn82adjust"
        Me.btn82adjust.Size = New System.Drawing.Size(75, 23)
        Me.btn82adjust.TabIndex = 542
        Me.btn82adjust.Text = "Adjust X82"
        Me.btn82adjust.UseVisualStyleBackColor = True
        '
        'txt82adjSqlFm1
        '
        Me.txt82adjSqlFm1.Location = New System.Drawing.Point(174, 111)
        Me.txt82adjSqlFm1.Name = "txt82adjSqlFm1"
        Me.txt82adjSqlFm1.Size = New System.Drawing.Size(95, 19)
        Me.txt82adjSqlFm1.TabIndex = 534
        '
        'txt82adjSqlFm9
        '
        Me.txt82adjSqlFm9.Location = New System.Drawing.Point(174, 136)
        Me.txt82adjSqlFm9.Name = "txt82adjSqlFm9"
        Me.txt82adjSqlFm9.Size = New System.Drawing.Size(95, 19)
        Me.txt82adjSqlFm9.TabIndex = 535
        '
        'txt82adjSmtFmL
        '
        Me.txt82adjSmtFmL.Location = New System.Drawing.Point(174, 161)
        Me.txt82adjSmtFmL.Name = "txt82adjSmtFmL"
        Me.txt82adjSmtFmL.Size = New System.Drawing.Size(95, 19)
        Me.txt82adjSmtFmL.TabIndex = 536
        '
        'btnCheck82adj
        '
        Me.btnCheck82adj.Location = New System.Drawing.Point(28, 56)
        Me.btnCheck82adj.Name = "btnCheck82adj"
        Me.btnCheck82adj.Size = New System.Drawing.Size(64, 23)
        Me.btnCheck82adj.TabIndex = 586
        Me.btnCheck82adj.Text = "Check"
        Me.btnCheck82adj.UseVisualStyleBackColor = True
        '
        'txt82adjSmtFmH
        '
        Me.txt82adjSmtFmH.Location = New System.Drawing.Point(174, 186)
        Me.txt82adjSmtFmH.Name = "txt82adjSmtFmH"
        Me.txt82adjSmtFmH.Size = New System.Drawing.Size(95, 19)
        Me.txt82adjSmtFmH.TabIndex = 537
    End Sub
End Class
