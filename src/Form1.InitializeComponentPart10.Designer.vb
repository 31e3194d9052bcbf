Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtAM114)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtFM214)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtFM201)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlFM401)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlFM232)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlFM432)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlFM201)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtFM401)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtFM414)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtFM314)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100smtFM301)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlFM301)
        Me.GroupBox16.Controls.Add(Me.chkAdjX100sqlFM332)
        Me.GroupBox16.Location = New System.Drawing.Point(264, 538)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(310, 488)
        Me.GroupBox16.TabIndex = 290
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Visible = False
        '
        'chkAdjX100sqlAM401
        '
        Me.chkAdjX100sqlAM401.AutoSize = True
        Me.chkAdjX100sqlAM401.Location = New System.Drawing.Point(28, 434)
        Me.chkAdjX100sqlAM401.Name = "chkAdjX100sqlAM401"
        Me.chkAdjX100sqlAM401.Size = New System.Drawing.Size(94, 16)
        Me.chkAdjX100sqlAM401.TabIndex = 313
        Me.chkAdjX100sqlAM401.Text = "SQL AM 4-01"
        Me.chkAdjX100sqlAM401.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlAM432
        '
        Me.chkAdjX100sqlAM432.AutoSize = True
        Me.chkAdjX100sqlAM432.Location = New System.Drawing.Point(28, 456)
        Me.chkAdjX100sqlAM432.Name = "chkAdjX100sqlAM432"
        Me.chkAdjX100sqlAM432.Size = New System.Drawing.Size(94, 16)
        Me.chkAdjX100sqlAM432.TabIndex = 314
        Me.chkAdjX100sqlAM432.Text = "SQL AM 4-32"
        Me.chkAdjX100sqlAM432.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtAM401
        '
        Me.chkAdjX100smtAM401.AutoSize = True
        Me.chkAdjX100smtAM401.Location = New System.Drawing.Point(177, 434)
        Me.chkAdjX100smtAM401.Name = "chkAdjX100smtAM401"
        Me.chkAdjX100smtAM401.Size = New System.Drawing.Size(96, 16)
        Me.chkAdjX100smtAM401.TabIndex = 315
        Me.chkAdjX100smtAM401.Text = "SMT AM 4-01"
        Me.chkAdjX100smtAM401.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtAM414
        '
        Me.chkAdjX100smtAM414.AutoSize = True
        Me.chkAdjX100smtAM414.Location = New System.Drawing.Point(177, 456)
        Me.chkAdjX100smtAM414.Name = "chkAdjX100smtAM414"
        Me.chkAdjX100smtAM414.Size = New System.Drawing.Size(96, 16)
        Me.chkAdjX100smtAM414.TabIndex = 316
        Me.chkAdjX100smtAM414.Text = "SMT AM 4-14"
        Me.chkAdjX100smtAM414.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlAM301
        '
        Me.chkAdjX100sqlAM301.AutoSize = True
        Me.chkAdjX100sqlAM301.Location = New System.Drawing.Point(28, 387)
        Me.chkAdjX100sqlAM301.Name = "chkAdjX100sqlAM301"
        Me.chkAdjX100sqlAM301.Size = New System.Drawing.Size(94, 16)
        Me.chkAdjX100sqlAM301.TabIndex = 301
        Me.chkAdjX100sqlAM301.Text = "SQL AM 3-01"
        Me.chkAdjX100sqlAM301.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlAM332
        '
        Me.chkAdjX100sqlAM332.AutoSize = True
        Me.chkAdjX100sqlAM332.Location = New System.Drawing.Point(28, 409)
        Me.chkAdjX100sqlAM332.Name = "chkAdjX100sqlAM332"
        Me.chkAdjX100sqlAM332.Size = New System.Drawing.Size(94, 16)
        Me.chkAdjX100sqlAM332.TabIndex = 302
        Me.chkAdjX100sqlAM332.Text = "SQL AM 3-32"
        Me.chkAdjX100sqlAM332.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtAM301
        '
        Me.chkAdjX100smtAM301.AutoSize = True
        Me.chkAdjX100smtAM301.Location = New System.Drawing.Point(177, 387)
        Me.chkAdjX100smtAM301.Name = "chkAdjX100smtAM301"
        Me.chkAdjX100smtAM301.Size = New System.Drawing.Size(96, 16)
        Me.chkAdjX100smtAM301.TabIndex = 303
        Me.chkAdjX100smtAM301.Text = "SMT AM 3-01"
        Me.chkAdjX100smtAM301.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtAM314
        '
        Me.chkAdjX100smtAM314.AutoSize = True
        Me.chkAdjX100smtAM314.Location = New System.Drawing.Point(177, 409)
        Me.chkAdjX100smtAM314.Name = "chkAdjX100smtAM314"
        Me.chkAdjX100smtAM314.Size = New System.Drawing.Size(96, 16)
        Me.chkAdjX100smtAM314.TabIndex = 304
        Me.chkAdjX100smtAM314.Text = "SMT AM 3-14"
        Me.chkAdjX100smtAM314.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlAM201
        '
        Me.chkAdjX100sqlAM201.AutoSize = True
        Me.chkAdjX100sqlAM201.Location = New System.Drawing.Point(28, 340)
        Me.chkAdjX100sqlAM201.Name = "chkAdjX100sqlAM201"
        Me.chkAdjX100sqlAM201.Size = New System.Drawing.Size(94, 16)
        Me.chkAdjX100sqlAM201.TabIndex = 289
        Me.chkAdjX100sqlAM201.Text = "SQL AM 2-01"
        Me.chkAdjX100sqlAM201.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlAM232
        '
        Me.chkAdjX100sqlAM232.AutoSize = True
        Me.chkAdjX100sqlAM232.Location = New System.Drawing.Point(28, 362)
        Me.chkAdjX100sqlAM232.Name = "chkAdjX100sqlAM232"
        Me.chkAdjX100sqlAM232.Size = New System.Drawing.Size(94, 16)
        Me.chkAdjX100sqlAM232.TabIndex = 290
        Me.chkAdjX100sqlAM232.Text = "SQL AM 2-32"
        Me.chkAdjX100sqlAM232.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtAM201
        '
        Me.chkAdjX100smtAM201.AutoSize = True
        Me.chkAdjX100smtAM201.Location = New System.Drawing.Point(177, 340)
        Me.chkAdjX100smtAM201.Name = "chkAdjX100smtAM201"
        Me.chkAdjX100smtAM201.Size = New System.Drawing.Size(96, 16)
        Me.chkAdjX100smtAM201.TabIndex = 291
        Me.chkAdjX100smtAM201.Text = "SMT AM 2-01"
        Me.chkAdjX100smtAM201.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtAM214
        '
        Me.chkAdjX100smtAM214.AutoSize = True
        Me.chkAdjX100smtAM214.Location = New System.Drawing.Point(177, 362)
        Me.chkAdjX100smtAM214.Name = "chkAdjX100smtAM214"
        Me.chkAdjX100smtAM214.Size = New System.Drawing.Size(96, 16)
        Me.chkAdjX100smtAM214.TabIndex = 292
        Me.chkAdjX100smtAM214.Text = "SMT AM 2-14"
        Me.chkAdjX100smtAM214.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlFM101
        '
        Me.chkAdjX100sqlFM101.AutoSize = True
        Me.chkAdjX100sqlFM101.Location = New System.Drawing.Point(28, 108)
        Me.chkAdjX100sqlFM101.Name = "chkAdjX100sqlFM101"
        Me.chkAdjX100sqlFM101.Size = New System.Drawing.Size(93, 16)
        Me.chkAdjX100sqlFM101.TabIndex = 229
        Me.chkAdjX100sqlFM101.Text = "SQL FM 1-01"
        Me.chkAdjX100sqlFM101.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtFM114
        '
        Me.chkAdjX100smtFM114.AutoSize = True
        Me.chkAdjX100smtFM114.Location = New System.Drawing.Point(177, 130)
        Me.chkAdjX100smtFM114.Name = "chkAdjX100smtFM114"
        Me.chkAdjX100smtFM114.Size = New System.Drawing.Size(95, 16)
        Me.chkAdjX100smtFM114.TabIndex = 232
        Me.chkAdjX100smtFM114.Text = "SMT FM 1-14"
        Me.chkAdjX100smtFM114.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlAM101
        '
        Me.chkAdjX100sqlAM101.AutoSize = True
        Me.chkAdjX100sqlAM101.Location = New System.Drawing.Point(28, 293)
        Me.chkAdjX100sqlAM101.Name = "chkAdjX100sqlAM101"
        Me.chkAdjX100sqlAM101.Size = New System.Drawing.Size(94, 16)
        Me.chkAdjX100sqlAM101.TabIndex = 277
        Me.chkAdjX100sqlAM101.Text = "SQL AM 1-01"
        Me.chkAdjX100sqlAM101.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtFM101
        '
        Me.chkAdjX100smtFM101.AutoSize = True
        Me.chkAdjX100smtFM101.Location = New System.Drawing.Point(177, 108)
        Me.chkAdjX100smtFM101.Name = "chkAdjX100smtFM101"
        Me.chkAdjX100smtFM101.Size = New System.Drawing.Size(95, 16)
        Me.chkAdjX100smtFM101.TabIndex = 231
        Me.chkAdjX100smtFM101.Text = "SMT FM 1-01"
        Me.chkAdjX100smtFM101.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlAM132
        '
        Me.chkAdjX100sqlAM132.AutoSize = True
        Me.chkAdjX100sqlAM132.Location = New System.Drawing.Point(28, 315)
        Me.chkAdjX100sqlAM132.Name = "chkAdjX100sqlAM132"
        Me.chkAdjX100sqlAM132.Size = New System.Drawing.Size(94, 16)
        Me.chkAdjX100sqlAM132.TabIndex = 278
        Me.chkAdjX100sqlAM132.Text = "SQL AM 1-32"
        Me.chkAdjX100sqlAM132.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlFM132
        '
        Me.chkAdjX100sqlFM132.AutoSize = True
        Me.chkAdjX100sqlFM132.Location = New System.Drawing.Point(28, 130)
        Me.chkAdjX100sqlFM132.Name = "chkAdjX100sqlFM132"
        Me.chkAdjX100sqlFM132.Size = New System.Drawing.Size(93, 16)
        Me.chkAdjX100sqlFM132.TabIndex = 230
        Me.chkAdjX100sqlFM132.Text = "SQL FM 1-32"
        Me.chkAdjX100sqlFM132.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtAM101
        '
        Me.chkAdjX100smtAM101.AutoSize = True
        Me.chkAdjX100smtAM101.Location = New System.Drawing.Point(177, 293)
        Me.chkAdjX100smtAM101.Name = "chkAdjX100smtAM101"
        Me.chkAdjX100smtAM101.Size = New System.Drawing.Size(96, 16)
        Me.chkAdjX100smtAM101.TabIndex = 279
        Me.chkAdjX100smtAM101.Text = "SMT AM 1-01"
        Me.chkAdjX100smtAM101.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtAM114
        '
        Me.chkAdjX100smtAM114.AutoSize = True
        Me.chkAdjX100smtAM114.Location = New System.Drawing.Point(177, 315)
        Me.chkAdjX100smtAM114.Name = "chkAdjX100smtAM114"
        Me.chkAdjX100smtAM114.Size = New System.Drawing.Size(96, 16)
        Me.chkAdjX100smtAM114.TabIndex = 280
        Me.chkAdjX100smtAM114.Text = "SMT AM 1-14"
        Me.chkAdjX100smtAM114.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtFM214
        '
        Me.chkAdjX100smtFM214.AutoSize = True
        Me.chkAdjX100smtFM214.Location = New System.Drawing.Point(177, 177)
        Me.chkAdjX100smtFM214.Name = "chkAdjX100smtFM214"
        Me.chkAdjX100smtFM214.Size = New System.Drawing.Size(95, 16)
        Me.chkAdjX100smtFM214.TabIndex = 244
        Me.chkAdjX100smtFM214.Text = "SMT FM 2-14"
        Me.chkAdjX100smtFM214.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtFM201
        '
        Me.chkAdjX100smtFM201.AutoSize = True
        Me.chkAdjX100smtFM201.Location = New System.Drawing.Point(177, 155)
        Me.chkAdjX100smtFM201.Name = "chkAdjX100smtFM201"
        Me.chkAdjX100smtFM201.Size = New System.Drawing.Size(95, 16)
        Me.chkAdjX100smtFM201.TabIndex = 243
        Me.chkAdjX100smtFM201.Text = "SMT FM 2-01"
        Me.chkAdjX100smtFM201.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlFM401
        '
        Me.chkAdjX100sqlFM401.AutoSize = True
        Me.chkAdjX100sqlFM401.Location = New System.Drawing.Point(28, 249)
        Me.chkAdjX100sqlFM401.Name = "chkAdjX100sqlFM401"
        Me.chkAdjX100sqlFM401.Size = New System.Drawing.Size(93, 16)
        Me.chkAdjX100sqlFM401.TabIndex = 265
        Me.chkAdjX100sqlFM401.Text = "SQL FM 4-01"
        Me.chkAdjX100sqlFM401.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlFM232
        '
        Me.chkAdjX100sqlFM232.AutoSize = True
        Me.chkAdjX100sqlFM232.Location = New System.Drawing.Point(28, 177)
        Me.chkAdjX100sqlFM232.Name = "chkAdjX100sqlFM232"
        Me.chkAdjX100sqlFM232.Size = New System.Drawing.Size(93, 16)
        Me.chkAdjX100sqlFM232.TabIndex = 242
        Me.chkAdjX100sqlFM232.Text = "SQL FM 2-32"
        Me.chkAdjX100sqlFM232.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlFM432
        '
        Me.chkAdjX100sqlFM432.AutoSize = True
        Me.chkAdjX100sqlFM432.Location = New System.Drawing.Point(28, 271)
        Me.chkAdjX100sqlFM432.Name = "chkAdjX100sqlFM432"
        Me.chkAdjX100sqlFM432.Size = New System.Drawing.Size(93, 16)
        Me.chkAdjX100sqlFM432.TabIndex = 266
        Me.chkAdjX100sqlFM432.Text = "SQL FM 4-32"
        Me.chkAdjX100sqlFM432.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlFM201
        '
        Me.chkAdjX100sqlFM201.AutoSize = True
        Me.chkAdjX100sqlFM201.Location = New System.Drawing.Point(28, 155)
        Me.chkAdjX100sqlFM201.Name = "chkAdjX100sqlFM201"
        Me.chkAdjX100sqlFM201.Size = New System.Drawing.Size(93, 16)
        Me.chkAdjX100sqlFM201.TabIndex = 241
        Me.chkAdjX100sqlFM201.Text = "SQL FM 2-01"
        Me.chkAdjX100sqlFM201.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtFM401
        '
        Me.chkAdjX100smtFM401.AutoSize = True
        Me.chkAdjX100smtFM401.Location = New System.Drawing.Point(177, 249)
        Me.chkAdjX100smtFM401.Name = "chkAdjX100smtFM401"
        Me.chkAdjX100smtFM401.Size = New System.Drawing.Size(95, 16)
        Me.chkAdjX100smtFM401.TabIndex = 267
        Me.chkAdjX100smtFM401.Text = "SMT FM 4-01"
        Me.chkAdjX100smtFM401.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtFM414
        '
        Me.chkAdjX100smtFM414.AutoSize = True
        Me.chkAdjX100smtFM414.Location = New System.Drawing.Point(177, 271)
        Me.chkAdjX100smtFM414.Name = "chkAdjX100smtFM414"
        Me.chkAdjX100smtFM414.Size = New System.Drawing.Size(95, 16)
        Me.chkAdjX100smtFM414.TabIndex = 268
        Me.chkAdjX100smtFM414.Text = "SMT FM 4-14"
        Me.chkAdjX100smtFM414.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtFM314
        '
        Me.chkAdjX100smtFM314.AutoSize = True
        Me.chkAdjX100smtFM314.Location = New System.Drawing.Point(177, 224)
        Me.chkAdjX100smtFM314.Name = "chkAdjX100smtFM314"
        Me.chkAdjX100smtFM314.Size = New System.Drawing.Size(95, 16)
        Me.chkAdjX100smtFM314.TabIndex = 256
        Me.chkAdjX100smtFM314.Text = "SMT FM 3-14"
        Me.chkAdjX100smtFM314.UseVisualStyleBackColor = True
        '
        'chkAdjX100smtFM301
        '
        Me.chkAdjX100smtFM301.AutoSize = True
        Me.chkAdjX100smtFM301.Location = New System.Drawing.Point(177, 202)
        Me.chkAdjX100smtFM301.Name = "chkAdjX100smtFM301"
        Me.chkAdjX100smtFM301.Size = New System.Drawing.Size(91, 16)
        Me.chkAdjX100smtFM301.TabIndex = 255
        Me.chkAdjX100smtFM301.Text = "SMTFM 3-01"
        Me.chkAdjX100smtFM301.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlFM301
        '
        Me.chkAdjX100sqlFM301.AutoSize = True
        Me.chkAdjX100sqlFM301.Location = New System.Drawing.Point(28, 202)
        Me.chkAdjX100sqlFM301.Name = "chkAdjX100sqlFM301"
        Me.chkAdjX100sqlFM301.Size = New System.Drawing.Size(93, 16)
        Me.chkAdjX100sqlFM301.TabIndex = 253
        Me.chkAdjX100sqlFM301.Text = "SQL FM 3-01"
        Me.chkAdjX100sqlFM301.UseVisualStyleBackColor = True
        '
        'chkAdjX100sqlFM332
        '
        Me.chkAdjX100sqlFM332.AutoSize = True
        Me.chkAdjX100sqlFM332.Location = New System.Drawing.Point(28, 224)
        Me.chkAdjX100sqlFM332.Name = "chkAdjX100sqlFM332"
        Me.chkAdjX100sqlFM332.Size = New System.Drawing.Size(93, 16)
        Me.chkAdjX100sqlFM332.TabIndex = 254
        Me.chkAdjX100sqlFM332.Text = "SQL FM 3-32"
        Me.chkAdjX100sqlFM332.UseVisualStyleBackColor = True
        '
        'txtVPbackPorchDriver
        '
        Me.txtVPbackPorchDriver.Location = New System.Drawing.Point(374, 474)
        Me.txtVPbackPorchDriver.Name = "txtVPbackPorchDriver"
        Me.txtVPbackPorchDriver.Size = New System.Drawing.Size(45, 19)
        Me.txtVPbackPorchDriver.TabIndex = 254
        Me.txtVPbackPorchDriver.Text = "1"
        Me.txtVPbackPorchDriver.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(243, 477)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(125, 12)
        Me.Label105.TabIndex = 253
        Me.Label105.Text = "⑧ガラス垂直・パルスの後"
        '
        'txtHPbackPorchDriver
        '
        Me.txtHPbackPorchDriver.Location = New System.Drawing.Point(374, 449)
        Me.txtHPbackPorchDriver.Name = "txtHPbackPorchDriver"
        Me.txtHPbackPorchDriver.Size = New System.Drawing.Size(45, 19)
        Me.txtHPbackPorchDriver.TabIndex = 252
        Me.txtHPbackPorchDriver.Text = "16"
        Me.txtHPbackPorchDriver.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(243, 452)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(125, 12)
        Me.Label104.TabIndex = 251
        Me.Label104.Text = "⑦ガラス水平・パルスの後"
        '
        'txtVPfrontPorchTop
        '
        Me.txtVPfrontPorchTop.Location = New System.Drawing.Point(152, 574)
        Me.txtVPfrontPorchTop.Name = "txtVPfrontPorchTop"
        Me.txtVPfrontPorchTop.Size = New System.Drawing.Size(45, 19)
        Me.txtVPfrontPorchTop.TabIndex = 250
        Me.txtVPfrontPorchTop.Text = "1"
        Me.txtVPfrontPorchTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(25, 577)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(118, 12)
        Me.Label101.TabIndex = 249
        Me.Label101.Text = "⑥CPU垂直・一番最後"
        '
        'txtVPbackPorch
        '
        Me.txtVPbackPorch.Location = New System.Drawing.Point(152, 549)
        Me.txtVPbackPorch.Name = "txtVPbackPorch"
        Me.txtVPbackPorch.Size = New System.Drawing.Size(45, 19)
        Me.txtVPbackPorch.TabIndex = 248
        Me.txtVPbackPorch.Text = "1"
        Me.txtVPbackPorch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(25, 552)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(121, 12)
        Me.Label102.TabIndex = 247
        Me.Label102.Text = "⑤CPU垂直・パルスの後"
        '
        'txtVPfrontPorchLast
        '
        Me.txtVPfrontPorchLast.Location = New System.Drawing.Point(152, 524)
        Me.txtVPfrontPorchLast.Name = "txtVPfrontPorchLast"
        Me.txtVPfrontPorchLast.Size = New System.Drawing.Size(45, 19)
        Me.txtVPfrontPorchLast.TabIndex = 246
        Me.txtVPfrontPorchLast.Text = "1"
        Me.txtVPfrontPorchLast.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(25, 527)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(121, 12)
        Me.Label103.TabIndex = 245
        Me.Label103.Text = "④CPU垂直・パルスの前"
        '
        'txtHPfrontPorchTop
        '
        Me.txtHPfrontPorchTop.Location = New System.Drawing.Point(152, 499)
        Me.txtHPfrontPorchTop.Name = "txtHPfrontPorchTop"
        Me.txtHPfrontPorchTop.Size = New System.Drawing.Size(45, 19)
        Me.txtHPfrontPorchTop.TabIndex = 244
        Me.txtHPfrontPorchTop.Text = "2"
        Me.txtHPfrontPorchTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(25, 502)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(118, 12)
        Me.Label100.TabIndex = 243
        Me.Label100.Text = "③CPU水平・一番最後"
        '
        'txtHPbackPorch
        '
        Me.txtHPbackPorch.Location = New System.Drawing.Point(152, 474)
        Me.txtHPbackPorch.Name = "txtHPbackPorch"
        Me.txtHPbackPorch.Size = New System.Drawing.Size(45, 19)
        Me.txtHPbackPorch.TabIndex = 242
        Me.txtHPbackPorch.Text = "16"
        Me.txtHPbackPorch.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(25, 477)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(121, 12)
        Me.Label99.TabIndex = 241
        Me.Label99.Text = "②CPU水平・パルスの後"
        '
        'txtHPfrontPorchLast
        '
        Me.txtHPfrontPorchLast.Location = New System.Drawing.Point(152, 449)
        Me.txtHPfrontPorchLast.Name = "txtHPfrontPorchLast"
        Me.txtHPfrontPorchLast.Size = New System.Drawing.Size(45, 19)
        Me.txtHPfrontPorchLast.TabIndex = 240
        Me.txtHPfrontPorchLast.Text = "1"
        Me.txtHPfrontPorchLast.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(25, 452)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(121, 12)
        Me.Label98.TabIndex = 239
        Me.Label98.Text = "①CPU水平・パルスの前"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(691, 376)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(109, 12)
        Me.Label97.TabIndex = 238
        Me.Label97.Text = "Batt test freq (MHz)"
        '
        'txtBattTestFreq
        '
        Me.txtBattTestFreq.Location = New System.Drawing.Point(582, 373)
        Me.txtBattTestFreq.Name = "txtBattTestFreq"
        Me.txtBattTestFreq.Size = New System.Drawing.Size(103, 19)
        Me.txtBattTestFreq.TabIndex = 237
        Me.txtBattTestFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBattTestSGon
        '
        Me.lblBattTestSGon.AutoSize = True
        Me.lblBattTestSGon.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBattTestSGon.ForeColor = System.Drawing.Color.Red
        Me.lblBattTestSGon.Location = New System.Drawing.Point(596, 466)
        Me.lblBattTestSGon.Name = "lblBattTestSGon"
        Me.lblBattTestSGon.Size = New System.Drawing.Size(31, 21)
        Me.lblBattTestSGon.TabIndex = 236
        Me.lblBattTestSGon.Text = "●"
        Me.lblBattTestSGon.Visible = False
        '
        'btnBattTestStop
        '
        Me.btnBattTestStop.Location = New System.Drawing.Point(729, 449)
        Me.btnBattTestStop.Name = "btnBattTestStop"
        Me.btnBattTestStop.Size = New System.Drawing.Size(43, 62)
        Me.btnBattTestStop.TabIndex = 235
        Me.btnBattTestStop.Text = "STOP"
        Me.btnBattTestStop.UseVisualStyleBackColor = True
        '
        'btnBattTestT98start
        '
        Me.btnBattTestT98start.Location = New System.Drawing.Point(649, 483)
        Me.btnBattTestT98start.Name = "btnBattTestT98start"
        Me.btnBattTestT98start.Size = New System.Drawing.Size(74, 28)
        Me.btnBattTestT98start.TabIndex = 234
        Me.btnBattTestT98start.Text = "T98 start"
        Me.btnBattTestT98start.UseVisualStyleBackColor = True
        '
        'btnBattTestFMstart
        '
        Me.btnBattTestFMstart.Location = New System.Drawing.Point(649, 449)
        Me.btnBattTestFMstart.Name = "btnBattTestFMstart"
        Me.btnBattTestFMstart.Size = New System.Drawing.Size(74, 28)
        Me.btnBattTestFMstart.TabIndex = 233
        Me.btnBattTestFMstart.Text = "FM start"
        Me.btnBattTestFMstart.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(633, 426)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(118, 12)
        Me.Label83.TabIndex = 232
        Me.Label83.Text = "Batt test SG off (sec)"
        '
        'txtBattTestSGoffTime
        '
        Me.txtBattTestSGoffTime.Location = New System.Drawing.Point(582, 423)
        Me.txtBattTestSGoffTime.Name = "txtBattTestSGoffTime"
        Me.txtBattTestSGoffTime.Size = New System.Drawing.Size(45, 19)
        Me.txtBattTestSGoffTime.TabIndex = 231
        Me.txtBattTestSGoffTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(633, 401)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(116, 12)
        Me.Label82.TabIndex = 230
        Me.Label82.Text = "Batt test SG on (sec)"
        '
        'txtBattTestSGonTime
        '
        Me.txtBattTestSGonTime.Location = New System.Drawing.Point(582, 398)
        Me.txtBattTestSGonTime.Name = "txtBattTestSGonTime"
        Me.txtBattTestSGonTime.Size = New System.Drawing.Size(45, 19)
        Me.txtBattTestSGonTime.TabIndex = 229
        Me.txtBattTestSGonTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(703, 307)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(20, 12)
        Me.Label45.TabIndex = 228
        Me.Label45.Text = "KB"
        '
        'txtKeyboardKey
        '
        Me.txtKeyboardKey.Location = New System.Drawing.Point(729, 304)
        Me.txtKeyboardKey.Name = "txtKeyboardKey"
        Me.txtKeyboardKey.Size = New System.Drawing.Size(7, 19)
        Me.txtKeyboardKey.TabIndex = 227
        Me.txtKeyboardKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkKeyLP
        '
        Me.chkKeyLP.AutoSize = True
        Me.chkKeyLP.Location = New System.Drawing.Point(708, 66)
        Me.chkKeyLP.Name = "chkKeyLP"
        Me.chkKeyLP.Size = New System.Drawing.Size(57, 16)
        Me.chkKeyLP.TabIndex = 226
        Me.chkKeyLP.Text = "長押し"
        Me.chkKeyLP.UseVisualStyleBackColor = True
        '
        'btnKeyReR
        '
        Me.btnKeyReR.Location = New System.Drawing.Point(935, 23)
        Me.btnKeyReR.Name = "btnKeyReR"
        Me.btnKeyReR.Size = New System.Drawing.Size(25, 45)
        Me.btnKeyReR.TabIndex = 225
        Me.btnKeyReR.Text = "RER"
        Me.btnKeyReR.UseVisualStyleBackColor = True
        '
        'btnKeyReL
        '
        Me.btnKeyReL.Location = New System.Drawing.Point(904, 23)
        Me.btnKeyReL.Name = "btnKeyReL"
        Me.btnKeyReL.Size = New System.Drawing.Size(25, 45)
        Me.btnKeyReL.TabIndex = 224
        Me.btnKeyReL.Text = "REL"
        Me.btnKeyReL.UseVisualStyleBackColor = True
        '
        'btnKeyVolR
        '
        Me.btnKeyVolR.Location = New System.Drawing.Point(935, 74)
        Me.btnKeyVolR.Name = "btnKeyVolR"
        Me.btnKeyVolR.Size = New System.Drawing.Size(35, 45)
        Me.btnKeyVolR.TabIndex = 223
        Me.btnKeyVolR.Text = "VOLR"
        Me.btnKeyVolR.UseVisualStyleBackColor = True
        '
        'btnKeyVolL
        '
        Me.btnKeyVolL.Location = New System.Drawing.Point(894, 74)
        Me.btnKeyVolL.Name = "btnKeyVolL"
        Me.btnKeyVolL.Size = New System.Drawing.Size(35, 45)
        Me.btnKeyVolL.TabIndex = 222
        Me.btnKeyVolL.Text = "VOLL"
        Me.btnKeyVolL.UseVisualStyleBackColor = True
        '
        'btnKeyFunc
        '
        Me.btnKeyFunc.Location = New System.Drawing.Point(708, 227)
        Me.btnKeyFunc.Name = "btnKeyFunc"
        Me.btnKeyFunc.Size = New System.Drawing.Size(45, 45)
        Me.btnKeyFunc.TabIndex = 221
        Me.btnKeyFunc.Text = "FUNC"
        Me.btnKeyFunc.UseVisualStyleBackColor = True
        '
        'btnKeyMoni
        '
        Me.btnKeyMoni.Location = New System.Drawing.Point(708, 125)
        Me.btnKeyMoni.Name = "btnKeyMoni"
        Me.btnKeyMoni.Size = New System.Drawing.Size(45, 96)
        Me.btnKeyMoni.TabIndex = 220
        Me.btnKeyMoni.Text = "MONI"
        Me.btnKeyMoni.UseVisualStyleBackColor = True
        '
        'btnKeyScan
        '
        Me.btnKeyScan.Location = New System.Drawing.Point(935, 278)
        Me.btnKeyScan.Name = "btnKeyScan"
        Me.btnKeyScan.Size = New System.Drawing.Size(45, 45)
        Me.btnKeyScan.TabIndex = 219
        Me.btnKeyScan.Text = "SCAN"
        Me.btnKeyScan.UseVisualStyleBackColor = True
        '
        'btnKeySet
        '
        Me.btnKeySet.Location = New System.Drawing.Point(884, 278)
        Me.btnKeySet.Name = "btnKeySet"
        Me.btnKeySet.Size = New System.Drawing.Size(45, 45)
        Me.btnKeySet.TabIndex = 218
        Me.btnKeySet.Text = "SET"
        Me.btnKeySet.UseVisualStyleBackColor = True
        '
        'btnKeyDot
        '
        Me.btnKeyDot.Location = New System.Drawing.Point(833, 278)
        Me.btnKeyDot.Name = "btnKeyDot"
        Me.btnKeyDot.Size = New System.Drawing.Size(45, 45)
        Me.btnKeyDot.TabIndex = 217
        Me.btnKeyDot.Text = "."
        Me.btnKeyDot.UseVisualStyleBackColor = True
        '
        'btnKey0
        '
        Me.btnKey0.Location = New System.Drawing.Point(782, 278)
        Me.btnKey0.Name = "btnKey0"
        Me.btnKey0.Size = New System.Drawing.Size(45, 45)
        Me.btnKey0.TabIndex = 216
        Me.btnKey0.Text = "0"
        Me.btnKey0.UseVisualStyleBackColor = True
        '
        'btnKeyVM
        '
        Me.btnKeyVM.Location = New System.Drawing.Point(935, 227)
        Me.btnKeyVM.Name = "btnKeyVM"
        Me.btnKeyVM.Size = New System.Drawing.Size(45, 45)
        Me.btnKeyVM.TabIndex = 215
        Me.btnKeyVM.Text = "V/M"
        Me.btnKeyVM.UseVisualStyleBackColor = True
        '
        'btnKey9
        '
        Me.btnKey9.Location = New System.Drawing.Point(884, 227)
        Me.btnKey9.Name = "btnKey9"
        Me.btnKey9.Size = New System.Drawing.Size(45, 45)
        Me.btnKey9.TabIndex = 214
        Me.btnKey9.Text = "9"
        Me.btnKey9.UseVisualStyleBackColor = True
        '
        'btnKey8
        '
        Me.btnKey8.Location = New System.Drawing.Point(833, 227)
        Me.btnKey8.Name = "btnKey8"
        Me.btnKey8.Size = New System.Drawing.Size(45, 45)
        Me.btnKey8.TabIndex = 213
        Me.btnKey8.Text = "8"
        Me.btnKey8.UseVisualStyleBackColor = True
        '
        'btnKey7
        '
        Me.btnKey7.Location = New System.Drawing.Point(782, 227)
        Me.btnKey7.Name = "btnKey7"
        Me.btnKey7.Size = New System.Drawing.Size(45, 45)
        Me.btnKey7.TabIndex = 212
        Me.btnKey7.Text = "7"
        Me.btnKey7.UseVisualStyleBackColor = True
        '
        'btnKeyStep
        '
        Me.btnKeyStep.Location = New System.Drawing.Point(935, 176)
        Me.btnKeyStep.Name = "btnKeyStep"
        Me.btnKeyStep.Size = New System.Drawing.Size(45, 45)
        Me.btnKeyStep.TabIndex = 211
        Me.btnKeyStep.Text = "STEP"
        Me.btnKeyStep.UseVisualStyleBackColor = True
        '
        'btnKey6
        '
        Me.btnKey6.Location = New System.Drawing.Point(884, 176)
        Me.btnKey6.Name = "btnKey6"
        Me.btnKey6.Size = New System.Drawing.Size(45, 45)
        Me.btnKey6.TabIndex = 210
        Me.btnKey6.Text = "6"
        Me.btnKey6.UseVisualStyleBackColor = True
        '
        'btnKey5
        '
        Me.btnKey5.Location = New System.Drawing.Point(833, 176)
        Me.btnKey5.Name = "btnKey5"
        Me.btnKey5.Size = New System.Drawing.Size(45, 45)
        Me.btnKey5.TabIndex = 209
        Me.btnKey5.Text = "5"
        Me.btnKey5.UseVisualStyleBackColor = True
        '
        'btnKey4
        '
        Me.btnKey4.Location = New System.Drawing.Point(782, 176)
        Me.btnKey4.Name = "btnKey4"
        Me.btnKey4.Size = New System.Drawing.Size(45, 45)
        Me.btnKey4.TabIndex = 208
        Me.btnKey4.Text = "4"
        Me.btnKey4.UseVisualStyleBackColor = True
        '
        'btnKeyMode
        '
        Me.btnKeyMode.Location = New System.Drawing.Point(935, 125)
        Me.btnKeyMode.Name = "btnKeyMode"
        Me.btnKeyMode.Size = New System.Drawing.Size(45, 45)
        Me.btnKeyMode.TabIndex = 207
        Me.btnKeyMode.Text = "MODE"
        Me.btnKeyMode.UseVisualStyleBackColor = True
        '
        'btnKey3
        '
        Me.btnKey3.Location = New System.Drawing.Point(884, 125)
        Me.btnKey3.Name = "btnKey3"
        Me.btnKey3.Size = New System.Drawing.Size(45, 45)
        Me.btnKey3.TabIndex = 206
        Me.btnKey3.Text = "3"
        Me.btnKey3.UseVisualStyleBackColor = True
        '
        'btnKey2
        '
        Me.btnKey2.Location = New System.Drawing.Point(833, 125)
        Me.btnKey2.Name = "btnKey2"
        Me.btnKey2.Size = New System.Drawing.Size(45, 45)
        Me.btnKey2.TabIndex = 205
        Me.btnKey2.Text = "2"
        Me.btnKey2.UseVisualStyleBackColor = True
        '
        'btnKey1
        '
        Me.btnKey1.Location = New System.Drawing.Point(782, 125)
        Me.btnKey1.Name = "btnKey1"
        Me.btnKey1.Size = New System.Drawing.Size(45, 45)
        Me.btnKey1.TabIndex = 204
        Me.btnKey1.Text = "1"
        Me.btnKey1.UseVisualStyleBackColor = True
        '
        'chkBMPtoBINonly
        '
        Me.chkBMPtoBINonly.AutoSize = True
        Me.chkBMPtoBINonly.Location = New System.Drawing.Point(30, 360)
        Me.chkBMPtoBINonly.Name = "chkBMPtoBINonly"
        Me.chkBMPtoBINonly.Size = New System.Drawing.Size(361, 16)
        Me.chkBMPtoBINonly.TabIndex = 203
        Me.chkBMPtoBINonly.Text = "bin抽出のみで無線機には投げず。その代わり縦横サイズは何でもいける"
        Me.chkBMPtoBINonly.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkIO127)
        Me.GroupBox3.Controls.Add(Me.chkIO126)
        Me.GroupBox3.Controls.Add(Me.chkIO125)
        Me.GroupBox3.Controls.Add(Me.chkIO124)
        Me.GroupBox3.Controls.Add(Me.chkIO123)
        Me.GroupBox3.Controls.Add(Me.chkIO122)
        Me.GroupBox3.Controls.Add(Me.chkIO121)
        Me.GroupBox3.Controls.Add(Me.chkIO120)
        Me.GroupBox3.Controls.Add(Me.txtIO)
        Me.GroupBox3.Controls.Add(Me.btnIOwrite)
        Me.GroupBox3.Controls.Add(Me.btnIOread)
        Me.GroupBox3.Controls.Add(Me.chkIO117)
        Me.GroupBox3.Controls.Add(Me.chkIO116)
        Me.GroupBox3.Controls.Add(Me.chkIO115)
        Me.GroupBox3.Controls.Add(Me.chkIO114)
        Me.GroupBox3.Controls.Add(Me.chkIO113)
        Me.GroupBox3.Controls.Add(Me.chkIO112)
        Me.GroupBox3.Controls.Add(Me.chkIO111)
        Me.GroupBox3.Controls.Add(Me.chkIO110)
        Me.GroupBox3.Controls.Add(Me.chkIO107)
        Me.GroupBox3.Controls.Add(Me.chkIO106)
        Me.GroupBox3.Controls.Add(Me.chkIO105)
        Me.GroupBox3.Controls.Add(Me.chkIO104)
        Me.GroupBox3.Controls.Add(Me.chkIO103)
        Me.GroupBox3.Controls.Add(Me.chkIO102)
        Me.GroupBox3.Controls.Add(Me.chkIO101)
        Me.GroupBox3.Controls.Add(Me.chkIO100)
        Me.GroupBox3.Controls.Add(Me.chkIO017)
        Me.GroupBox3.Controls.Add(Me.chkIO016)
        Me.GroupBox3.Controls.Add(Me.chkIO015)
        Me.GroupBox3.Controls.Add(Me.chkIO014)
        Me.GroupBox3.Controls.Add(Me.chkIO013)
        Me.GroupBox3.Controls.Add(Me.chkIO012)
        Me.GroupBox3.Controls.Add(Me.chkIO011)
        Me.GroupBox3.Controls.Add(Me.chkIO010)
        Me.GroupBox3.Controls.Add(Me.chkIO007)
        Me.GroupBox3.Controls.Add(Me.chkIO006)
        Me.GroupBox3.Controls.Add(Me.chkIO005)
        Me.GroupBox3.Controls.Add(Me.chkIO004)
        Me.GroupBox3.Controls.Add(Me.chkIO003)
        Me.GroupBox3.Controls.Add(Me.chkIO002)
        Me.GroupBox3.Controls.Add(Me.chkIO001)
        Me.GroupBox3.Controls.Add(Me.chkIO000)
        Me.GroupBox3.Location = New System.Drawing.Point(30, 30)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(638, 296)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "I/O"
        '
        'chkIO127
        '
        Me.chkIO127.AutoSize = True
        Me.chkIO127.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO127.Location = New System.Drawing.Point(263, 190)
        Me.chkIO127.Name = "chkIO127"
        Me.chkIO127.Size = New System.Drawing.Size(87, 16)
        Me.chkIO127.TabIndex = 224
        Me.chkIO127.Text = "P27-MODE2"
        Me.chkIO127.UseVisualStyleBackColor = True
        '
        'chkIO126
        '
        Me.chkIO126.AutoSize = True
        Me.chkIO126.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO126.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO126.Location = New System.Drawing.Point(263, 168)
        Me.chkIO126.Name = "chkIO126"
        Me.chkIO126.Size = New System.Drawing.Size(87, 16)
        Me.chkIO126.TabIndex = 223
        Me.chkIO126.Text = "P26-MODE1"
        Me.chkIO126.UseVisualStyleBackColor = True
        '
        'chkIO125
        '
        Me.chkIO125.AutoSize = True
        Me.chkIO125.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO125.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO125.Location = New System.Drawing.Point(263, 146)
        Me.chkIO125.Name = "chkIO125"
        Me.chkIO125.Size = New System.Drawing.Size(78, 16)
        Me.chkIO125.TabIndex = 222
        Me.chkIO125.Text = "P25-AF3C"
        Me.chkIO125.UseVisualStyleBackColor = True
        '
        'chkIO124
        '
        Me.chkIO124.AutoSize = True
        Me.chkIO124.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO124.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO124.Location = New System.Drawing.Point(263, 124)
        Me.chkIO124.Name = "chkIO124"
        Me.chkIO124.Size = New System.Drawing.Size(71, 16)
        Me.chkIO124.TabIndex = 221
        Me.chkIO124.Text = "P24-A3C"
        Me.chkIO124.UseVisualStyleBackColor = True
        '
        'chkIO123
        '
        Me.chkIO123.AutoSize = True
        Me.chkIO123.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO123.ForeColor = System.Drawing.Color.Red
        Me.chkIO123.Location = New System.Drawing.Point(263, 102)
        Me.chkIO123.Name = "chkIO123"
        Me.chkIO123.Size = New System.Drawing.Size(81, 16)
        Me.chkIO123.TabIndex = 220
        Me.chkIO123.Text = "P23-AMC"
        Me.chkIO123.UseVisualStyleBackColor = True
        '
        'chkIO122
        '
        Me.chkIO122.AutoSize = True
        Me.chkIO122.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO122.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO122.Location = New System.Drawing.Point(263, 80)
        Me.chkIO122.Name = "chkIO122"
        Me.chkIO122.Size = New System.Drawing.Size(89, 16)
        Me.chkIO122.TabIndex = 219
        Me.chkIO122.Text = "P22-MODEC"
        Me.chkIO122.UseVisualStyleBackColor = True
        '
        'chkIO121
        '
        Me.chkIO121.AutoSize = True
        Me.chkIO121.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO121.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO121.Location = New System.Drawing.Point(263, 58)
        Me.chkIO121.Name = "chkIO121"
        Me.chkIO121.Size = New System.Drawing.Size(65, 16)
        Me.chkIO121.TabIndex = 218
        Me.chkIO121.Text = "P21-NC"
        Me.chkIO121.UseVisualStyleBackColor = True
        '
        'chkIO120
        '
        Me.chkIO120.AutoSize = True
        Me.chkIO120.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO120.ForeColor = System.Drawing.Color.Red
        Me.chkIO120.Location = New System.Drawing.Point(263, 36)
        Me.chkIO120.Name = "chkIO120"
        Me.chkIO120.Size = New System.Drawing.Size(104, 16)
        Me.chkIO120.TabIndex = 217
        Me.chkIO120.Text = "P20-FTUNEC"
        Me.chkIO120.UseVisualStyleBackColor = True
        '
        'txtIO
        '
        Me.txtIO.Location = New System.Drawing.Point(253, 240)
        Me.txtIO.Name = "txtIO"
        Me.txtIO.Size = New System.Drawing.Size(323, 19)
        Me.txtIO.TabIndex = 216
        Me.txtIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnIOwrite
        '
        Me.btnIOwrite.Location = New System.Drawing.Point(148, 235)
        Me.btnIOwrite.Name = "btnIOwrite"
        Me.btnIOwrite.Size = New System.Drawing.Size(56, 28)
        Me.btnIOwrite.TabIndex = 213
        Me.btnIOwrite.Text = "Write"
        Me.btnIOwrite.UseVisualStyleBackColor = True
        '
        'btnIOread
        '
        Me.btnIOread.Location = New System.Drawing.Point(36, 235)
        Me.btnIOread.Name = "btnIOread"
        Me.btnIOread.Size = New System.Drawing.Size(56, 28)
        Me.btnIOread.TabIndex = 212
        Me.btnIOread.Text = "Read"
        Me.btnIOread.UseVisualStyleBackColor = True
        '
        'chkIO117
        '
        Me.chkIO117.AutoSize = True
        Me.chkIO117.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO117.ForeColor = System.Drawing.Color.Red
        Me.chkIO117.Location = New System.Drawing.Point(148, 190)
        Me.chkIO117.Name = "chkIO117"
        Me.chkIO117.Size = New System.Drawing.Size(114, 16)
        Me.chkIO117.TabIndex = 62
        Me.chkIO117.Text = "P17-FCOUNTC"
        Me.chkIO117.UseVisualStyleBackColor = True
        '
        'chkIO116
        '
        Me.chkIO116.AutoSize = True
        Me.chkIO116.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO116.ForeColor = System.Drawing.Color.Red
        Me.chkIO116.Location = New System.Drawing.Point(148, 168)
        Me.chkIO116.Name = "chkIO116"
        Me.chkIO116.Size = New System.Drawing.Size(86, 16)
        Me.chkIO116.TabIndex = 61
        Me.chkIO116.Text = "P16-BP3C"
        Me.chkIO116.UseVisualStyleBackColor = True
        '
        'chkIO115
        '
        Me.chkIO115.AutoSize = True
        Me.chkIO115.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO115.ForeColor = System.Drawing.Color.Red
        Me.chkIO115.Location = New System.Drawing.Point(148, 146)
        Me.chkIO115.Name = "chkIO115"
        Me.chkIO115.Size = New System.Drawing.Size(86, 16)
        Me.chkIO115.TabIndex = 60
        Me.chkIO115.Text = "P15-BP1C"
        Me.chkIO115.UseVisualStyleBackColor = True
        '
        'chkIO114
        '
        Me.chkIO114.AutoSize = True
        Me.chkIO114.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO114.ForeColor = System.Drawing.Color.Red
        Me.chkIO114.Location = New System.Drawing.Point(148, 124)
        Me.chkIO114.Name = "chkIO114"
        Me.chkIO114.Size = New System.Drawing.Size(86, 16)
        Me.chkIO114.TabIndex = 59
        Me.chkIO114.Text = "P14-BP4C"
        Me.chkIO114.UseVisualStyleBackColor = True
        '
        'chkIO113
        '
        Me.chkIO113.AutoSize = True
        Me.chkIO113.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO113.ForeColor = System.Drawing.Color.Red
        Me.chkIO113.Location = New System.Drawing.Point(148, 102)
        Me.chkIO113.Name = "chkIO113"
        Me.chkIO113.Size = New System.Drawing.Size(86, 16)
        Me.chkIO113.TabIndex = 58
        Me.chkIO113.Text = "P13-BP2C"
        Me.chkIO113.UseVisualStyleBackColor = True
        '
        'chkIO112
        '
        Me.chkIO112.AutoSize = True
        Me.chkIO112.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO112.ForeColor = System.Drawing.Color.Red
        Me.chkIO112.Location = New System.Drawing.Point(148, 80)
        Me.chkIO112.Name = "chkIO112"
        Me.chkIO112.Size = New System.Drawing.Size(88, 16)
        Me.chkIO112.TabIndex = 57
        Me.chkIO112.Text = "P12-EARC"
        Me.chkIO112.UseVisualStyleBackColor = True
        '
        'chkIO111
        '
        Me.chkIO111.AutoSize = True
        Me.chkIO111.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO111.ForeColor = System.Drawing.Color.Red
        Me.chkIO111.Location = New System.Drawing.Point(148, 58)
        Me.chkIO111.Name = "chkIO111"
        Me.chkIO111.Size = New System.Drawing.Size(96, 16)
        Me.chkIO111.TabIndex = 56
        Me.chkIO111.Text = "P11-ATTVC"
        Me.chkIO111.UseVisualStyleBackColor = True
        '
        'chkIO110
        '
        Me.chkIO110.AutoSize = True
        Me.chkIO110.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO110.Location = New System.Drawing.Point(148, 36)
        Me.chkIO110.Name = "chkIO110"
        Me.chkIO110.Size = New System.Drawing.Size(71, 16)
        Me.chkIO110.TabIndex = 55
        Me.chkIO110.Text = "P10-R3C"
        Me.chkIO110.UseVisualStyleBackColor = True
        '
        'chkIO107
        '
        Me.chkIO107.AutoSize = True
        Me.chkIO107.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO107.Location = New System.Drawing.Point(36, 190)
        Me.chkIO107.Name = "chkIO107"
        Me.chkIO107.Size = New System.Drawing.Size(77, 16)
        Me.chkIO107.TabIndex = 54
        Me.chkIO107.Text = "P07-LO3C"
        Me.chkIO107.UseVisualStyleBackColor = True
        '
        'chkIO106
        '
        Me.chkIO106.AutoSize = True
        Me.chkIO106.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO106.Location = New System.Drawing.Point(36, 168)
        Me.chkIO106.Name = "chkIO106"
        Me.chkIO106.Size = New System.Drawing.Size(70, 16)
        Me.chkIO106.TabIndex = 53
        Me.chkIO106.Text = "P06-F3C"
        Me.chkIO106.UseVisualStyleBackColor = True
        '
        'chkIO105
        '
        Me.chkIO105.AutoSize = True
        Me.chkIO105.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO105.Location = New System.Drawing.Point(36, 146)
        Me.chkIO105.Name = "chkIO105"
        Me.chkIO105.Size = New System.Drawing.Size(65, 16)
        Me.chkIO105.TabIndex = 52
        Me.chkIO105.Text = "P05-NC"
        Me.chkIO105.UseVisualStyleBackColor = True
        '
        'chkIO104
        '
        Me.chkIO104.AutoSize = True
        Me.chkIO104.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO104.Location = New System.Drawing.Point(36, 124)
        Me.chkIO104.Name = "chkIO104"
        Me.chkIO104.Size = New System.Drawing.Size(72, 16)
        Me.chkIO104.TabIndex = 51
        Me.chkIO104.Text = "P04-AFC"
        Me.chkIO104.UseVisualStyleBackColor = True
        '
        'chkIO103
        '
        Me.chkIO103.AutoSize = True
        Me.chkIO103.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO103.Location = New System.Drawing.Point(36, 102)
        Me.chkIO103.Name = "chkIO103"
        Me.chkIO103.Size = New System.Drawing.Size(87, 16)
        Me.chkIO103.TabIndex = 50
        Me.chkIO103.Text = "P03-BTAFC"
        Me.chkIO103.UseVisualStyleBackColor = True
        '
        'chkIO102
        '
        Me.chkIO102.AutoSize = True
        Me.chkIO102.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO102.Location = New System.Drawing.Point(36, 80)
        Me.chkIO102.Name = "chkIO102"
        Me.chkIO102.Size = New System.Drawing.Size(75, 16)
        Me.chkIO102.TabIndex = 49
        Me.chkIO102.Text = "P02-AFIC"
        Me.chkIO102.UseVisualStyleBackColor = True
        '
        'chkIO101
        '
        Me.chkIO101.AutoSize = True
        Me.chkIO101.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO101.ForeColor = System.Drawing.Color.Red
        Me.chkIO101.Location = New System.Drawing.Point(36, 58)
        Me.chkIO101.Name = "chkIO101"
        Me.chkIO101.Size = New System.Drawing.Size(96, 16)
        Me.chkIO101.TabIndex = 48
        Me.chkIO101.Text = "P01-BDETC"
        Me.chkIO101.UseVisualStyleBackColor = True
        '
        'chkIO100
        '
        Me.chkIO100.AutoSize = True
        Me.chkIO100.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO100.ForeColor = System.Drawing.Color.Blue
        Me.chkIO100.Location = New System.Drawing.Point(36, 36)
        Me.chkIO100.Name = "chkIO100"
        Me.chkIO100.Size = New System.Drawing.Size(94, 16)
        Me.chkIO100.TabIndex = 47
        Me.chkIO100.Text = "P00-ALERT"
        Me.chkIO100.UseVisualStyleBackColor = True
        '
        'chkIO017
        '
        Me.chkIO017.AutoSize = True
        Me.chkIO017.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO017.Location = New System.Drawing.Point(526, 190)
        Me.chkIO017.Name = "chkIO017"
        Me.chkIO017.Size = New System.Drawing.Size(71, 16)
        Me.chkIO017.TabIndex = 46
        Me.chkIO017.Text = "P17-5VC"
        Me.chkIO017.UseVisualStyleBackColor = True
        '
        'chkIO016
        '
        Me.chkIO016.AutoSize = True
        Me.chkIO016.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO016.Location = New System.Drawing.Point(526, 168)
        Me.chkIO016.Name = "chkIO016"
        Me.chkIO016.Size = New System.Drawing.Size(77, 16)
        Me.chkIO016.TabIndex = 45
        Me.chkIO016.Text = "P16-55VC"
        Me.chkIO016.UseVisualStyleBackColor = True
        '
        'chkIO015
        '
        Me.chkIO015.AutoSize = True
        Me.chkIO015.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO015.Location = New System.Drawing.Point(526, 146)
        Me.chkIO015.Name = "chkIO015"
        Me.chkIO015.Size = New System.Drawing.Size(79, 16)
        Me.chkIO015.TabIndex = 44
        Me.chkIO015.Text = "P15-RSTB"
        Me.chkIO015.UseVisualStyleBackColor = True
        '
        'chkIO014
        '
        Me.chkIO014.AutoSize = True
        Me.chkIO014.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO014.Location = New System.Drawing.Point(526, 124)
        Me.chkIO014.Name = "chkIO014"
        Me.chkIO014.Size = New System.Drawing.Size(72, 16)
        Me.chkIO014.TabIndex = 43
        Me.chkIO014.Text = "P14-BTC"
        Me.chkIO014.UseVisualStyleBackColor = True
        '
        'chkIO013
        '
        Me.chkIO013.AutoSize = True
        Me.chkIO013.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO013.Location = New System.Drawing.Point(526, 102)
        Me.chkIO013.Name = "chkIO013"
        Me.chkIO013.Size = New System.Drawing.Size(100, 16)
        Me.chkIO013.TabIndex = 42
        Me.chkIO013.Text = "P13-FM_MUTE"
        Me.chkIO013.UseVisualStyleBackColor = True
        '
        'chkIO012
        '
        Me.chkIO012.AutoSize = True
        Me.chkIO012.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO012.Location = New System.Drawing.Point(526, 80)
        Me.chkIO012.Name = "chkIO012"
        Me.chkIO012.Size = New System.Drawing.Size(72, 16)
        Me.chkIO012.TabIndex = 41
        Me.chkIO012.Text = "P12-SCR"
        Me.chkIO012.UseVisualStyleBackColor = True
        '
        'chkIO011
        '
        Me.chkIO011.AutoSize = True
        Me.chkIO011.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO011.Location = New System.Drawing.Point(526, 58)
        Me.chkIO011.Name = "chkIO011"
        Me.chkIO011.Size = New System.Drawing.Size(92, 16)
        Me.chkIO011.TabIndex = 40
        Me.chkIO011.Text = "P11-CKS29M"
        Me.chkIO011.UseVisualStyleBackColor = True
        '
        'chkIO010
        '
        Me.chkIO010.AutoSize = True
        Me.chkIO010.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO010.Location = New System.Drawing.Point(526, 36)
        Me.chkIO010.Name = "chkIO010"
        Me.chkIO010.Size = New System.Drawing.Size(85, 16)
        Me.chkIO010.TabIndex = 39
        Me.chkIO010.Text = "P10-DSP3C"
        Me.chkIO010.UseVisualStyleBackColor = True
        '
        'chkIO007
        '
        Me.chkIO007.AutoSize = True
        Me.chkIO007.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO007.Location = New System.Drawing.Point(414, 190)
        Me.chkIO007.Name = "chkIO007"
        Me.chkIO007.Size = New System.Drawing.Size(101, 16)
        Me.chkIO007.TabIndex = 38
        Me.chkIO007.Text = "P07-AM_MUTE"
        Me.chkIO007.UseVisualStyleBackColor = True
        '
        'chkIO006
        '
        Me.chkIO006.AutoSize = True
        Me.chkIO006.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO006.Location = New System.Drawing.Point(414, 168)
        Me.chkIO006.Name = "chkIO006"
        Me.chkIO006.Size = New System.Drawing.Size(92, 16)
        Me.chkIO006.TabIndex = 37
        Me.chkIO006.Text = "P06-D_MUTE"
        Me.chkIO006.UseVisualStyleBackColor = True
        '
        'chkIO005
        '
        Me.chkIO005.AutoSize = True
        Me.chkIO005.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO005.Location = New System.Drawing.Point(414, 146)
        Me.chkIO005.Name = "chkIO005"
        Me.chkIO005.Size = New System.Drawing.Size(87, 16)
        Me.chkIO005.TabIndex = 36
        Me.chkIO005.Text = "P05-REFSW"
        Me.chkIO005.UseVisualStyleBackColor = True
        '
        'chkIO004
        '
        Me.chkIO004.AutoSize = True
        Me.chkIO004.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO004.ForeColor = System.Drawing.Color.Blue
        Me.chkIO004.Location = New System.Drawing.Point(414, 124)
        Me.chkIO004.Name = "chkIO004"
        Me.chkIO004.Size = New System.Drawing.Size(86, 16)
        Me.chkIO004.TabIndex = 35
        Me.chkIO004.Text = "P04-TCC1"
        Me.chkIO004.UseVisualStyleBackColor = True
        '
        'chkIO003
        '
        Me.chkIO003.AutoSize = True
        Me.chkIO003.Checked = True
        Me.chkIO003.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIO003.Enabled = False
        Me.chkIO003.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIO003.Location = New System.Drawing.Point(414, 102)
        Me.chkIO003.Name = "chkIO003"
        Me.chkIO003.Size = New System.Drawing.Size(108, 16)
        Me.chkIO003.TabIndex = 34
        Me.chkIO003.Text = "P03-GOOD_BAT"
        Me.chkIO003.UseVisualStyleBackColor = True
        '
        'chkIO002
        '
        Me.chkIO002.AutoSize = True
        Me.chkIO002.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO002.ForeColor = System.Drawing.Color.Blue
        Me.chkIO002.Location = New System.Drawing.Point(414, 80)
        Me.chkIO002.Name = "chkIO002"
        Me.chkIO002.Size = New System.Drawing.Size(110, 16)
        Me.chkIO002.TabIndex = 33
        Me.chkIO002.Text = "P02-CGH_DET"
        Me.chkIO002.UseVisualStyleBackColor = True
        '
        'chkIO001
        '
        Me.chkIO001.AutoSize = True
        Me.chkIO001.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO001.ForeColor = System.Drawing.Color.Blue
        Me.chkIO001.Location = New System.Drawing.Point(414, 58)
        Me.chkIO001.Name = "chkIO001"
        Me.chkIO001.Size = New System.Drawing.Size(110, 16)
        Me.chkIO001.TabIndex = 32
        Me.chkIO001.Text = "P01-SW_OPEN"
        Me.chkIO001.UseVisualStyleBackColor = True
        '
        'chkIO000
        '
        Me.chkIO000.AutoSize = True
        Me.chkIO000.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIO000.ForeColor = System.Drawing.Color.Blue
        Me.chkIO000.Location = New System.Drawing.Point(414, 36)
        Me.chkIO000.Name = "chkIO000"
        Me.chkIO000.Size = New System.Drawing.Size(115, 16)
        Me.chkIO000.TabIndex = 7
        Me.chkIO000.Text = "P00-CGH_AL_N"
        Me.chkIO000.UseVisualStyleBackColor = True
        '
        'txtLCDbmpConvert
        '
        Me.txtLCDbmpConvert.AllowDrop = True
        Me.txtLCDbmpConvert.Location = New System.Drawing.Point(30, 382)
        Me.txtLCDbmpConvert.Name = "txtLCDbmpConvert"
        Me.txtLCDbmpConvert.ReadOnly = True
        Me.txtLCDbmpConvert.Size = New System.Drawing.Size(376, 19)
        Me.txtLCDbmpConvert.TabIndex = 201
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 405)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(434, 12)
        Me.Label2.TabIndex = 202
        Me.Label2.Text = "↑BMPから画像データを抽出してX100に埋め込む形式に変換(24bitフルカラーor8bit256色)"
        '
        'TabPageSense
        '
        Me.TabPageSense.Controls.Add(Me.GroupBox22)
        Me.TabPageSense.Controls.Add(Me.Label108)
        Me.TabPageSense.Controls.Add(Me.txtSGlvC4FM)
        Me.TabPageSense.Controls.Add(Me.Label106)
        Me.TabPageSense.Controls.Add(Me.txtSGlvDMR)
        Me.TabPageSense.Controls.Add(Me.Label107)
        Me.TabPageSense.Controls.Add(Me.txtSGlvDSTAR)
        Me.TabPageSense.Controls.Add(Me.Label88)
        Me.TabPageSense.Controls.Add(Me.txt035freqOffset)
        Me.TabPageSense.Controls.Add(Me.btnLeaveComeBackTest)
        Me.TabPageSense.Controls.Add(Me.chkWFMccw)
        Me.TabPageSense.Controls.Add(Me.Label87)
        Me.TabPageSense.Controls.Add(Me.txtWFMleaveSteps)
        Me.TabPageSense.Controls.Add(Me.Label86)
        Me.TabPageSense.Controls.Add(Me.txtWFMcomeBackWait)
        Me.TabPageSense.Controls.Add(Me.Label85)
        Me.TabPageSense.Controls.Add(Me.txtWFMleaveWait)
        Me.TabPageSense.Controls.Add(Me.Label84)
        Me.TabPageSense.Controls.Add(Me.Label81)
        Me.TabPageSense.Controls.Add(Me.txtAMvol)
        Me.TabPageSense.Controls.Add(Me.chkDisableFinishBeep)
        Me.TabPageSense.Controls.Add(Me.btnSenseAbort)
        Me.TabPageSense.Controls.Add(Me.txtFileNameTest)
        Me.TabPageSense.Controls.Add(Me.Label80)
        Me.TabPageSense.Controls.Add(Me.Label79)
        Me.TabPageSense.Controls.Add(Me.txtSGlvFSK)
        Me.TabPageSense.Controls.Add(Me.Label74)
        Me.TabPageSense.Controls.Add(Me.txtSNmax)
        Me.TabPageSense.Controls.Add(Me.txtSNmin)
        Me.TabPageSense.Controls.Add(Me.txtSenseRetry)
        Me.TabPageSense.Controls.Add(Me.txtSINADmax)
        Me.TabPageSense.Controls.Add(Me.Label73)
        Me.TabPageSense.Controls.Add(Me.txtSINADmin)
        Me.TabPageSense.Controls.Add(Me.Label72)
        Me.TabPageSense.Controls.Add(Me.txtRadioVol)
        Me.TabPageSense.Controls.Add(Me.Label71)
        Me.TabPageSense.Controls.Add(Me.txtVCOvol)
        Me.TabPageSense.Controls.Add(Me.txtSensePosition)
        Me.TabPageSense.Controls.Add(Me.chkNoFileSave)
        Me.TabPageSense.Controls.Add(Me.LabelX100progress)
        Me.TabPageSense.Controls.Add(Me.txtX100senseProgress)
        Me.TabPageSense.Controls.Add(Me.txtRF035mode)
        Me.TabPageSense.Controls.Add(Me.GroupBox15)
    End Sub

End Class
