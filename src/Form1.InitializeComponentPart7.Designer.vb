Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough>
    Private Sub InitializeComponentPart7()
        Me.Label255.Location = New System.Drawing.Point(4, 225)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(23, 12)
        Me.Label255.TabIndex = 26
        Me.Label255.Text = "187"
        '
        'Label256
        '
        Me.Label256.AutoSize = True
        Me.Label256.Location = New System.Drawing.Point(4, 396)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(23, 12)
        Me.Label256.TabIndex = 25
        Me.Label256.Text = "196"
        '
        'Label257
        '
        Me.Label257.AutoSize = True
        Me.Label257.Location = New System.Drawing.Point(4, 35)
        Me.Label257.Name = "Label257"
        Me.Label257.Size = New System.Drawing.Size(23, 12)
        Me.Label257.TabIndex = 26
        Me.Label257.Text = "177"
        '
        'Label258
        '
        Me.Label258.AutoSize = True
        Me.Label258.Location = New System.Drawing.Point(4, 415)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(23, 12)
        Me.Label258.TabIndex = 26
        Me.Label258.Text = "197"
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(4, 244)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(23, 12)
        Me.Label259.TabIndex = 27
        Me.Label259.Text = "188"
        '
        'txtSound177
        '
        Me.txtSound177.Location = New System.Drawing.Point(27, 32)
        Me.txtSound177.Name = "txtSound177"
        Me.txtSound177.Size = New System.Drawing.Size(93, 19)
        Me.txtSound177.TabIndex = 115
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(4, 434)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(23, 12)
        Me.Label260.TabIndex = 27
        Me.Label260.Text = "198"
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(4, 263)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(23, 12)
        Me.Label261.TabIndex = 28
        Me.Label261.Text = "189"
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(4, 54)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(23, 12)
        Me.Label262.TabIndex = 27
        Me.Label262.Text = "178"
        '
        'Label263
        '
        Me.Label263.AutoSize = True
        Me.Label263.Location = New System.Drawing.Point(4, 453)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(23, 12)
        Me.Label263.TabIndex = 28
        Me.Label263.Text = "199"
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.Location = New System.Drawing.Point(4, 282)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(23, 12)
        Me.Label264.TabIndex = 29
        Me.Label264.Text = "190"
        '
        'Label265
        '
        Me.Label265.AutoSize = True
        Me.Label265.Location = New System.Drawing.Point(4, 73)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(23, 12)
        Me.Label265.TabIndex = 28
        Me.Label265.Text = "179"
        '
        'Label266
        '
        Me.Label266.AutoSize = True
        Me.Label266.Location = New System.Drawing.Point(4, 472)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(23, 12)
        Me.Label266.TabIndex = 29
        Me.Label266.Text = "200"
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(4, 301)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(23, 12)
        Me.Label267.TabIndex = 30
        Me.Label267.Text = "191"
        '
        'Label268
        '
        Me.Label268.AutoSize = True
        Me.Label268.Location = New System.Drawing.Point(4, 92)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(23, 12)
        Me.Label268.TabIndex = 29
        Me.Label268.Text = "180"
        '
        'Label269
        '
        Me.Label269.AutoSize = True
        Me.Label269.Location = New System.Drawing.Point(4, 320)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(23, 12)
        Me.Label269.TabIndex = 31
        Me.Label269.Text = "192"
        '
        'Label270
        '
        Me.Label270.AutoSize = True
        Me.Label270.Location = New System.Drawing.Point(4, 111)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(23, 12)
        Me.Label270.TabIndex = 30
        Me.Label270.Text = "181"
        '
        'Label271
        '
        Me.Label271.AutoSize = True
        Me.Label271.Location = New System.Drawing.Point(4, 339)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(23, 12)
        Me.Label271.TabIndex = 32
        Me.Label271.Text = "193"
        '
        'Label272
        '
        Me.Label272.AutoSize = True
        Me.Label272.Location = New System.Drawing.Point(4, 130)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(23, 12)
        Me.Label272.TabIndex = 31
        Me.Label272.Text = "182"
        '
        'Label273
        '
        Me.Label273.AutoSize = True
        Me.Label273.Location = New System.Drawing.Point(4, 358)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(23, 12)
        Me.Label273.TabIndex = 33
        Me.Label273.Text = "194"
        '
        'Label274
        '
        Me.Label274.AutoSize = True
        Me.Label274.Location = New System.Drawing.Point(4, 149)
        Me.Label274.Name = "Label274"
        Me.Label274.Size = New System.Drawing.Size(23, 12)
        Me.Label274.TabIndex = 32
        Me.Label274.Text = "183"
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(4, 377)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(23, 12)
        Me.Label275.TabIndex = 34
        Me.Label275.Text = "195"
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(4, 168)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(23, 12)
        Me.Label276.TabIndex = 33
        Me.Label276.Text = "184"
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(4, 187)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(23, 12)
        Me.Label277.TabIndex = 34
        Me.Label277.Text = "185"
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.txtSound170)
        Me.GroupBox56.Controls.Add(Me.txtSound160)
        Me.GroupBox56.Controls.Add(Me.txtSound169)
        Me.GroupBox56.Controls.Add(Me.txtSound159)
        Me.GroupBox56.Controls.Add(Me.txtSound168)
        Me.GroupBox56.Controls.Add(Me.txtSound158)
        Me.GroupBox56.Controls.Add(Me.txtSound167)
        Me.GroupBox56.Controls.Add(Me.txtSound157)
        Me.GroupBox56.Controls.Add(Me.txtSound166)
        Me.GroupBox56.Controls.Add(Me.txtSound156)
        Me.GroupBox56.Controls.Add(Me.txtSound165)
        Me.GroupBox56.Controls.Add(Me.txtSound175)
        Me.GroupBox56.Controls.Add(Me.txtSound155)
        Me.GroupBox56.Controls.Add(Me.txtSound164)
        Me.GroupBox56.Controls.Add(Me.txtSound174)
        Me.GroupBox56.Controls.Add(Me.txtSound151)
        Me.GroupBox56.Controls.Add(Me.txtSound163)
        Me.GroupBox56.Controls.Add(Me.txtSound173)
        Me.GroupBox56.Controls.Add(Me.txtSound154)
        Me.GroupBox56.Controls.Add(Me.txtSound162)
        Me.GroupBox56.Controls.Add(Me.txtSound172)
        Me.GroupBox56.Controls.Add(Me.Label278)
        Me.GroupBox56.Controls.Add(Me.txtSound161)
        Me.GroupBox56.Controls.Add(Me.txtSound171)
        Me.GroupBox56.Controls.Add(Me.txtSound153)
        Me.GroupBox56.Controls.Add(Me.Label279)
        Me.GroupBox56.Controls.Add(Me.Label280)
        Me.GroupBox56.Controls.Add(Me.Label281)
        Me.GroupBox56.Controls.Add(Me.Label282)
        Me.GroupBox56.Controls.Add(Me.Label283)
        Me.GroupBox56.Controls.Add(Me.Label284)
        Me.GroupBox56.Controls.Add(Me.txtSound152)
        Me.GroupBox56.Controls.Add(Me.Label285)
        Me.GroupBox56.Controls.Add(Me.Label286)
        Me.GroupBox56.Controls.Add(Me.Label287)
        Me.GroupBox56.Controls.Add(Me.Label288)
        Me.GroupBox56.Controls.Add(Me.Label289)
        Me.GroupBox56.Controls.Add(Me.Label290)
        Me.GroupBox56.Controls.Add(Me.Label291)
        Me.GroupBox56.Controls.Add(Me.Label292)
        Me.GroupBox56.Controls.Add(Me.Label293)
        Me.GroupBox56.Controls.Add(Me.Label294)
        Me.GroupBox56.Controls.Add(Me.Label295)
        Me.GroupBox56.Controls.Add(Me.Label296)
        Me.GroupBox56.Controls.Add(Me.Label297)
        Me.GroupBox56.Controls.Add(Me.Label298)
        Me.GroupBox56.Controls.Add(Me.Label299)
        Me.GroupBox56.Controls.Add(Me.Label300)
        Me.GroupBox56.Controls.Add(Me.Label301)
        Me.GroupBox56.Controls.Add(Me.Label302)
        Me.GroupBox56.Location = New System.Drawing.Point(770, 1)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(126, 492)
        Me.GroupBox56.TabIndex = 150
        Me.GroupBox56.TabStop = False
        '
        'txtSound170
        '
        Me.txtSound170.Location = New System.Drawing.Point(27, 374)
        Me.txtSound170.Name = "txtSound170"
        Me.txtSound170.Size = New System.Drawing.Size(93, 19)
        Me.txtSound170.TabIndex = 133
        '
        'txtSound160
        '
        Me.txtSound160.Location = New System.Drawing.Point(27, 184)
        Me.txtSound160.Name = "txtSound160"
        Me.txtSound160.Size = New System.Drawing.Size(93, 19)
        Me.txtSound160.TabIndex = 123
        '
        'txtSound169
        '
        Me.txtSound169.Location = New System.Drawing.Point(27, 355)
        Me.txtSound169.Name = "txtSound169"
        Me.txtSound169.Size = New System.Drawing.Size(93, 19)
        Me.txtSound169.TabIndex = 132
        '
        'txtSound159
        '
        Me.txtSound159.Location = New System.Drawing.Point(27, 165)
        Me.txtSound159.Name = "txtSound159"
        Me.txtSound159.Size = New System.Drawing.Size(93, 19)
        Me.txtSound159.TabIndex = 122
        '
        'txtSound168
        '
        Me.txtSound168.Location = New System.Drawing.Point(27, 336)
        Me.txtSound168.Name = "txtSound168"
        Me.txtSound168.Size = New System.Drawing.Size(93, 19)
        Me.txtSound168.TabIndex = 131
        '
        'txtSound158
        '
        Me.txtSound158.Location = New System.Drawing.Point(27, 146)
        Me.txtSound158.Name = "txtSound158"
        Me.txtSound158.Size = New System.Drawing.Size(93, 19)
        Me.txtSound158.TabIndex = 121
        '
        'txtSound167
        '
        Me.txtSound167.Location = New System.Drawing.Point(27, 317)
        Me.txtSound167.Name = "txtSound167"
        Me.txtSound167.Size = New System.Drawing.Size(93, 19)
        Me.txtSound167.TabIndex = 130
        '
        'txtSound157
        '
        Me.txtSound157.Location = New System.Drawing.Point(27, 127)
        Me.txtSound157.Name = "txtSound157"
        Me.txtSound157.Size = New System.Drawing.Size(93, 19)
        Me.txtSound157.TabIndex = 120
        '
        'txtSound166
        '
        Me.txtSound166.Location = New System.Drawing.Point(27, 298)
        Me.txtSound166.Name = "txtSound166"
        Me.txtSound166.Size = New System.Drawing.Size(93, 19)
        Me.txtSound166.TabIndex = 129
        '
        'txtSound156
        '
        Me.txtSound156.Location = New System.Drawing.Point(27, 108)
        Me.txtSound156.Name = "txtSound156"
        Me.txtSound156.Size = New System.Drawing.Size(93, 19)
        Me.txtSound156.TabIndex = 119
        '
        'txtSound165
        '
        Me.txtSound165.Location = New System.Drawing.Point(27, 279)
        Me.txtSound165.Name = "txtSound165"
        Me.txtSound165.Size = New System.Drawing.Size(93, 19)
        Me.txtSound165.TabIndex = 128
        '
        'txtSound175
        '
        Me.txtSound175.Location = New System.Drawing.Point(27, 469)
        Me.txtSound175.Name = "txtSound175"
        Me.txtSound175.Size = New System.Drawing.Size(93, 19)
        Me.txtSound175.TabIndex = 138
        '
        'txtSound155
        '
        Me.txtSound155.Location = New System.Drawing.Point(27, 89)
        Me.txtSound155.Name = "txtSound155"
        Me.txtSound155.Size = New System.Drawing.Size(93, 19)
        Me.txtSound155.TabIndex = 118
        '
        'txtSound164
        '
        Me.txtSound164.Location = New System.Drawing.Point(27, 260)
        Me.txtSound164.Name = "txtSound164"
        Me.txtSound164.Size = New System.Drawing.Size(93, 19)
        Me.txtSound164.TabIndex = 127
        '
        'txtSound174
        '
        Me.txtSound174.Location = New System.Drawing.Point(27, 450)
        Me.txtSound174.Name = "txtSound174"
        Me.txtSound174.Size = New System.Drawing.Size(93, 19)
        Me.txtSound174.TabIndex = 137
        '
        'txtSound151
        '
        Me.txtSound151.Location = New System.Drawing.Point(27, 13)
        Me.txtSound151.Name = "txtSound151"
        Me.txtSound151.Size = New System.Drawing.Size(93, 19)
        Me.txtSound151.TabIndex = 0
        '
        'txtSound163
        '
        Me.txtSound163.Location = New System.Drawing.Point(27, 241)
        Me.txtSound163.Name = "txtSound163"
        Me.txtSound163.Size = New System.Drawing.Size(93, 19)
        Me.txtSound163.TabIndex = 126
        '
        'txtSound173
        '
        Me.txtSound173.Location = New System.Drawing.Point(27, 431)
        Me.txtSound173.Name = "txtSound173"
        Me.txtSound173.Size = New System.Drawing.Size(93, 19)
        Me.txtSound173.TabIndex = 136
        '
        'txtSound154
        '
        Me.txtSound154.Location = New System.Drawing.Point(27, 70)
        Me.txtSound154.Name = "txtSound154"
        Me.txtSound154.Size = New System.Drawing.Size(93, 19)
        Me.txtSound154.TabIndex = 117
        '
        'txtSound162
        '
        Me.txtSound162.Location = New System.Drawing.Point(27, 222)
        Me.txtSound162.Name = "txtSound162"
        Me.txtSound162.Size = New System.Drawing.Size(93, 19)
        Me.txtSound162.TabIndex = 125
        '
        'txtSound172
        '
        Me.txtSound172.Location = New System.Drawing.Point(27, 412)
        Me.txtSound172.Name = "txtSound172"
        Me.txtSound172.Size = New System.Drawing.Size(93, 19)
        Me.txtSound172.TabIndex = 135
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Location = New System.Drawing.Point(4, 16)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(23, 12)
        Me.Label278.TabIndex = 25
        Me.Label278.Text = "151"
        '
        'txtSound161
        '
        Me.txtSound161.Location = New System.Drawing.Point(27, 203)
        Me.txtSound161.Name = "txtSound161"
        Me.txtSound161.Size = New System.Drawing.Size(93, 19)
        Me.txtSound161.TabIndex = 124
        '
        'txtSound171
        '
        Me.txtSound171.Location = New System.Drawing.Point(27, 393)
        Me.txtSound171.Name = "txtSound171"
        Me.txtSound171.Size = New System.Drawing.Size(93, 19)
        Me.txtSound171.TabIndex = 134
        '
        'txtSound153
        '
        Me.txtSound153.Location = New System.Drawing.Point(27, 51)
        Me.txtSound153.Name = "txtSound153"
        Me.txtSound153.Size = New System.Drawing.Size(93, 19)
        Me.txtSound153.TabIndex = 116
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(4, 206)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(23, 12)
        Me.Label279.TabIndex = 25
        Me.Label279.Text = "161"
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(4, 225)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(23, 12)
        Me.Label280.TabIndex = 26
        Me.Label280.Text = "162"
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(4, 396)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(23, 12)
        Me.Label281.TabIndex = 25
        Me.Label281.Text = "171"
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.Location = New System.Drawing.Point(4, 35)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(23, 12)
        Me.Label282.TabIndex = 26
        Me.Label282.Text = "152"
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(4, 415)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(23, 12)
        Me.Label283.TabIndex = 26
        Me.Label283.Text = "172"
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.Location = New System.Drawing.Point(4, 244)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(23, 12)
        Me.Label284.TabIndex = 27
        Me.Label284.Text = "163"
        '
        'txtSound152
        '
        Me.txtSound152.Location = New System.Drawing.Point(27, 32)
        Me.txtSound152.Name = "txtSound152"
        Me.txtSound152.Size = New System.Drawing.Size(93, 19)
        Me.txtSound152.TabIndex = 115
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(4, 434)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(23, 12)
        Me.Label285.TabIndex = 27
        Me.Label285.Text = "173"
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.Location = New System.Drawing.Point(4, 263)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(23, 12)
        Me.Label286.TabIndex = 28
        Me.Label286.Text = "164"
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(4, 54)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(23, 12)
        Me.Label287.TabIndex = 27
        Me.Label287.Text = "153"
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(4, 453)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(23, 12)
        Me.Label288.TabIndex = 28
        Me.Label288.Text = "174"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.Location = New System.Drawing.Point(4, 282)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(23, 12)
        Me.Label289.TabIndex = 29
        Me.Label289.Text = "165"
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Location = New System.Drawing.Point(4, 73)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(23, 12)
        Me.Label290.TabIndex = 28
        Me.Label290.Text = "154"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Location = New System.Drawing.Point(4, 472)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(23, 12)
        Me.Label291.TabIndex = 29
        Me.Label291.Text = "175"
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Location = New System.Drawing.Point(4, 301)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(23, 12)
        Me.Label292.TabIndex = 30
        Me.Label292.Text = "166"
        '
        'Label293
        '
        Me.Label293.AutoSize = True
        Me.Label293.Location = New System.Drawing.Point(4, 92)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(23, 12)
        Me.Label293.TabIndex = 29
        Me.Label293.Text = "155"
        '
        'Label294
        '
        Me.Label294.AutoSize = True
        Me.Label294.Location = New System.Drawing.Point(4, 320)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(23, 12)
        Me.Label294.TabIndex = 31
        Me.Label294.Text = "167"
        '
        'Label295
        '
        Me.Label295.AutoSize = True
        Me.Label295.Location = New System.Drawing.Point(4, 111)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(23, 12)
        Me.Label295.TabIndex = 30
        Me.Label295.Text = "156"
        '
        'Label296
        '
        Me.Label296.AutoSize = True
        Me.Label296.Location = New System.Drawing.Point(4, 339)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(23, 12)
        Me.Label296.TabIndex = 32
        Me.Label296.Text = "168"
        '
        'Label297
        '
        Me.Label297.AutoSize = True
        Me.Label297.Location = New System.Drawing.Point(4, 130)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(23, 12)
        Me.Label297.TabIndex = 31
        Me.Label297.Text = "157"
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.Location = New System.Drawing.Point(4, 358)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(23, 12)
        Me.Label298.TabIndex = 33
        Me.Label298.Text = "169"
        '
        'Label299
        '
        Me.Label299.AutoSize = True
        Me.Label299.Location = New System.Drawing.Point(4, 149)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(23, 12)
        Me.Label299.TabIndex = 32
        Me.Label299.Text = "158"
        '
        'Label300
        '
        Me.Label300.AutoSize = True
        Me.Label300.Location = New System.Drawing.Point(4, 377)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(23, 12)
        Me.Label300.TabIndex = 34
        Me.Label300.Text = "170"
        '
        'Label301
        '
        Me.Label301.AutoSize = True
        Me.Label301.Location = New System.Drawing.Point(4, 168)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(23, 12)
        Me.Label301.TabIndex = 33
        Me.Label301.Text = "159"
        '
        'Label302
        '
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(4, 187)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(23, 12)
        Me.Label302.TabIndex = 34
        Me.Label302.Text = "160"
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.txtSound145)
        Me.GroupBox57.Controls.Add(Me.txtSound135)
        Me.GroupBox57.Controls.Add(Me.txtSound144)
        Me.GroupBox57.Controls.Add(Me.txtSound134)
        Me.GroupBox57.Controls.Add(Me.txtSound143)
        Me.GroupBox57.Controls.Add(Me.txtSound133)
        Me.GroupBox57.Controls.Add(Me.txtSound142)
        Me.GroupBox57.Controls.Add(Me.txtSound132)
        Me.GroupBox57.Controls.Add(Me.txtSound141)
        Me.GroupBox57.Controls.Add(Me.txtSound131)
        Me.GroupBox57.Controls.Add(Me.txtSound140)
        Me.GroupBox57.Controls.Add(Me.txtSound150)
        Me.GroupBox57.Controls.Add(Me.txtSound130)
        Me.GroupBox57.Controls.Add(Me.txtSound139)
        Me.GroupBox57.Controls.Add(Me.txtSound149)
        Me.GroupBox57.Controls.Add(Me.txtSound126)
        Me.GroupBox57.Controls.Add(Me.txtSound138)
        Me.GroupBox57.Controls.Add(Me.txtSound148)
        Me.GroupBox57.Controls.Add(Me.txtSound129)
        Me.GroupBox57.Controls.Add(Me.txtSound137)
        Me.GroupBox57.Controls.Add(Me.txtSound147)
        Me.GroupBox57.Controls.Add(Me.Label303)
        Me.GroupBox57.Controls.Add(Me.txtSound136)
        Me.GroupBox57.Controls.Add(Me.txtSound146)
        Me.GroupBox57.Controls.Add(Me.txtSound128)
        Me.GroupBox57.Controls.Add(Me.Label304)
        Me.GroupBox57.Controls.Add(Me.Label305)
        Me.GroupBox57.Controls.Add(Me.Label306)
        Me.GroupBox57.Controls.Add(Me.Label307)
        Me.GroupBox57.Controls.Add(Me.Label308)
        Me.GroupBox57.Controls.Add(Me.Label309)
        Me.GroupBox57.Controls.Add(Me.txtSound127)
        Me.GroupBox57.Controls.Add(Me.Label310)
        Me.GroupBox57.Controls.Add(Me.Label311)
        Me.GroupBox57.Controls.Add(Me.Label312)
        Me.GroupBox57.Controls.Add(Me.Label313)
        Me.GroupBox57.Controls.Add(Me.Label314)
        Me.GroupBox57.Controls.Add(Me.Label315)
        Me.GroupBox57.Controls.Add(Me.Label316)
        Me.GroupBox57.Controls.Add(Me.Label317)
        Me.GroupBox57.Controls.Add(Me.Label318)
        Me.GroupBox57.Controls.Add(Me.Label319)
        Me.GroupBox57.Controls.Add(Me.Label320)
        Me.GroupBox57.Controls.Add(Me.Label321)
        Me.GroupBox57.Controls.Add(Me.Label322)
        Me.GroupBox57.Controls.Add(Me.Label323)
        Me.GroupBox57.Controls.Add(Me.Label324)
        Me.GroupBox57.Controls.Add(Me.Label325)
        Me.GroupBox57.Controls.Add(Me.Label326)
        Me.GroupBox57.Controls.Add(Me.Label327)
        Me.GroupBox57.Location = New System.Drawing.Point(642, 1)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(126, 492)
        Me.GroupBox57.TabIndex = 149
        Me.GroupBox57.TabStop = False
        '
        'txtSound145
        '
        Me.txtSound145.Location = New System.Drawing.Point(27, 374)
        Me.txtSound145.Name = "txtSound145"
        Me.txtSound145.Size = New System.Drawing.Size(93, 19)
        Me.txtSound145.TabIndex = 133
        '
        'txtSound135
        '
        Me.txtSound135.Location = New System.Drawing.Point(27, 184)
        Me.txtSound135.Name = "txtSound135"
        Me.txtSound135.Size = New System.Drawing.Size(93, 19)
        Me.txtSound135.TabIndex = 123
        '
        'txtSound144
        '
        Me.txtSound144.Location = New System.Drawing.Point(27, 355)
        Me.txtSound144.Name = "txtSound144"
        Me.txtSound144.Size = New System.Drawing.Size(93, 19)
        Me.txtSound144.TabIndex = 132
        '
        'txtSound134
        '
        Me.txtSound134.Location = New System.Drawing.Point(27, 165)
        Me.txtSound134.Name = "txtSound134"
        Me.txtSound134.Size = New System.Drawing.Size(93, 19)
        Me.txtSound134.TabIndex = 122
        '
        'txtSound143
        '
        Me.txtSound143.Location = New System.Drawing.Point(27, 336)
        Me.txtSound143.Name = "txtSound143"
        Me.txtSound143.Size = New System.Drawing.Size(93, 19)
        Me.txtSound143.TabIndex = 131
        '
        'txtSound133
        '
        Me.txtSound133.Location = New System.Drawing.Point(27, 146)
        Me.txtSound133.Name = "txtSound133"
        Me.txtSound133.Size = New System.Drawing.Size(93, 19)
        Me.txtSound133.TabIndex = 121
        '
        'txtSound142
        '
        Me.txtSound142.Location = New System.Drawing.Point(27, 317)
        Me.txtSound142.Name = "txtSound142"
        Me.txtSound142.Size = New System.Drawing.Size(93, 19)
        Me.txtSound142.TabIndex = 130
        '
        'txtSound132
        '
        Me.txtSound132.Location = New System.Drawing.Point(27, 127)
        Me.txtSound132.Name = "txtSound132"
        Me.txtSound132.Size = New System.Drawing.Size(93, 19)
        Me.txtSound132.TabIndex = 120
        '
        'txtSound141
        '
        Me.txtSound141.Location = New System.Drawing.Point(27, 298)
        Me.txtSound141.Name = "txtSound141"
        Me.txtSound141.Size = New System.Drawing.Size(93, 19)
        Me.txtSound141.TabIndex = 129
        '
        'txtSound131
        '
        Me.txtSound131.Location = New System.Drawing.Point(27, 108)
        Me.txtSound131.Name = "txtSound131"
        Me.txtSound131.Size = New System.Drawing.Size(93, 19)
        Me.txtSound131.TabIndex = 119
        '
        'txtSound140
        '
        Me.txtSound140.Location = New System.Drawing.Point(27, 279)
        Me.txtSound140.Name = "txtSound140"
        Me.txtSound140.Size = New System.Drawing.Size(93, 19)
        Me.txtSound140.TabIndex = 128
        '
        'txtSound150
        '
        Me.txtSound150.Location = New System.Drawing.Point(27, 469)
        Me.txtSound150.Name = "txtSound150"
        Me.txtSound150.Size = New System.Drawing.Size(93, 19)
        Me.txtSound150.TabIndex = 138
        '
        'txtSound130
        '
        Me.txtSound130.Location = New System.Drawing.Point(27, 89)
        Me.txtSound130.Name = "txtSound130"
        Me.txtSound130.Size = New System.Drawing.Size(93, 19)
        Me.txtSound130.TabIndex = 118
        '
        'txtSound139
        '
        Me.txtSound139.Location = New System.Drawing.Point(27, 260)
        Me.txtSound139.Name = "txtSound139"
        Me.txtSound139.Size = New System.Drawing.Size(93, 19)
        Me.txtSound139.TabIndex = 127
        '
        'txtSound149
        '
        Me.txtSound149.Location = New System.Drawing.Point(27, 450)
        Me.txtSound149.Name = "txtSound149"
        Me.txtSound149.Size = New System.Drawing.Size(93, 19)
        Me.txtSound149.TabIndex = 137
        '
        'txtSound126
        '
        Me.txtSound126.Location = New System.Drawing.Point(27, 13)
        Me.txtSound126.Name = "txtSound126"
        Me.txtSound126.Size = New System.Drawing.Size(93, 19)
        Me.txtSound126.TabIndex = 0
        '
        'txtSound138
        '
        Me.txtSound138.Location = New System.Drawing.Point(27, 241)
        Me.txtSound138.Name = "txtSound138"
        Me.txtSound138.Size = New System.Drawing.Size(93, 19)
        Me.txtSound138.TabIndex = 126
        '
        'txtSound148
        '
        Me.txtSound148.Location = New System.Drawing.Point(27, 431)
        Me.txtSound148.Name = "txtSound148"
        Me.txtSound148.Size = New System.Drawing.Size(93, 19)
        Me.txtSound148.TabIndex = 136
        '
        'txtSound129
        '
        Me.txtSound129.Location = New System.Drawing.Point(27, 70)
        Me.txtSound129.Name = "txtSound129"
        Me.txtSound129.Size = New System.Drawing.Size(93, 19)
        Me.txtSound129.TabIndex = 117
        '
        'txtSound137
        '
        Me.txtSound137.Location = New System.Drawing.Point(27, 222)
        Me.txtSound137.Name = "txtSound137"
        Me.txtSound137.Size = New System.Drawing.Size(93, 19)
        Me.txtSound137.TabIndex = 125
        '
        'txtSound147
        '
        Me.txtSound147.Location = New System.Drawing.Point(27, 412)
        Me.txtSound147.Name = "txtSound147"
        Me.txtSound147.Size = New System.Drawing.Size(93, 19)
        Me.txtSound147.TabIndex = 135
        '
        'Label303
        '
        Me.Label303.AutoSize = True
        Me.Label303.Location = New System.Drawing.Point(4, 16)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(23, 12)
        Me.Label303.TabIndex = 25
        Me.Label303.Text = "126"
        '
        'txtSound136
        '
        Me.txtSound136.Location = New System.Drawing.Point(27, 203)
        Me.txtSound136.Name = "txtSound136"
        Me.txtSound136.Size = New System.Drawing.Size(93, 19)
        Me.txtSound136.TabIndex = 124
        '
        'txtSound146
        '
        Me.txtSound146.Location = New System.Drawing.Point(27, 393)
        Me.txtSound146.Name = "txtSound146"
        Me.txtSound146.Size = New System.Drawing.Size(93, 19)
        Me.txtSound146.TabIndex = 134
        '
        'txtSound128
        '
        Me.txtSound128.Location = New System.Drawing.Point(27, 51)
        Me.txtSound128.Name = "txtSound128"
        Me.txtSound128.Size = New System.Drawing.Size(93, 19)
        Me.txtSound128.TabIndex = 116
        '
        'Label304
        '
        Me.Label304.AutoSize = True
        Me.Label304.Location = New System.Drawing.Point(4, 206)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(23, 12)
        Me.Label304.TabIndex = 25
        Me.Label304.Text = "136"
        '
        'Label305
        '
        Me.Label305.AutoSize = True
        Me.Label305.Location = New System.Drawing.Point(4, 225)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(23, 12)
        Me.Label305.TabIndex = 26
        Me.Label305.Text = "137"
        '
        'Label306
        '
        Me.Label306.AutoSize = True
        Me.Label306.Location = New System.Drawing.Point(4, 396)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(23, 12)
        Me.Label306.TabIndex = 25
        Me.Label306.Text = "146"
        '
        'Label307
        '
        Me.Label307.AutoSize = True
        Me.Label307.Location = New System.Drawing.Point(4, 35)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(23, 12)
        Me.Label307.TabIndex = 26
        Me.Label307.Text = "127"
        '
        'Label308
        '
        Me.Label308.AutoSize = True
        Me.Label308.Location = New System.Drawing.Point(4, 415)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(23, 12)
        Me.Label308.TabIndex = 26
        Me.Label308.Text = "147"
        '
        'Label309
        '
        Me.Label309.AutoSize = True
        Me.Label309.Location = New System.Drawing.Point(4, 244)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(23, 12)
        Me.Label309.TabIndex = 27
        Me.Label309.Text = "138"
        '
        'txtSound127
        '
        Me.txtSound127.Location = New System.Drawing.Point(27, 32)
        Me.txtSound127.Name = "txtSound127"
        Me.txtSound127.Size = New System.Drawing.Size(93, 19)
        Me.txtSound127.TabIndex = 115
        '
        'Label310
        '
        Me.Label310.AutoSize = True
        Me.Label310.Location = New System.Drawing.Point(4, 434)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(23, 12)
        Me.Label310.TabIndex = 27
        Me.Label310.Text = "148"
        '
        'Label311
        '
        Me.Label311.AutoSize = True
        Me.Label311.Location = New System.Drawing.Point(4, 263)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New System.Drawing.Size(23, 12)
        Me.Label311.TabIndex = 28
        Me.Label311.Text = "139"
        '
        'Label312
        '
        Me.Label312.AutoSize = True
        Me.Label312.Location = New System.Drawing.Point(4, 54)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(23, 12)
        Me.Label312.TabIndex = 27
        Me.Label312.Text = "128"
        '
        'Label313
        '
        Me.Label313.AutoSize = True
        Me.Label313.Location = New System.Drawing.Point(4, 453)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New System.Drawing.Size(23, 12)
        Me.Label313.TabIndex = 28
        Me.Label313.Text = "149"
        '
        'Label314
        '
        Me.Label314.AutoSize = True
        Me.Label314.Location = New System.Drawing.Point(4, 282)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(23, 12)
        Me.Label314.TabIndex = 29
        Me.Label314.Text = "140"
        '
        'Label315
        '
        Me.Label315.AutoSize = True
        Me.Label315.Location = New System.Drawing.Point(4, 73)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(23, 12)
        Me.Label315.TabIndex = 28
        Me.Label315.Text = "129"
        '
        'Label316
        '
        Me.Label316.AutoSize = True
        Me.Label316.Location = New System.Drawing.Point(4, 472)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(23, 12)
        Me.Label316.TabIndex = 29
        Me.Label316.Text = "150"
        '
        'Label317
        '
        Me.Label317.AutoSize = True
        Me.Label317.Location = New System.Drawing.Point(4, 301)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(23, 12)
        Me.Label317.TabIndex = 30
        Me.Label317.Text = "141"
        '
        'Label318
        '
        Me.Label318.AutoSize = True
        Me.Label318.Location = New System.Drawing.Point(4, 92)
        Me.Label318.Name = "Label318"
        Me.Label318.Size = New System.Drawing.Size(23, 12)
        Me.Label318.TabIndex = 29
        Me.Label318.Text = "130"
        '
        'Label319
        '
        Me.Label319.AutoSize = True
        Me.Label319.Location = New System.Drawing.Point(4, 320)
        Me.Label319.Name = "Label319"
        Me.Label319.Size = New System.Drawing.Size(23, 12)
        Me.Label319.TabIndex = 31
        Me.Label319.Text = "142"
        '
        'Label320
        '
        Me.Label320.AutoSize = True
        Me.Label320.Location = New System.Drawing.Point(4, 111)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(23, 12)
        Me.Label320.TabIndex = 30
        Me.Label320.Text = "131"
        '
        'Label321
        '
        Me.Label321.AutoSize = True
        Me.Label321.Location = New System.Drawing.Point(4, 339)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(23, 12)
        Me.Label321.TabIndex = 32
        Me.Label321.Text = "143"
        '
        'Label322
        '
        Me.Label322.AutoSize = True
        Me.Label322.Location = New System.Drawing.Point(4, 130)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(23, 12)
        Me.Label322.TabIndex = 31
        Me.Label322.Text = "132"
        '
        'Label323
        '
        Me.Label323.AutoSize = True
        Me.Label323.Location = New System.Drawing.Point(4, 358)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(23, 12)
        Me.Label323.TabIndex = 33
        Me.Label323.Text = "144"
        '
        'Label324
        '
        Me.Label324.AutoSize = True
        Me.Label324.Location = New System.Drawing.Point(4, 149)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(23, 12)
        Me.Label324.TabIndex = 32
        Me.Label324.Text = "133"
        '
        'Label325
        '
        Me.Label325.AutoSize = True
        Me.Label325.Location = New System.Drawing.Point(4, 377)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(23, 12)
        Me.Label325.TabIndex = 34
        Me.Label325.Text = "145"
        '
        'Label326
        '
        Me.Label326.AutoSize = True
        Me.Label326.Location = New System.Drawing.Point(4, 168)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(23, 12)
        Me.Label326.TabIndex = 33
        Me.Label326.Text = "134"
        '
        'Label327
        '
        Me.Label327.AutoSize = True
        Me.Label327.Location = New System.Drawing.Point(4, 187)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(23, 12)
        Me.Label327.TabIndex = 34
        Me.Label327.Text = "135"
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.txtSound120)
        Me.GroupBox58.Controls.Add(Me.txtSound110)
        Me.GroupBox58.Controls.Add(Me.txtSound119)
        Me.GroupBox58.Controls.Add(Me.txtSound109)
        Me.GroupBox58.Controls.Add(Me.txtSound118)
        Me.GroupBox58.Controls.Add(Me.txtSound108)
        Me.GroupBox58.Controls.Add(Me.txtSound117)
        Me.GroupBox58.Controls.Add(Me.txtSound107)
        Me.GroupBox58.Controls.Add(Me.txtSound116)
        Me.GroupBox58.Controls.Add(Me.txtSound106)
        Me.GroupBox58.Controls.Add(Me.txtSound115)
        Me.GroupBox58.Controls.Add(Me.txtSound125)
        Me.GroupBox58.Controls.Add(Me.txtSound105)
        Me.GroupBox58.Controls.Add(Me.txtSound114)
        Me.GroupBox58.Controls.Add(Me.txtSound124)
        Me.GroupBox58.Controls.Add(Me.txtSound101)
        Me.GroupBox58.Controls.Add(Me.txtSound113)
        Me.GroupBox58.Controls.Add(Me.txtSound123)
        Me.GroupBox58.Controls.Add(Me.txtSound104)
        Me.GroupBox58.Controls.Add(Me.txtSound112)
        Me.GroupBox58.Controls.Add(Me.txtSound122)
        Me.GroupBox58.Controls.Add(Me.Label328)
        Me.GroupBox58.Controls.Add(Me.txtSound111)
        Me.GroupBox58.Controls.Add(Me.txtSound121)
        Me.GroupBox58.Controls.Add(Me.txtSound103)
        Me.GroupBox58.Controls.Add(Me.Label329)
        Me.GroupBox58.Controls.Add(Me.Label330)
        Me.GroupBox58.Controls.Add(Me.Label331)
        Me.GroupBox58.Controls.Add(Me.Label332)
        Me.GroupBox58.Controls.Add(Me.Label333)
        Me.GroupBox58.Controls.Add(Me.Label334)
        Me.GroupBox58.Controls.Add(Me.txtSound102)
        Me.GroupBox58.Controls.Add(Me.Label335)
        Me.GroupBox58.Controls.Add(Me.Label336)
        Me.GroupBox58.Controls.Add(Me.Label337)
        Me.GroupBox58.Controls.Add(Me.Label338)
        Me.GroupBox58.Controls.Add(Me.Label339)
        Me.GroupBox58.Controls.Add(Me.Label340)
        Me.GroupBox58.Controls.Add(Me.Label341)
        Me.GroupBox58.Controls.Add(Me.Label342)
        Me.GroupBox58.Controls.Add(Me.Label343)
        Me.GroupBox58.Controls.Add(Me.Label344)
        Me.GroupBox58.Controls.Add(Me.Label345)
        Me.GroupBox58.Controls.Add(Me.Label346)
        Me.GroupBox58.Controls.Add(Me.Label347)
        Me.GroupBox58.Controls.Add(Me.Label348)
        Me.GroupBox58.Controls.Add(Me.Label349)
        Me.GroupBox58.Controls.Add(Me.Label350)
        Me.GroupBox58.Controls.Add(Me.Label351)
        Me.GroupBox58.Controls.Add(Me.Label352)
        Me.GroupBox58.Location = New System.Drawing.Point(514, 1)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(126, 492)
        Me.GroupBox58.TabIndex = 148
        Me.GroupBox58.TabStop = False
        '
        'txtSound120
        '
        Me.txtSound120.Location = New System.Drawing.Point(27, 374)
        Me.txtSound120.Name = "txtSound120"
        Me.txtSound120.Size = New System.Drawing.Size(93, 19)
        Me.txtSound120.TabIndex = 133
        '
        'txtSound110
        '
        Me.txtSound110.Location = New System.Drawing.Point(27, 184)
        Me.txtSound110.Name = "txtSound110"
        Me.txtSound110.Size = New System.Drawing.Size(93, 19)
        Me.txtSound110.TabIndex = 123
        '
        'txtSound119
        '
        Me.txtSound119.Location = New System.Drawing.Point(27, 355)
        Me.txtSound119.Name = "txtSound119"
        Me.txtSound119.Size = New System.Drawing.Size(93, 19)
        Me.txtSound119.TabIndex = 132
        '
        'txtSound109
        '
        Me.txtSound109.Location = New System.Drawing.Point(27, 165)
        Me.txtSound109.Name = "txtSound109"
        Me.txtSound109.Size = New System.Drawing.Size(93, 19)
        Me.txtSound109.TabIndex = 122
        '
        'txtSound118
        '
        Me.txtSound118.Location = New System.Drawing.Point(27, 336)
        Me.txtSound118.Name = "txtSound118"
        Me.txtSound118.Size = New System.Drawing.Size(93, 19)
        Me.txtSound118.TabIndex = 131
        '
        'txtSound108
        '
        Me.txtSound108.Location = New System.Drawing.Point(27, 146)
        Me.txtSound108.Name = "txtSound108"
        Me.txtSound108.Size = New System.Drawing.Size(93, 19)
        Me.txtSound108.TabIndex = 121
        '
        'txtSound117
        '
        Me.txtSound117.Location = New System.Drawing.Point(27, 317)
        Me.txtSound117.Name = "txtSound117"
        Me.txtSound117.Size = New System.Drawing.Size(93, 19)
        Me.txtSound117.TabIndex = 130
        '
        'txtSound107
        '
        Me.txtSound107.Location = New System.Drawing.Point(27, 127)
        Me.txtSound107.Name = "txtSound107"
        Me.txtSound107.Size = New System.Drawing.Size(93, 19)
        Me.txtSound107.TabIndex = 120
        '
        'txtSound116
        '
        Me.txtSound116.Location = New System.Drawing.Point(27, 298)
        Me.txtSound116.Name = "txtSound116"
        Me.txtSound116.Size = New System.Drawing.Size(93, 19)
        Me.txtSound116.TabIndex = 129
        '
        'txtSound106
        '
        Me.txtSound106.Location = New System.Drawing.Point(27, 108)
        Me.txtSound106.Name = "txtSound106"
        Me.txtSound106.Size = New System.Drawing.Size(93, 19)
        Me.txtSound106.TabIndex = 119
        '
        'txtSound115
        '
        Me.txtSound115.Location = New System.Drawing.Point(27, 279)
        Me.txtSound115.Name = "txtSound115"
        Me.txtSound115.Size = New System.Drawing.Size(93, 19)
        Me.txtSound115.TabIndex = 128
        '
        'txtSound125
        '
        Me.txtSound125.Location = New System.Drawing.Point(27, 469)
        Me.txtSound125.Name = "txtSound125"
        Me.txtSound125.Size = New System.Drawing.Size(93, 19)
        Me.txtSound125.TabIndex = 138
        '
        'txtSound105
        '
        Me.txtSound105.Location = New System.Drawing.Point(27, 89)
        Me.txtSound105.Name = "txtSound105"
        Me.txtSound105.Size = New System.Drawing.Size(93, 19)
        Me.txtSound105.TabIndex = 118
        '
        'txtSound114
        '
        Me.txtSound114.Location = New System.Drawing.Point(27, 260)
        Me.txtSound114.Name = "txtSound114"
        Me.txtSound114.Size = New System.Drawing.Size(93, 19)
        Me.txtSound114.TabIndex = 127
        '
        'txtSound124
        '
        Me.txtSound124.Location = New System.Drawing.Point(27, 450)
        Me.txtSound124.Name = "txtSound124"
        Me.txtSound124.Size = New System.Drawing.Size(93, 19)
        Me.txtSound124.TabIndex = 137
        '
        'txtSound101
        '
        Me.txtSound101.Location = New System.Drawing.Point(27, 13)
        Me.txtSound101.Name = "txtSound101"
        Me.txtSound101.Size = New System.Drawing.Size(93, 19)
        Me.txtSound101.TabIndex = 0
        '
        'txtSound113
        '
        Me.txtSound113.Location = New System.Drawing.Point(27, 241)
        Me.txtSound113.Name = "txtSound113"
        Me.txtSound113.Size = New System.Drawing.Size(93, 19)
        Me.txtSound113.TabIndex = 126
        '
        'txtSound123
        '
        Me.txtSound123.Location = New System.Drawing.Point(27, 431)
        Me.txtSound123.Name = "txtSound123"
        Me.txtSound123.Size = New System.Drawing.Size(93, 19)
        Me.txtSound123.TabIndex = 136
        '
        'txtSound104
        '
        Me.txtSound104.Location = New System.Drawing.Point(27, 70)
        Me.txtSound104.Name = "txtSound104"
        Me.txtSound104.Size = New System.Drawing.Size(93, 19)
        Me.txtSound104.TabIndex = 117
        '
        'txtSound112
        '
        Me.txtSound112.Location = New System.Drawing.Point(27, 222)
        Me.txtSound112.Name = "txtSound112"
        Me.txtSound112.Size = New System.Drawing.Size(93, 19)
        Me.txtSound112.TabIndex = 125
        '
        'txtSound122
        '
        Me.txtSound122.Location = New System.Drawing.Point(27, 412)
        Me.txtSound122.Name = "txtSound122"
        Me.txtSound122.Size = New System.Drawing.Size(93, 19)
        Me.txtSound122.TabIndex = 135
        '
        'Label328
        '
        Me.Label328.AutoSize = True
        Me.Label328.Location = New System.Drawing.Point(4, 16)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(23, 12)
        Me.Label328.TabIndex = 25
        Me.Label328.Text = "101"
        '
        'txtSound111
        '
        Me.txtSound111.Location = New System.Drawing.Point(27, 203)
        Me.txtSound111.Name = "txtSound111"
        Me.txtSound111.Size = New System.Drawing.Size(93, 19)
        Me.txtSound111.TabIndex = 124
        '
        'txtSound121
        '
        Me.txtSound121.Location = New System.Drawing.Point(27, 393)
        Me.txtSound121.Name = "txtSound121"
        Me.txtSound121.Size = New System.Drawing.Size(93, 19)
        Me.txtSound121.TabIndex = 134
        '
        'txtSound103
        '
        Me.txtSound103.Location = New System.Drawing.Point(27, 51)
        Me.txtSound103.Name = "txtSound103"
        Me.txtSound103.Size = New System.Drawing.Size(93, 19)
        Me.txtSound103.TabIndex = 116
        '
        'Label329
        '
        Me.Label329.AutoSize = True
        Me.Label329.Location = New System.Drawing.Point(4, 206)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(23, 12)
        Me.Label329.TabIndex = 25
        Me.Label329.Text = "111"
        '
        'Label330
        '
        Me.Label330.AutoSize = True
        Me.Label330.Location = New System.Drawing.Point(4, 225)
        Me.Label330.Name = "Label330"
        Me.Label330.Size = New System.Drawing.Size(23, 12)
        Me.Label330.TabIndex = 26
        Me.Label330.Text = "112"
        '
        'Label331
        '
        Me.Label331.AutoSize = True
        Me.Label331.Location = New System.Drawing.Point(4, 396)
        Me.Label331.Name = "Label331"
        Me.Label331.Size = New System.Drawing.Size(23, 12)
        Me.Label331.TabIndex = 25
        Me.Label331.Text = "121"
        '
        'Label332
        '
        Me.Label332.AutoSize = True
        Me.Label332.Location = New System.Drawing.Point(4, 35)
        Me.Label332.Name = "Label332"
        Me.Label332.Size = New System.Drawing.Size(23, 12)
        Me.Label332.TabIndex = 26
        Me.Label332.Text = "102"
        '
        'Label333
        '
        Me.Label333.AutoSize = True
        Me.Label333.Location = New System.Drawing.Point(4, 415)
        Me.Label333.Name = "Label333"
        Me.Label333.Size = New System.Drawing.Size(23, 12)
        Me.Label333.TabIndex = 26
        Me.Label333.Text = "122"
        '
        'Label334
        '
        Me.Label334.AutoSize = True
        Me.Label334.Location = New System.Drawing.Point(4, 244)
        Me.Label334.Name = "Label334"
        Me.Label334.Size = New System.Drawing.Size(23, 12)
        Me.Label334.TabIndex = 27
        Me.Label334.Text = "113"
        '
        'txtSound102
        '
        Me.txtSound102.Location = New System.Drawing.Point(27, 32)
        Me.txtSound102.Name = "txtSound102"
        Me.txtSound102.Size = New System.Drawing.Size(93, 19)
        Me.txtSound102.TabIndex = 115
        '
        'Label335
        '
        Me.Label335.AutoSize = True
        Me.Label335.Location = New System.Drawing.Point(4, 434)
        Me.Label335.Name = "Label335"
        Me.Label335.Size = New System.Drawing.Size(23, 12)
        Me.Label335.TabIndex = 27
        Me.Label335.Text = "123"
        '
        'Label336
        '
        Me.Label336.AutoSize = True
        Me.Label336.Location = New System.Drawing.Point(4, 263)
        Me.Label336.Name = "Label336"
        Me.Label336.Size = New System.Drawing.Size(23, 12)
        Me.Label336.TabIndex = 28
        Me.Label336.Text = "114"
        '
        'Label337
        '
        Me.Label337.AutoSize = True
        Me.Label337.Location = New System.Drawing.Point(4, 54)
        Me.Label337.Name = "Label337"
        Me.Label337.Size = New System.Drawing.Size(23, 12)
        Me.Label337.TabIndex = 27
        Me.Label337.Text = "103"
        '
        'Label338
        '
        Me.Label338.AutoSize = True
        Me.Label338.Location = New System.Drawing.Point(4, 453)
        Me.Label338.Name = "Label338"
        Me.Label338.Size = New System.Drawing.Size(23, 12)
        Me.Label338.TabIndex = 28
        Me.Label338.Text = "124"
        '
        'Label339
        '
        Me.Label339.AutoSize = True
        Me.Label339.Location = New System.Drawing.Point(4, 282)
        Me.Label339.Name = "Label339"
        Me.Label339.Size = New System.Drawing.Size(23, 12)
        Me.Label339.TabIndex = 29
        Me.Label339.Text = "115"
        '
        'Label340
        '
        Me.Label340.AutoSize = True
        Me.Label340.Location = New System.Drawing.Point(4, 73)
        Me.Label340.Name = "Label340"
        Me.Label340.Size = New System.Drawing.Size(23, 12)
        Me.Label340.TabIndex = 28
        Me.Label340.Text = "104"
        '
        'Label341
        '
        Me.Label341.AutoSize = True
        Me.Label341.Location = New System.Drawing.Point(4, 472)
        Me.Label341.Name = "Label341"
        Me.Label341.Size = New System.Drawing.Size(23, 12)
        Me.Label341.TabIndex = 29
        Me.Label341.Text = "125"
        '
        'Label342
        '
        Me.Label342.AutoSize = True
        Me.Label342.Location = New System.Drawing.Point(4, 301)
        Me.Label342.Name = "Label342"
        Me.Label342.Size = New System.Drawing.Size(23, 12)
        Me.Label342.TabIndex = 30
        Me.Label342.Text = "116"
        '
        'Label343
        '
        Me.Label343.AutoSize = True
        Me.Label343.Location = New System.Drawing.Point(4, 92)
        Me.Label343.Name = "Label343"
        Me.Label343.Size = New System.Drawing.Size(23, 12)
        Me.Label343.TabIndex = 29
        Me.Label343.Text = "105"
        '
        'Label344
        '
        Me.Label344.AutoSize = True
        Me.Label344.Location = New System.Drawing.Point(4, 320)
        Me.Label344.Name = "Label344"
        Me.Label344.Size = New System.Drawing.Size(23, 12)
        Me.Label344.TabIndex = 31
        Me.Label344.Text = "117"
        '
        'Label345
        '
        Me.Label345.AutoSize = True
        Me.Label345.Location = New System.Drawing.Point(4, 111)
        Me.Label345.Name = "Label345"
        Me.Label345.Size = New System.Drawing.Size(23, 12)
        Me.Label345.TabIndex = 30
        Me.Label345.Text = "106"
        '
        'Label346
        '
        Me.Label346.AutoSize = True
        Me.Label346.Location = New System.Drawing.Point(4, 339)
        Me.Label346.Name = "Label346"
        Me.Label346.Size = New System.Drawing.Size(23, 12)
        Me.Label346.TabIndex = 32
        Me.Label346.Text = "118"
        '
        'Label347
        '
        Me.Label347.AutoSize = True
        Me.Label347.Location = New System.Drawing.Point(4, 130)
        Me.Label347.Name = "Label347"
        Me.Label347.Size = New System.Drawing.Size(23, 12)
        Me.Label347.TabIndex = 31
        Me.Label347.Text = "107"
        '
        'Label348
        '
        Me.Label348.AutoSize = True
        Me.Label348.Location = New System.Drawing.Point(4, 358)
        Me.Label348.Name = "Label348"
        Me.Label348.Size = New System.Drawing.Size(23, 12)
        Me.Label348.TabIndex = 33
        Me.Label348.Text = "119"
        '
        'Label349
        '
        Me.Label349.AutoSize = True
        Me.Label349.Location = New System.Drawing.Point(4, 149)
        Me.Label349.Name = "Label349"
        Me.Label349.Size = New System.Drawing.Size(23, 12)
        Me.Label349.TabIndex = 32
        Me.Label349.Text = "108"
        '
        'Label350
        '
        Me.Label350.AutoSize = True
        Me.Label350.Location = New System.Drawing.Point(4, 377)
        Me.Label350.Name = "Label350"
        Me.Label350.Size = New System.Drawing.Size(23, 12)
        Me.Label350.TabIndex = 34
        Me.Label350.Text = "120"
        '
        'Label351
        '
        Me.Label351.AutoSize = True
        Me.Label351.Location = New System.Drawing.Point(4, 168)
        Me.Label351.Name = "Label351"
        Me.Label351.Size = New System.Drawing.Size(23, 12)
        Me.Label351.TabIndex = 33
        Me.Label351.Text = "109"
        '
        'Label352
        '
        Me.Label352.AutoSize = True
        Me.Label352.Location = New System.Drawing.Point(4, 187)
        Me.Label352.Name = "Label352"
        Me.Label352.Size = New System.Drawing.Size(23, 12)
        Me.Label352.TabIndex = 34
        Me.Label352.Text = "110"
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.txtSound095)
        Me.GroupBox54.Controls.Add(Me.txtSound085)
        Me.GroupBox54.Controls.Add(Me.txtSound094)
        Me.GroupBox54.Controls.Add(Me.txtSound084)
        Me.GroupBox54.Controls.Add(Me.txtSound093)
        Me.GroupBox54.Controls.Add(Me.txtSound083)
        Me.GroupBox54.Controls.Add(Me.txtSound092)
        Me.GroupBox54.Controls.Add(Me.txtSound082)
        Me.GroupBox54.Controls.Add(Me.txtSound091)
        Me.GroupBox54.Controls.Add(Me.txtSound081)
        Me.GroupBox54.Controls.Add(Me.txtSound090)
        Me.GroupBox54.Controls.Add(Me.txtSound100)
        Me.GroupBox54.Controls.Add(Me.txtSound080)
        Me.GroupBox54.Controls.Add(Me.txtSound089)
        Me.GroupBox54.Controls.Add(Me.txtSound099)
        Me.GroupBox54.Controls.Add(Me.txtSound076)
        Me.GroupBox54.Controls.Add(Me.txtSound088)
        Me.GroupBox54.Controls.Add(Me.txtSound098)
        Me.GroupBox54.Controls.Add(Me.txtSound079)
        Me.GroupBox54.Controls.Add(Me.txtSound087)
        Me.GroupBox54.Controls.Add(Me.txtSound097)
        Me.GroupBox54.Controls.Add(Me.Label228)
        Me.GroupBox54.Controls.Add(Me.txtSound086)
        Me.GroupBox54.Controls.Add(Me.txtSound096)
        Me.GroupBox54.Controls.Add(Me.txtSound078)
        Me.GroupBox54.Controls.Add(Me.Label229)
        Me.GroupBox54.Controls.Add(Me.Label230)
        Me.GroupBox54.Controls.Add(Me.Label231)
        Me.GroupBox54.Controls.Add(Me.Label232)
        Me.GroupBox54.Controls.Add(Me.Label233)
        Me.GroupBox54.Controls.Add(Me.Label234)
        Me.GroupBox54.Controls.Add(Me.txtSound077)
        Me.GroupBox54.Controls.Add(Me.Label235)
        Me.GroupBox54.Controls.Add(Me.Label236)
        Me.GroupBox54.Controls.Add(Me.Label237)
        Me.GroupBox54.Controls.Add(Me.Label238)
        Me.GroupBox54.Controls.Add(Me.Label239)
        Me.GroupBox54.Controls.Add(Me.Label240)
        Me.GroupBox54.Controls.Add(Me.Label241)
        Me.GroupBox54.Controls.Add(Me.Label242)
        Me.GroupBox54.Controls.Add(Me.Label243)
        Me.GroupBox54.Controls.Add(Me.Label244)
        Me.GroupBox54.Controls.Add(Me.Label245)
        Me.GroupBox54.Controls.Add(Me.Label246)
        Me.GroupBox54.Controls.Add(Me.Label247)
        Me.GroupBox54.Controls.Add(Me.Label248)
        Me.GroupBox54.Controls.Add(Me.Label249)
        Me.GroupBox54.Controls.Add(Me.Label250)
        Me.GroupBox54.Controls.Add(Me.Label251)
        Me.GroupBox54.Controls.Add(Me.Label252)
        Me.GroupBox54.Location = New System.Drawing.Point(386, 1)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(126, 492)
        Me.GroupBox54.TabIndex = 147
        Me.GroupBox54.TabStop = False
        '
        'txtSound095
        '
        Me.txtSound095.Location = New System.Drawing.Point(27, 374)
        Me.txtSound095.Name = "txtSound095"
        Me.txtSound095.Size = New System.Drawing.Size(93, 19)
        Me.txtSound095.TabIndex = 133
        '
        'txtSound085
        '
        Me.txtSound085.Location = New System.Drawing.Point(27, 184)
        Me.txtSound085.Name = "txtSound085"
        Me.txtSound085.Size = New System.Drawing.Size(93, 19)
        Me.txtSound085.TabIndex = 123
        '
        'txtSound094
        '
        Me.txtSound094.Location = New System.Drawing.Point(27, 355)
        Me.txtSound094.Name = "txtSound094"
        Me.txtSound094.Size = New System.Drawing.Size(93, 19)
        Me.txtSound094.TabIndex = 132
        '
        'txtSound084
        '
        Me.txtSound084.Location = New System.Drawing.Point(27, 165)
        Me.txtSound084.Name = "txtSound084"
        Me.txtSound084.Size = New System.Drawing.Size(93, 19)
        Me.txtSound084.TabIndex = 122
        '
        'txtSound093
        '
        Me.txtSound093.Location = New System.Drawing.Point(27, 336)
        Me.txtSound093.Name = "txtSound093"
        Me.txtSound093.Size = New System.Drawing.Size(93, 19)
        Me.txtSound093.TabIndex = 131
        '
        'txtSound083
        '
        Me.txtSound083.Location = New System.Drawing.Point(27, 146)
        Me.txtSound083.Name = "txtSound083"
        Me.txtSound083.Size = New System.Drawing.Size(93, 19)
        Me.txtSound083.TabIndex = 121
        '
        'txtSound092
        '
        Me.txtSound092.Location = New System.Drawing.Point(27, 317)
        Me.txtSound092.Name = "txtSound092"
        Me.txtSound092.Size = New System.Drawing.Size(93, 19)
        Me.txtSound092.TabIndex = 130
        '
        'txtSound082
        '
        Me.txtSound082.Location = New System.Drawing.Point(27, 127)
        Me.txtSound082.Name = "txtSound082"
        Me.txtSound082.Size = New System.Drawing.Size(93, 19)
        Me.txtSound082.TabIndex = 120
        '
        'txtSound091
        '
        Me.txtSound091.Location = New System.Drawing.Point(27, 298)
        Me.txtSound091.Name = "txtSound091"
        Me.txtSound091.Size = New System.Drawing.Size(93, 19)
        Me.txtSound091.TabIndex = 129
        '
        'txtSound081
        '
        Me.txtSound081.Location = New System.Drawing.Point(27, 108)
        Me.txtSound081.Name = "txtSound081"
        Me.txtSound081.Size = New System.Drawing.Size(93, 19)
        Me.txtSound081.TabIndex = 119
        '
        'txtSound090
        '
        Me.txtSound090.Location = New System.Drawing.Point(27, 279)
        Me.txtSound090.Name = "txtSound090"
        Me.txtSound090.Size = New System.Drawing.Size(93, 19)
    End Sub
End Class
