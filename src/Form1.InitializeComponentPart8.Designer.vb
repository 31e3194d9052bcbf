Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.txtSound090.TabIndex = 128
        Me.txtSound100.Location = New System.Drawing.Point(27, 469)
        Me.txtSound100.Name = "txtSound100"
        Me.txtSound100.Size = New System.Drawing.Size(93, 19)
        Me.txtSound100.TabIndex = 138
        Me.txtSound080.Location = New System.Drawing.Point(27, 89)
        Me.txtSound080.Name = "txtSound080"
        Me.txtSound080.Size = New System.Drawing.Size(93, 19)
        Me.txtSound080.TabIndex = 118
        Me.txtSound089.Location = New System.Drawing.Point(27, 260)
        Me.txtSound089.Name = "txtSound089"
        Me.txtSound089.Size = New System.Drawing.Size(93, 19)
        Me.txtSound089.TabIndex = 127
        Me.txtSound099.Location = New System.Drawing.Point(27, 450)
        Me.txtSound099.Name = "txtSound099"
        Me.txtSound099.Size = New System.Drawing.Size(93, 19)
        Me.txtSound099.TabIndex = 137
        Me.txtSound076.Location = New System.Drawing.Point(27, 13)
        Me.txtSound076.Name = "txtSound076"
        Me.txtSound076.Size = New System.Drawing.Size(93, 19)
        Me.txtSound076.TabIndex = 0
        Me.txtSound088.Location = New System.Drawing.Point(27, 241)
        Me.txtSound088.Name = "txtSound088"
        Me.txtSound088.Size = New System.Drawing.Size(93, 19)
        Me.txtSound088.TabIndex = 126
        Me.txtSound098.Location = New System.Drawing.Point(27, 431)
        Me.txtSound098.Name = "txtSound098"
        Me.txtSound098.Size = New System.Drawing.Size(93, 19)
        Me.txtSound098.TabIndex = 136
        Me.txtSound079.Location = New System.Drawing.Point(27, 70)
        Me.txtSound079.Name = "txtSound079"
        Me.txtSound079.Size = New System.Drawing.Size(93, 19)
        Me.txtSound079.TabIndex = 117
        Me.txtSound087.Location = New System.Drawing.Point(27, 222)
        Me.txtSound087.Name = "txtSound087"
        Me.txtSound087.Size = New System.Drawing.Size(93, 19)
        Me.txtSound087.TabIndex = 125
        Me.txtSound097.Location = New System.Drawing.Point(27, 412)
        Me.txtSound097.Name = "txtSound097"
        Me.txtSound097.Size = New System.Drawing.Size(93, 19)
        Me.txtSound097.TabIndex = 135
        Me.Label228.AutoSize = True
        Me.Label228.Location = New System.Drawing.Point(4, 16)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(23, 12)
        Me.Label228.TabIndex = 25
        Me.Label228.Text = "076"
        Me.txtSound086.Location = New System.Drawing.Point(27, 203)
        Me.txtSound086.Name = "txtSound086"
        Me.txtSound086.Size = New System.Drawing.Size(93, 19)
        Me.txtSound086.TabIndex = 124
        Me.txtSound096.Location = New System.Drawing.Point(27, 393)
        Me.txtSound096.Name = "txtSound096"
        Me.txtSound096.Size = New System.Drawing.Size(93, 19)
        Me.txtSound096.TabIndex = 134
        Me.txtSound078.Location = New System.Drawing.Point(27, 51)
        Me.txtSound078.Name = "txtSound078"
        Me.txtSound078.Size = New System.Drawing.Size(93, 19)
        Me.txtSound078.TabIndex = 116
        Me.Label229.AutoSize = True
        Me.Label229.Location = New System.Drawing.Point(4, 206)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(23, 12)
        Me.Label229.TabIndex = 25
        Me.Label229.Text = "086"
        Me.Label230.AutoSize = True
        Me.Label230.Location = New System.Drawing.Point(4, 225)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(23, 12)
        Me.Label230.TabIndex = 26
        Me.Label230.Text = "087"
        Me.Label231.AutoSize = True
        Me.Label231.Location = New System.Drawing.Point(4, 396)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(23, 12)
        Me.Label231.TabIndex = 25
        Me.Label231.Text = "096"
        Me.Label232.AutoSize = True
        Me.Label232.Location = New System.Drawing.Point(4, 35)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(23, 12)
        Me.Label232.TabIndex = 26
        Me.Label232.Text = "077"
        Me.Label233.AutoSize = True
        Me.Label233.Location = New System.Drawing.Point(4, 415)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(23, 12)
        Me.Label233.TabIndex = 26
        Me.Label233.Text = "097"
        Me.Label234.AutoSize = True
        Me.Label234.Location = New System.Drawing.Point(4, 244)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(23, 12)
        Me.Label234.TabIndex = 27
        Me.Label234.Text = "088"
        Me.txtSound077.Location = New System.Drawing.Point(27, 32)
        Me.txtSound077.Name = "txtSound077"
        Me.txtSound077.Size = New System.Drawing.Size(93, 19)
        Me.txtSound077.TabIndex = 115
        Me.Label235.AutoSize = True
        Me.Label235.Location = New System.Drawing.Point(4, 434)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(23, 12)
        Me.Label235.TabIndex = 27
        Me.Label235.Text = "098"
        Me.Label236.AutoSize = True
        Me.Label236.Location = New System.Drawing.Point(4, 263)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(23, 12)
        Me.Label236.TabIndex = 28
        Me.Label236.Text = "089"
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(4, 54)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(23, 12)
        Me.Label237.TabIndex = 27
        Me.Label237.Text = "078"
        Me.Label238.AutoSize = True
        Me.Label238.Location = New System.Drawing.Point(4, 453)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(23, 12)
        Me.Label238.TabIndex = 28
        Me.Label238.Text = "099"
        Me.Label239.AutoSize = True
        Me.Label239.Location = New System.Drawing.Point(4, 282)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(23, 12)
        Me.Label239.TabIndex = 29
        Me.Label239.Text = "090"
        Me.Label240.AutoSize = True
        Me.Label240.Location = New System.Drawing.Point(4, 73)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(23, 12)
        Me.Label240.TabIndex = 28
        Me.Label240.Text = "079"
        Me.Label241.AutoSize = True
        Me.Label241.Location = New System.Drawing.Point(4, 472)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(23, 12)
        Me.Label241.TabIndex = 29
        Me.Label241.Text = "100"
        Me.Label242.AutoSize = True
        Me.Label242.Location = New System.Drawing.Point(4, 301)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(23, 12)
        Me.Label242.TabIndex = 30
        Me.Label242.Text = "091"
        Me.Label243.AutoSize = True
        Me.Label243.Location = New System.Drawing.Point(4, 92)
        Me.Label243.Name = "Label243"
        Me.Label243.Size = New System.Drawing.Size(23, 12)
        Me.Label243.TabIndex = 29
        Me.Label243.Text = "080"
        Me.Label244.AutoSize = True
        Me.Label244.Location = New System.Drawing.Point(4, 320)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(23, 12)
        Me.Label244.TabIndex = 31
        Me.Label244.Text = "092"
        Me.Label245.AutoSize = True
        Me.Label245.Location = New System.Drawing.Point(4, 111)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(23, 12)
        Me.Label245.TabIndex = 30
        Me.Label245.Text = "081"
        Me.Label246.AutoSize = True
        Me.Label246.Location = New System.Drawing.Point(4, 339)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(23, 12)
        Me.Label246.TabIndex = 32
        Me.Label246.Text = "093"
        Me.Label247.AutoSize = True
        Me.Label247.Location = New System.Drawing.Point(4, 130)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(23, 12)
        Me.Label247.TabIndex = 31
        Me.Label247.Text = "082"
        Me.Label248.AutoSize = True
        Me.Label248.Location = New System.Drawing.Point(4, 358)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(23, 12)
        Me.Label248.TabIndex = 33
        Me.Label248.Text = "094"
        Me.Label249.AutoSize = True
        Me.Label249.Location = New System.Drawing.Point(4, 149)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(23, 12)
        Me.Label249.TabIndex = 32
        Me.Label249.Text = "083"
        Me.Label250.AutoSize = True
        Me.Label250.Location = New System.Drawing.Point(4, 377)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(23, 12)
        Me.Label250.TabIndex = 34
        Me.Label250.Text = "095"
        Me.Label251.AutoSize = True
        Me.Label251.Location = New System.Drawing.Point(4, 168)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(23, 12)
        Me.Label251.TabIndex = 33
        Me.Label251.Text = "084"
        Me.Label252.AutoSize = True
        Me.Label252.Location = New System.Drawing.Point(4, 187)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(23, 12)
        Me.Label252.TabIndex = 34
        Me.Label252.Text = "085"
        Me.GroupBox53.Controls.Add(Me.txtSound070)
        Me.GroupBox53.Controls.Add(Me.txtSound060)
        Me.GroupBox53.Controls.Add(Me.txtSound069)
        Me.GroupBox53.Controls.Add(Me.txtSound059)
        Me.GroupBox53.Controls.Add(Me.txtSound068)
        Me.GroupBox53.Controls.Add(Me.txtSound058)
        Me.GroupBox53.Controls.Add(Me.txtSound067)
        Me.GroupBox53.Controls.Add(Me.txtSound057)
        Me.GroupBox53.Controls.Add(Me.txtSound066)
        Me.GroupBox53.Controls.Add(Me.txtSound056)
        Me.GroupBox53.Controls.Add(Me.txtSound065)
        Me.GroupBox53.Controls.Add(Me.txtSound075)
        Me.GroupBox53.Controls.Add(Me.txtSound055)
        Me.GroupBox53.Controls.Add(Me.txtSound064)
        Me.GroupBox53.Controls.Add(Me.txtSound074)
        Me.GroupBox53.Controls.Add(Me.txtSound051)
        Me.GroupBox53.Controls.Add(Me.txtSound063)
        Me.GroupBox53.Controls.Add(Me.txtSound073)
        Me.GroupBox53.Controls.Add(Me.txtSound054)
        Me.GroupBox53.Controls.Add(Me.txtSound062)
        Me.GroupBox53.Controls.Add(Me.txtSound072)
        Me.GroupBox53.Controls.Add(Me.Label203)
        Me.GroupBox53.Controls.Add(Me.txtSound061)
        Me.GroupBox53.Controls.Add(Me.txtSound071)
        Me.GroupBox53.Controls.Add(Me.txtSound053)
        Me.GroupBox53.Controls.Add(Me.Label204)
        Me.GroupBox53.Controls.Add(Me.Label205)
        Me.GroupBox53.Controls.Add(Me.Label206)
        Me.GroupBox53.Controls.Add(Me.Label207)
        Me.GroupBox53.Controls.Add(Me.Label208)
        Me.GroupBox53.Controls.Add(Me.Label209)
        Me.GroupBox53.Controls.Add(Me.txtSound052)
        Me.GroupBox53.Controls.Add(Me.Label210)
        Me.GroupBox53.Controls.Add(Me.Label211)
        Me.GroupBox53.Controls.Add(Me.Label212)
        Me.GroupBox53.Controls.Add(Me.Label213)
        Me.GroupBox53.Controls.Add(Me.Label214)
        Me.GroupBox53.Controls.Add(Me.Label215)
        Me.GroupBox53.Controls.Add(Me.Label216)
        Me.GroupBox53.Controls.Add(Me.Label217)
        Me.GroupBox53.Controls.Add(Me.Label218)
        Me.GroupBox53.Controls.Add(Me.Label219)
        Me.GroupBox53.Controls.Add(Me.Label220)
        Me.GroupBox53.Controls.Add(Me.Label221)
        Me.GroupBox53.Controls.Add(Me.Label222)
        Me.GroupBox53.Controls.Add(Me.Label223)
        Me.GroupBox53.Controls.Add(Me.Label224)
        Me.GroupBox53.Controls.Add(Me.Label225)
        Me.GroupBox53.Controls.Add(Me.Label226)
        Me.GroupBox53.Controls.Add(Me.Label227)
        Me.GroupBox53.Location = New System.Drawing.Point(258, 1)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(126, 492)
        Me.GroupBox53.TabIndex = 146
        Me.GroupBox53.TabStop = False
        Me.txtSound070.Location = New System.Drawing.Point(27, 374)
        Me.txtSound070.Name = "txtSound070"
        Me.txtSound070.Size = New System.Drawing.Size(93, 19)
        Me.txtSound070.TabIndex = 133
        Me.txtSound060.Location = New System.Drawing.Point(27, 184)
        Me.txtSound060.Name = "txtSound060"
        Me.txtSound060.Size = New System.Drawing.Size(93, 19)
        Me.txtSound060.TabIndex = 123
        Me.txtSound069.Location = New System.Drawing.Point(27, 355)
        Me.txtSound069.Name = "txtSound069"
        Me.txtSound069.Size = New System.Drawing.Size(93, 19)
        Me.txtSound069.TabIndex = 132
        Me.txtSound059.Location = New System.Drawing.Point(27, 165)
        Me.txtSound059.Name = "txtSound059"
        Me.txtSound059.Size = New System.Drawing.Size(93, 19)
        Me.txtSound059.TabIndex = 122
        Me.txtSound068.Location = New System.Drawing.Point(27, 336)
        Me.txtSound068.Name = "txtSound068"
        Me.txtSound068.Size = New System.Drawing.Size(93, 19)
        Me.txtSound068.TabIndex = 131
        Me.txtSound058.Location = New System.Drawing.Point(27, 146)
        Me.txtSound058.Name = "txtSound058"
        Me.txtSound058.Size = New System.Drawing.Size(93, 19)
        Me.txtSound058.TabIndex = 121
        Me.txtSound067.Location = New System.Drawing.Point(27, 317)
        Me.txtSound067.Name = "txtSound067"
        Me.txtSound067.Size = New System.Drawing.Size(93, 19)
        Me.txtSound067.TabIndex = 130
        Me.txtSound057.Location = New System.Drawing.Point(27, 127)
        Me.txtSound057.Name = "txtSound057"
        Me.txtSound057.Size = New System.Drawing.Size(93, 19)
        Me.txtSound057.TabIndex = 120
        Me.txtSound066.Location = New System.Drawing.Point(27, 298)
        Me.txtSound066.Name = "txtSound066"
        Me.txtSound066.Size = New System.Drawing.Size(93, 19)
        Me.txtSound066.TabIndex = 129
        Me.txtSound056.Location = New System.Drawing.Point(27, 108)
        Me.txtSound056.Name = "txtSound056"
        Me.txtSound056.Size = New System.Drawing.Size(93, 19)
        Me.txtSound056.TabIndex = 119
        Me.txtSound065.Location = New System.Drawing.Point(27, 279)
        Me.txtSound065.Name = "txtSound065"
        Me.txtSound065.Size = New System.Drawing.Size(93, 19)
        Me.txtSound065.TabIndex = 128
        Me.txtSound075.Location = New System.Drawing.Point(27, 469)
        Me.txtSound075.Name = "txtSound075"
        Me.txtSound075.Size = New System.Drawing.Size(93, 19)
        Me.txtSound075.TabIndex = 138
        Me.txtSound055.Location = New System.Drawing.Point(27, 89)
        Me.txtSound055.Name = "txtSound055"
        Me.txtSound055.Size = New System.Drawing.Size(93, 19)
        Me.txtSound055.TabIndex = 118
        Me.txtSound064.Location = New System.Drawing.Point(27, 260)
        Me.txtSound064.Name = "txtSound064"
        Me.txtSound064.Size = New System.Drawing.Size(93, 19)
        Me.txtSound064.TabIndex = 127
        Me.txtSound074.Location = New System.Drawing.Point(27, 450)
        Me.txtSound074.Name = "txtSound074"
        Me.txtSound074.Size = New System.Drawing.Size(93, 19)
        Me.txtSound074.TabIndex = 137
        Me.txtSound051.Location = New System.Drawing.Point(27, 13)
        Me.txtSound051.Name = "txtSound051"
        Me.txtSound051.Size = New System.Drawing.Size(93, 19)
        Me.txtSound051.TabIndex = 0
        Me.txtSound063.Location = New System.Drawing.Point(27, 241)
        Me.txtSound063.Name = "txtSound063"
        Me.txtSound063.Size = New System.Drawing.Size(93, 19)
        Me.txtSound063.TabIndex = 126
        Me.txtSound073.Location = New System.Drawing.Point(27, 431)
        Me.txtSound073.Name = "txtSound073"
        Me.txtSound073.Size = New System.Drawing.Size(93, 19)
        Me.txtSound073.TabIndex = 136
        Me.txtSound054.Location = New System.Drawing.Point(27, 70)
        Me.txtSound054.Name = "txtSound054"
        Me.txtSound054.Size = New System.Drawing.Size(93, 19)
        Me.txtSound054.TabIndex = 117
        Me.txtSound062.Location = New System.Drawing.Point(27, 222)
        Me.txtSound062.Name = "txtSound062"
        Me.txtSound062.Size = New System.Drawing.Size(93, 19)
        Me.txtSound062.TabIndex = 125
        Me.txtSound072.Location = New System.Drawing.Point(27, 412)
        Me.txtSound072.Name = "txtSound072"
        Me.txtSound072.Size = New System.Drawing.Size(93, 19)
        Me.txtSound072.TabIndex = 135
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(4, 16)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(23, 12)
        Me.Label203.TabIndex = 25
        Me.Label203.Text = "051"
        Me.txtSound061.Location = New System.Drawing.Point(27, 203)
        Me.txtSound061.Name = "txtSound061"
        Me.txtSound061.Size = New System.Drawing.Size(93, 19)
        Me.txtSound061.TabIndex = 124
        Me.txtSound071.Location = New System.Drawing.Point(27, 393)
        Me.txtSound071.Name = "txtSound071"
        Me.txtSound071.Size = New System.Drawing.Size(93, 19)
        Me.txtSound071.TabIndex = 134
        Me.txtSound053.Location = New System.Drawing.Point(27, 51)
        Me.txtSound053.Name = "txtSound053"
        Me.txtSound053.Size = New System.Drawing.Size(93, 19)
        Me.txtSound053.TabIndex = 116
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(4, 206)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(23, 12)
        Me.Label204.TabIndex = 25
        Me.Label204.Text = "061"
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(4, 225)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(23, 12)
        Me.Label205.TabIndex = 26
        Me.Label205.Text = "062"
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(4, 396)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(23, 12)
        Me.Label206.TabIndex = 25
        Me.Label206.Text = "071"
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(4, 35)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(23, 12)
        Me.Label207.TabIndex = 26
        Me.Label207.Text = "052"
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(4, 415)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(23, 12)
        Me.Label208.TabIndex = 26
        Me.Label208.Text = "072"
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(4, 244)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(23, 12)
        Me.Label209.TabIndex = 27
        Me.Label209.Text = "063"
        Me.txtSound052.Location = New System.Drawing.Point(27, 32)
        Me.txtSound052.Name = "txtSound052"
        Me.txtSound052.Size = New System.Drawing.Size(93, 19)
        Me.txtSound052.TabIndex = 115
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(4, 434)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(23, 12)
        Me.Label210.TabIndex = 27
        Me.Label210.Text = "073"
        Me.Label211.AutoSize = True
        Me.Label211.Location = New System.Drawing.Point(4, 263)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(23, 12)
        Me.Label211.TabIndex = 28
        Me.Label211.Text = "064"
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(4, 54)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(23, 12)
        Me.Label212.TabIndex = 27
        Me.Label212.Text = "053"
        Me.Label213.AutoSize = True
        Me.Label213.Location = New System.Drawing.Point(4, 453)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(23, 12)
        Me.Label213.TabIndex = 28
        Me.Label213.Text = "074"
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(4, 282)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(23, 12)
        Me.Label214.TabIndex = 29
        Me.Label214.Text = "065"
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(4, 73)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(23, 12)
        Me.Label215.TabIndex = 28
        Me.Label215.Text = "054"
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(4, 472)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(23, 12)
        Me.Label216.TabIndex = 29
        Me.Label216.Text = "075"
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(4, 301)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(23, 12)
        Me.Label217.TabIndex = 30
        Me.Label217.Text = "066"
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(4, 92)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(23, 12)
        Me.Label218.TabIndex = 29
        Me.Label218.Text = "055"
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(4, 320)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(23, 12)
        Me.Label219.TabIndex = 31
        Me.Label219.Text = "067"
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(4, 111)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(23, 12)
        Me.Label220.TabIndex = 30
        Me.Label220.Text = "056"
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(4, 339)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(23, 12)
        Me.Label221.TabIndex = 32
        Me.Label221.Text = "068"
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(4, 130)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(23, 12)
        Me.Label222.TabIndex = 31
        Me.Label222.Text = "057"
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(4, 358)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(23, 12)
        Me.Label223.TabIndex = 33
        Me.Label223.Text = "069"
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(4, 149)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(23, 12)
        Me.Label224.TabIndex = 32
        Me.Label224.Text = "058"
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(4, 377)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(23, 12)
        Me.Label225.TabIndex = 34
        Me.Label225.Text = "070"
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(4, 168)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(23, 12)
        Me.Label226.TabIndex = 33
        Me.Label226.Text = "059"
        Me.Label227.AutoSize = True
        Me.Label227.Location = New System.Drawing.Point(4, 187)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(23, 12)
        Me.Label227.TabIndex = 34
        Me.Label227.Text = "060"
        Me.GroupBox52.Controls.Add(Me.txtSound045)
        Me.GroupBox52.Controls.Add(Me.txtSound035)
        Me.GroupBox52.Controls.Add(Me.txtSound044)
        Me.GroupBox52.Controls.Add(Me.txtSound034)
        Me.GroupBox52.Controls.Add(Me.txtSound043)
        Me.GroupBox52.Controls.Add(Me.txtSound033)
        Me.GroupBox52.Controls.Add(Me.txtSound042)
        Me.GroupBox52.Controls.Add(Me.txtSound032)
        Me.GroupBox52.Controls.Add(Me.txtSound041)
        Me.GroupBox52.Controls.Add(Me.txtSound031)
        Me.GroupBox52.Controls.Add(Me.txtSound040)
        Me.GroupBox52.Controls.Add(Me.txtSound050)
        Me.GroupBox52.Controls.Add(Me.txtSound030)
        Me.GroupBox52.Controls.Add(Me.txtSound039)
        Me.GroupBox52.Controls.Add(Me.txtSound049)
        Me.GroupBox52.Controls.Add(Me.txtSound026)
        Me.GroupBox52.Controls.Add(Me.txtSound038)
        Me.GroupBox52.Controls.Add(Me.txtSound048)
        Me.GroupBox52.Controls.Add(Me.txtSound029)
        Me.GroupBox52.Controls.Add(Me.txtSound037)
        Me.GroupBox52.Controls.Add(Me.txtSound047)
        Me.GroupBox52.Controls.Add(Me.Label178)
        Me.GroupBox52.Controls.Add(Me.txtSound036)
        Me.GroupBox52.Controls.Add(Me.txtSound046)
        Me.GroupBox52.Controls.Add(Me.txtSound028)
        Me.GroupBox52.Controls.Add(Me.Label179)
        Me.GroupBox52.Controls.Add(Me.Label180)
        Me.GroupBox52.Controls.Add(Me.Label181)
        Me.GroupBox52.Controls.Add(Me.Label182)
        Me.GroupBox52.Controls.Add(Me.Label183)
        Me.GroupBox52.Controls.Add(Me.Label184)
        Me.GroupBox52.Controls.Add(Me.txtSound027)
        Me.GroupBox52.Controls.Add(Me.Label185)
        Me.GroupBox52.Controls.Add(Me.Label186)
        Me.GroupBox52.Controls.Add(Me.Label187)
        Me.GroupBox52.Controls.Add(Me.Label188)
        Me.GroupBox52.Controls.Add(Me.Label189)
        Me.GroupBox52.Controls.Add(Me.Label190)
        Me.GroupBox52.Controls.Add(Me.Label191)
        Me.GroupBox52.Controls.Add(Me.Label192)
        Me.GroupBox52.Controls.Add(Me.Label193)
        Me.GroupBox52.Controls.Add(Me.Label194)
        Me.GroupBox52.Controls.Add(Me.Label195)
        Me.GroupBox52.Controls.Add(Me.Label196)
        Me.GroupBox52.Controls.Add(Me.Label197)
        Me.GroupBox52.Controls.Add(Me.Label198)
        Me.GroupBox52.Controls.Add(Me.Label199)
        Me.GroupBox52.Controls.Add(Me.Label200)
        Me.GroupBox52.Controls.Add(Me.Label201)
        Me.GroupBox52.Controls.Add(Me.Label202)
        Me.GroupBox52.Location = New System.Drawing.Point(130, 1)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(126, 492)
        Me.GroupBox52.TabIndex = 145
        Me.GroupBox52.TabStop = False
        Me.txtSound045.Location = New System.Drawing.Point(27, 374)
        Me.txtSound045.Name = "txtSound045"
        Me.txtSound045.Size = New System.Drawing.Size(93, 19)
        Me.txtSound045.TabIndex = 133
        Me.txtSound035.Location = New System.Drawing.Point(27, 184)
        Me.txtSound035.Name = "txtSound035"
        Me.txtSound035.Size = New System.Drawing.Size(93, 19)
        Me.txtSound035.TabIndex = 123
        Me.txtSound044.Location = New System.Drawing.Point(27, 355)
        Me.txtSound044.Name = "txtSound044"
        Me.txtSound044.Size = New System.Drawing.Size(93, 19)
        Me.txtSound044.TabIndex = 132
        Me.txtSound034.Location = New System.Drawing.Point(27, 165)
        Me.txtSound034.Name = "txtSound034"
        Me.txtSound034.Size = New System.Drawing.Size(93, 19)
        Me.txtSound034.TabIndex = 122
        Me.txtSound043.Location = New System.Drawing.Point(27, 336)
        Me.txtSound043.Name = "txtSound043"
        Me.txtSound043.Size = New System.Drawing.Size(93, 19)
        Me.txtSound043.TabIndex = 131
        Me.txtSound033.Location = New System.Drawing.Point(27, 146)
        Me.txtSound033.Name = "txtSound033"
        Me.txtSound033.Size = New System.Drawing.Size(93, 19)
        Me.txtSound033.TabIndex = 121
        Me.txtSound042.Location = New System.Drawing.Point(27, 317)
        Me.txtSound042.Name = "txtSound042"
        Me.txtSound042.Size = New System.Drawing.Size(93, 19)
        Me.txtSound042.TabIndex = 130
        Me.txtSound032.Location = New System.Drawing.Point(27, 127)
        Me.txtSound032.Name = "txtSound032"
        Me.txtSound032.Size = New System.Drawing.Size(93, 19)
        Me.txtSound032.TabIndex = 120
        Me.txtSound041.Location = New System.Drawing.Point(27, 298)
        Me.txtSound041.Name = "txtSound041"
        Me.txtSound041.Size = New System.Drawing.Size(93, 19)
        Me.txtSound041.TabIndex = 129
        Me.txtSound031.Location = New System.Drawing.Point(27, 108)
        Me.txtSound031.Name = "txtSound031"
        Me.txtSound031.Size = New System.Drawing.Size(93, 19)
        Me.txtSound031.TabIndex = 119
        Me.txtSound040.Location = New System.Drawing.Point(27, 279)
        Me.txtSound040.Name = "txtSound040"
        Me.txtSound040.Size = New System.Drawing.Size(93, 19)
        Me.txtSound040.TabIndex = 128
        Me.txtSound050.Location = New System.Drawing.Point(27, 469)
        Me.txtSound050.Name = "txtSound050"
        Me.txtSound050.Size = New System.Drawing.Size(93, 19)
        Me.txtSound050.TabIndex = 138
        Me.txtSound030.Location = New System.Drawing.Point(27, 89)
        Me.txtSound030.Name = "txtSound030"
        Me.txtSound030.Size = New System.Drawing.Size(93, 19)
        Me.txtSound030.TabIndex = 118
        Me.txtSound039.Location = New System.Drawing.Point(27, 260)
        Me.txtSound039.Name = "txtSound039"
        Me.txtSound039.Size = New System.Drawing.Size(93, 19)
        Me.txtSound039.TabIndex = 127
        Me.txtSound049.Location = New System.Drawing.Point(27, 450)
        Me.txtSound049.Name = "txtSound049"
        Me.txtSound049.Size = New System.Drawing.Size(93, 19)
        Me.txtSound049.TabIndex = 137
        Me.txtSound026.Location = New System.Drawing.Point(27, 13)
        Me.txtSound026.Name = "txtSound026"
        Me.txtSound026.Size = New System.Drawing.Size(93, 19)
        Me.txtSound026.TabIndex = 0
        Me.txtSound038.Location = New System.Drawing.Point(27, 241)
        Me.txtSound038.Name = "txtSound038"
        Me.txtSound038.Size = New System.Drawing.Size(93, 19)
        Me.txtSound038.TabIndex = 126
        Me.txtSound048.Location = New System.Drawing.Point(27, 431)
        Me.txtSound048.Name = "txtSound048"
        Me.txtSound048.Size = New System.Drawing.Size(93, 19)
        Me.txtSound048.TabIndex = 136
        Me.txtSound029.Location = New System.Drawing.Point(27, 70)
        Me.txtSound029.Name = "txtSound029"
        Me.txtSound029.Size = New System.Drawing.Size(93, 19)
        Me.txtSound029.TabIndex = 117
        Me.txtSound037.Location = New System.Drawing.Point(27, 222)
        Me.txtSound037.Name = "txtSound037"
        Me.txtSound037.Size = New System.Drawing.Size(93, 19)
        Me.txtSound037.TabIndex = 125
        Me.txtSound047.Location = New System.Drawing.Point(27, 412)
        Me.txtSound047.Name = "txtSound047"
        Me.txtSound047.Size = New System.Drawing.Size(93, 19)
        Me.txtSound047.TabIndex = 135
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(4, 16)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(23, 12)
        Me.Label178.TabIndex = 25
        Me.Label178.Text = "026"
        Me.txtSound036.Location = New System.Drawing.Point(27, 203)
        Me.txtSound036.Name = "txtSound036"
        Me.txtSound036.Size = New System.Drawing.Size(93, 19)
        Me.txtSound036.TabIndex = 124
        Me.txtSound046.Location = New System.Drawing.Point(27, 393)
        Me.txtSound046.Name = "txtSound046"
        Me.txtSound046.Size = New System.Drawing.Size(93, 19)
        Me.txtSound046.TabIndex = 134
        Me.txtSound028.Location = New System.Drawing.Point(27, 51)
        Me.txtSound028.Name = "txtSound028"
        Me.txtSound028.Size = New System.Drawing.Size(93, 19)
        Me.txtSound028.TabIndex = 116
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(4, 206)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(23, 12)
        Me.Label179.TabIndex = 25
        Me.Label179.Text = "036"
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(4, 225)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(23, 12)
        Me.Label180.TabIndex = 26
        Me.Label180.Text = "037"
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(4, 396)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(23, 12)
        Me.Label181.TabIndex = 25
        Me.Label181.Text = "046"
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(4, 35)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(23, 12)
        Me.Label182.TabIndex = 26
        Me.Label182.Text = "027"
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(4, 415)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(23, 12)
        Me.Label183.TabIndex = 26
        Me.Label183.Text = "047"
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(4, 244)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(23, 12)
        Me.Label184.TabIndex = 27
        Me.Label184.Text = "038"
        Me.txtSound027.Location = New System.Drawing.Point(27, 32)
        Me.txtSound027.Name = "txtSound027"
        Me.txtSound027.Size = New System.Drawing.Size(93, 19)
        Me.txtSound027.TabIndex = 115
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(4, 434)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(23, 12)
        Me.Label185.TabIndex = 27
        Me.Label185.Text = "048"
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(4, 263)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(23, 12)
        Me.Label186.TabIndex = 28
        Me.Label186.Text = "039"
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(4, 54)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(23, 12)
        Me.Label187.TabIndex = 27
        Me.Label187.Text = "028"
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(4, 453)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(23, 12)
        Me.Label188.TabIndex = 28
        Me.Label188.Text = "049"
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(4, 282)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(23, 12)
        Me.Label189.TabIndex = 29
        Me.Label189.Text = "040"
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(4, 73)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(23, 12)
        Me.Label190.TabIndex = 28
        Me.Label190.Text = "029"
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(4, 472)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(23, 12)
        Me.Label191.TabIndex = 29
        Me.Label191.Text = "050"
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(4, 301)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(23, 12)
        Me.Label192.TabIndex = 30
        Me.Label192.Text = "041"
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(4, 92)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(23, 12)
        Me.Label193.TabIndex = 29
        Me.Label193.Text = "030"
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(4, 320)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(23, 12)
        Me.Label194.TabIndex = 31
        Me.Label194.Text = "042"
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(4, 111)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(23, 12)
        Me.Label195.TabIndex = 30
        Me.Label195.Text = "031"
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(4, 339)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(23, 12)
        Me.Label196.TabIndex = 32
        Me.Label196.Text = "043"
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(4, 130)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(23, 12)
        Me.Label197.TabIndex = 31
        Me.Label197.Text = "032"
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(4, 358)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(23, 12)
        Me.Label198.TabIndex = 33
        Me.Label198.Text = "044"
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(4, 149)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(23, 12)
        Me.Label199.TabIndex = 32
        Me.Label199.Text = "033"
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(4, 377)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(23, 12)
        Me.Label200.TabIndex = 34
        Me.Label200.Text = "045"
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(4, 168)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(23, 12)
        Me.Label201.TabIndex = 33
        Me.Label201.Text = "034"
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(4, 187)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(23, 12)
        Me.Label202.TabIndex = 34
        Me.Label202.Text = "035"
        Me.cmdCheckSound.Location = New System.Drawing.Point(862, 518)
        Me.cmdCheckSound.Name = "cmdCheckSound"
        Me.cmdCheckSound.Size = New System.Drawing.Size(46, 22)
        Me.cmdCheckSound.TabIndex = 140
        Me.cmdCheckSound.Text = "Match"
        Me.cmdCheckSound.UseVisualStyleBackColor = True
        Me.cmdCheckSound.Visible = False
        Me.cmdResetSound.Location = New System.Drawing.Point(862, 532)
        Me.cmdResetSound.Name = "cmdResetSound"
        Me.cmdResetSound.Size = New System.Drawing.Size(46, 22)
        Me.cmdResetSound.TabIndex = 138
        Me.cmdResetSound.Text = "Reset"
        Me.cmdResetSound.UseVisualStyleBackColor = True
        Me.GroupBox10.Controls.Add(Me.Label177)
        Me.GroupBox10.Controls.Add(Me.Label54)
        Me.GroupBox10.Controls.Add(Me.txtWriteMax)
        Me.GroupBox10.Controls.Add(Me.Label52)
        Me.GroupBox10.Controls.Add(Me.ProgWriteBar)
        Me.GroupBox10.Controls.Add(Me.txtWritePer)
        Me.GroupBox10.Controls.Add(Me.txtWriteNow)
        Me.GroupBox10.Location = New System.Drawing.Point(2, 526)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(510, 35)
        Me.GroupBox10.TabIndex = 137
        Me.GroupBox10.TabStop = False
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(8, 14)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(86, 12)
        Me.Label177.TabIndex = 140
        Me.Label177.Text = "Progress status"
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(431, 14)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(17, 12)
        Me.Label54.TabIndex = 139
        Me.Label54.Text = "／"
        Me.txtWriteMax.Location = New System.Drawing.Point(449, 11)
        Me.txtWriteMax.Name = "txtWriteMax"
        Me.txtWriteMax.Size = New System.Drawing.Size(55, 19)
        Me.txtWriteMax.TabIndex = 138
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(356, 14)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(11, 12)
        Me.Label52.TabIndex = 135
        Me.Label52.Text = "%"
        Me.ProgWriteBar.Location = New System.Drawing.Point(100, 12)
        Me.ProgWriteBar.Name = "ProgWriteBar"
        Me.ProgWriteBar.Size = New System.Drawing.Size(219, 15)
        Me.ProgWriteBar.TabIndex = 131
        Me.txtWritePer.Location = New System.Drawing.Point(325, 11)
        Me.txtWritePer.Name = "txtWritePer"
        Me.txtWritePer.Size = New System.Drawing.Size(25, 19)
        Me.txtWritePer.TabIndex = 129
        Me.txtWriteNow.Location = New System.Drawing.Point(370, 11)
        Me.txtWriteNow.Name = "txtWriteNow"
        Me.txtWriteNow.Size = New System.Drawing.Size(55, 19)
        Me.txtWriteNow.TabIndex = 134
        Me.GroupBox9.Controls.Add(Me.Label176)
        Me.GroupBox9.Controls.Add(Me.Label53)
        Me.GroupBox9.Controls.Add(Me.txtMemoryMax)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox9.Controls.Add(Me.ProgMemoryBar)
        Me.GroupBox9.Controls.Add(Me.txtMemoryPer)
        Me.GroupBox9.Controls.Add(Me.txtMemoryNow)
        Me.GroupBox9.Location = New System.Drawing.Point(2, 492)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(510, 35)
        Me.GroupBox9.TabIndex = 136
        Me.GroupBox9.TabStop = False
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(8, 14)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(81, 12)
        Me.Label176.TabIndex = 139
        Me.Label176.Text = "Memory Usage"
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(431, 14)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(17, 12)
        Me.Label53.TabIndex = 138
        Me.Label53.Text = "／"
        Me.txtMemoryMax.Location = New System.Drawing.Point(449, 11)
        Me.txtMemoryMax.Name = "txtMemoryMax"
        Me.txtMemoryMax.Size = New System.Drawing.Size(55, 19)
        Me.txtMemoryMax.TabIndex = 137
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(356, 14)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(11, 12)
        Me.Label51.TabIndex = 136
        Me.Label51.Text = "%"
        Me.ProgMemoryBar.Location = New System.Drawing.Point(100, 12)
        Me.ProgMemoryBar.Name = "ProgMemoryBar"
        Me.ProgMemoryBar.Size = New System.Drawing.Size(219, 15)
        Me.ProgMemoryBar.TabIndex = 131
        Me.txtMemoryPer.Location = New System.Drawing.Point(325, 11)
        Me.txtMemoryPer.Name = "txtMemoryPer"
        Me.txtMemoryPer.Size = New System.Drawing.Size(25, 19)
        Me.txtMemoryPer.TabIndex = 132
        Me.txtMemoryNow.Location = New System.Drawing.Point(370, 11)
        Me.txtMemoryNow.Name = "txtMemoryNow"
        Me.txtMemoryNow.Size = New System.Drawing.Size(55, 19)
        Me.txtMemoryNow.TabIndex = 135
        Me.cmdEraseSound.Location = New System.Drawing.Point(862, 503)
        Me.cmdEraseSound.Name = "cmdEraseSound"
        Me.cmdEraseSound.Size = New System.Drawing.Size(46, 22)
        Me.cmdEraseSound.TabIndex = 127
        Me.cmdEraseSound.Text = "Erase"
        Me.cmdEraseSound.UseVisualStyleBackColor = True
        Me.cmdEraseSound.Visible = False
        Me.cmdWriteSound.Location = New System.Drawing.Point(918, 503)
        Me.cmdWriteSound.Name = "cmdWriteSound"
        Me.cmdWriteSound.Size = New System.Drawing.Size(100, 52)
        Me.cmdWriteSound.TabIndex = 123
        Me.cmdWriteSound.Text = "Write"
        Me.cmdWriteSound.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.txtSound020)
        Me.GroupBox7.Controls.Add(Me.txtSound010)
        Me.GroupBox7.Controls.Add(Me.txtSound019)
        Me.GroupBox7.Controls.Add(Me.txtSound009)
        Me.GroupBox7.Controls.Add(Me.txtSound018)
        Me.GroupBox7.Controls.Add(Me.txtSound008)
        Me.GroupBox7.Controls.Add(Me.txtSound017)
        Me.GroupBox7.Controls.Add(Me.txtSound007)
        Me.GroupBox7.Controls.Add(Me.txtSound016)
        Me.GroupBox7.Controls.Add(Me.txtSound006)
        Me.GroupBox7.Controls.Add(Me.txtSound015)
        Me.GroupBox7.Controls.Add(Me.txtSound025)
        Me.GroupBox7.Controls.Add(Me.txtSound005)
        Me.GroupBox7.Controls.Add(Me.txtSound014)
        Me.GroupBox7.Controls.Add(Me.txtSound024)
        Me.GroupBox7.Controls.Add(Me.txtSound001)
        Me.GroupBox7.Controls.Add(Me.txtSound013)
        Me.GroupBox7.Controls.Add(Me.txtSound023)
        Me.GroupBox7.Controls.Add(Me.txtSound004)
        Me.GroupBox7.Controls.Add(Me.txtSound012)
        Me.GroupBox7.Controls.Add(Me.txtSound022)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.txtSound011)
        Me.GroupBox7.Controls.Add(Me.txtSound021)
        Me.GroupBox7.Controls.Add(Me.txtSound003)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.txtSound002)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Location = New System.Drawing.Point(2, 1)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(126, 492)
        Me.GroupBox7.TabIndex = 118
        Me.GroupBox7.TabStop = False
        Me.txtSound020.Location = New System.Drawing.Point(27, 374)
        Me.txtSound020.Name = "txtSound020"
        Me.txtSound020.Size = New System.Drawing.Size(93, 19)
        Me.txtSound020.TabIndex = 133
        Me.txtSound010.Location = New System.Drawing.Point(27, 184)
        Me.txtSound010.Name = "txtSound010"
        Me.txtSound010.Size = New System.Drawing.Size(93, 19)
        Me.txtSound010.TabIndex = 123
        Me.txtSound019.Location = New System.Drawing.Point(27, 355)
        Me.txtSound019.Name = "txtSound019"
        Me.txtSound019.Size = New System.Drawing.Size(93, 19)
        Me.txtSound019.TabIndex = 132
        Me.txtSound009.Location = New System.Drawing.Point(27, 165)
        Me.txtSound009.Name = "txtSound009"
        Me.txtSound009.Size = New System.Drawing.Size(93, 19)
        Me.txtSound009.TabIndex = 122
        Me.txtSound018.Location = New System.Drawing.Point(27, 336)
        Me.txtSound018.Name = "txtSound018"
        Me.txtSound018.Size = New System.Drawing.Size(93, 19)
        Me.txtSound018.TabIndex = 131
        Me.txtSound008.Location = New System.Drawing.Point(27, 146)
        Me.txtSound008.Name = "txtSound008"
        Me.txtSound008.Size = New System.Drawing.Size(93, 19)
        Me.txtSound008.TabIndex = 121
        Me.txtSound017.Location = New System.Drawing.Point(27, 317)
        Me.txtSound017.Name = "txtSound017"
        Me.txtSound017.Size = New System.Drawing.Size(93, 19)
        Me.txtSound017.TabIndex = 130
        Me.txtSound007.Location = New System.Drawing.Point(27, 127)
        Me.txtSound007.Name = "txtSound007"
        Me.txtSound007.Size = New System.Drawing.Size(93, 19)
        Me.txtSound007.TabIndex = 120
        Me.txtSound016.Location = New System.Drawing.Point(27, 298)
        Me.txtSound016.Name = "txtSound016"
        Me.txtSound016.Size = New System.Drawing.Size(93, 19)
        Me.txtSound016.TabIndex = 129
        Me.txtSound006.Location = New System.Drawing.Point(27, 108)
        Me.txtSound006.Name = "txtSound006"
        Me.txtSound006.Size = New System.Drawing.Size(93, 19)
        Me.txtSound006.TabIndex = 119
        Me.txtSound015.Location = New System.Drawing.Point(27, 279)
        Me.txtSound015.Name = "txtSound015"
        Me.txtSound015.Size = New System.Drawing.Size(93, 19)
        Me.txtSound015.TabIndex = 128
        Me.txtSound025.Location = New System.Drawing.Point(27, 469)
        Me.txtSound025.Name = "txtSound025"
        Me.txtSound025.Size = New System.Drawing.Size(93, 19)
        Me.txtSound025.TabIndex = 138
        Me.txtSound005.Location = New System.Drawing.Point(27, 89)
        Me.txtSound005.Name = "txtSound005"
        Me.txtSound005.Size = New System.Drawing.Size(93, 19)
        Me.txtSound005.TabIndex = 118
        Me.txtSound014.Location = New System.Drawing.Point(27, 260)
        Me.txtSound014.Name = "txtSound014"
        Me.txtSound014.Size = New System.Drawing.Size(93, 19)
        Me.txtSound014.TabIndex = 127
        Me.txtSound024.Location = New System.Drawing.Point(27, 450)
        Me.txtSound024.Name = "txtSound024"
        Me.txtSound024.Size = New System.Drawing.Size(93, 19)
        Me.txtSound024.TabIndex = 137
        Me.txtSound001.Location = New System.Drawing.Point(27, 13)
        Me.txtSound001.Name = "txtSound001"
        Me.txtSound001.Size = New System.Drawing.Size(93, 19)
        Me.txtSound001.TabIndex = 0
        Me.txtSound013.Location = New System.Drawing.Point(27, 241)
        Me.txtSound013.Name = "txtSound013"
        Me.txtSound013.Size = New System.Drawing.Size(93, 19)
        Me.txtSound013.TabIndex = 126
        Me.txtSound023.Location = New System.Drawing.Point(27, 431)
        Me.txtSound023.Name = "txtSound023"
        Me.txtSound023.Size = New System.Drawing.Size(93, 19)
        Me.txtSound023.TabIndex = 136
        Me.txtSound004.Location = New System.Drawing.Point(27, 70)
        Me.txtSound004.Name = "txtSound004"
        Me.txtSound004.Size = New System.Drawing.Size(93, 19)
        Me.txtSound004.TabIndex = 117
        Me.txtSound012.Location = New System.Drawing.Point(27, 222)
        Me.txtSound012.Name = "txtSound012"
        Me.txtSound012.Size = New System.Drawing.Size(93, 19)
        Me.txtSound012.TabIndex = 125
        Me.txtSound022.Location = New System.Drawing.Point(27, 412)
        Me.txtSound022.Name = "txtSound022"
        Me.txtSound022.Size = New System.Drawing.Size(93, 19)
        Me.txtSound022.TabIndex = 135
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 12)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "001"
        Me.txtSound011.Location = New System.Drawing.Point(27, 203)
        Me.txtSound011.Name = "txtSound011"
        Me.txtSound011.Size = New System.Drawing.Size(93, 19)
        Me.txtSound011.TabIndex = 124
        Me.txtSound021.Location = New System.Drawing.Point(27, 393)
        Me.txtSound021.Name = "txtSound021"
        Me.txtSound021.Size = New System.Drawing.Size(93, 19)
        Me.txtSound021.TabIndex = 134
        Me.txtSound003.Location = New System.Drawing.Point(27, 51)
        Me.txtSound003.Name = "txtSound003"
        Me.txtSound003.Size = New System.Drawing.Size(93, 19)
        Me.txtSound003.TabIndex = 116
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 206)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 12)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "011"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 225)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 12)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "012"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 396)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(23, 12)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "021"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 12)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "002"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 415)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 12)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "022"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 244)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 12)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "013"
        Me.txtSound002.Location = New System.Drawing.Point(27, 32)
        Me.txtSound002.Name = "txtSound002"
        Me.txtSound002.Size = New System.Drawing.Size(93, 19)
        Me.txtSound002.TabIndex = 115
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 434)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(23, 12)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "023"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 263)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 12)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "014"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 54)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 12)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "003"
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 453)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(23, 12)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "024"
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 282)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 12)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "015"
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 12)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "004"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 472)
        Me.Label25.Name = "Label25"
    End Sub

End Class
