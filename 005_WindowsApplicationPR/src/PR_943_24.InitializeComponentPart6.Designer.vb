Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        TextBox66.Location = New System.Drawing.Point(71, 419)
        TextBox66.Margin = New System.Windows.Forms.Padding(4)
        TextBox66.MaxLength = 20
        TextBox66.Name = "TextBox66"
        TextBox66.Size = New System.Drawing.Size(101, 17)
        TextBox66.TabIndex = 607
        TextBox66.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox65
        '
        TextBox65.BackColor = System.Drawing.SystemColors.Info
        TextBox65.Enabled = False
        TextBox65.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox65.ForeColor = System.Drawing.Color.Black
        TextBox65.Location = New System.Drawing.Point(71, 402)
        TextBox65.Margin = New System.Windows.Forms.Padding(4)
        TextBox65.MaxLength = 20
        TextBox65.Name = "TextBox65"
        TextBox65.Size = New System.Drawing.Size(101, 17)
        TextBox65.TabIndex = 606
        TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox64
        '
        TextBox64.BackColor = System.Drawing.SystemColors.Info
        TextBox64.Enabled = False
        TextBox64.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox64.ForeColor = System.Drawing.Color.Black
        TextBox64.Location = New System.Drawing.Point(71, 385)
        TextBox64.Margin = New System.Windows.Forms.Padding(4)
        TextBox64.MaxLength = 20
        TextBox64.Name = "TextBox64"
        TextBox64.Size = New System.Drawing.Size(101, 17)
        TextBox64.TabIndex = 605
        TextBox64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox63
        '
        TextBox63.BackColor = System.Drawing.SystemColors.Info
        TextBox63.Enabled = False
        TextBox63.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox63.ForeColor = System.Drawing.Color.Black
        TextBox63.Location = New System.Drawing.Point(71, 368)
        TextBox63.Margin = New System.Windows.Forms.Padding(4)
        TextBox63.MaxLength = 20
        TextBox63.Name = "TextBox63"
        TextBox63.Size = New System.Drawing.Size(101, 17)
        TextBox63.TabIndex = 604
        TextBox63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox62
        '
        TextBox62.BackColor = System.Drawing.SystemColors.Info
        TextBox62.Enabled = False
        TextBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox62.ForeColor = System.Drawing.Color.Black
        TextBox62.Location = New System.Drawing.Point(71, 351)
        TextBox62.Margin = New System.Windows.Forms.Padding(4)
        TextBox62.MaxLength = 20
        TextBox62.Name = "TextBox62"
        TextBox62.Size = New System.Drawing.Size(101, 17)
        TextBox62.TabIndex = 603
        TextBox62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox61
        '
        TextBox61.BackColor = System.Drawing.SystemColors.Info
        TextBox61.Enabled = False
        TextBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox61.ForeColor = System.Drawing.Color.Black
        TextBox61.Location = New System.Drawing.Point(71, 334)
        TextBox61.Margin = New System.Windows.Forms.Padding(4)
        TextBox61.MaxLength = 20
        TextBox61.Name = "TextBox61"
        TextBox61.Size = New System.Drawing.Size(101, 17)
        TextBox61.TabIndex = 602
        TextBox61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox60
        '
        TextBox60.BackColor = System.Drawing.SystemColors.Info
        TextBox60.Enabled = False
        TextBox60.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox60.ForeColor = System.Drawing.Color.Black
        TextBox60.Location = New System.Drawing.Point(71, 317)
        TextBox60.Margin = New System.Windows.Forms.Padding(4)
        TextBox60.MaxLength = 20
        TextBox60.Name = "TextBox60"
        TextBox60.Size = New System.Drawing.Size(101, 17)
        TextBox60.TabIndex = 601
        TextBox60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox59
        '
        TextBox59.BackColor = System.Drawing.SystemColors.Info
        TextBox59.Enabled = False
        TextBox59.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox59.ForeColor = System.Drawing.Color.Black
        TextBox59.Location = New System.Drawing.Point(71, 300)
        TextBox59.Margin = New System.Windows.Forms.Padding(4)
        TextBox59.MaxLength = 20
        TextBox59.Name = "TextBox59"
        TextBox59.Size = New System.Drawing.Size(101, 17)
        TextBox59.TabIndex = 600
        TextBox59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox58
        '
        TextBox58.BackColor = System.Drawing.SystemColors.Info
        TextBox58.Enabled = False
        TextBox58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox58.ForeColor = System.Drawing.Color.Black
        TextBox58.Location = New System.Drawing.Point(71, 283)
        TextBox58.Margin = New System.Windows.Forms.Padding(4)
        TextBox58.MaxLength = 20
        TextBox58.Name = "TextBox58"
        TextBox58.Size = New System.Drawing.Size(101, 17)
        TextBox58.TabIndex = 599
        TextBox58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox57
        '
        TextBox57.BackColor = System.Drawing.SystemColors.Info
        TextBox57.Enabled = False
        TextBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox57.ForeColor = System.Drawing.Color.Black
        TextBox57.Location = New System.Drawing.Point(71, 266)
        TextBox57.Margin = New System.Windows.Forms.Padding(4)
        TextBox57.MaxLength = 20
        TextBox57.Name = "TextBox57"
        TextBox57.Size = New System.Drawing.Size(101, 17)
        TextBox57.TabIndex = 598
        TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox56
        '
        TextBox56.BackColor = System.Drawing.SystemColors.Info
        TextBox56.Enabled = False
        TextBox56.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox56.ForeColor = System.Drawing.Color.Black
        TextBox56.Location = New System.Drawing.Point(71, 249)
        TextBox56.Margin = New System.Windows.Forms.Padding(4)
        TextBox56.MaxLength = 20
        TextBox56.Name = "TextBox56"
        TextBox56.Size = New System.Drawing.Size(101, 17)
        TextBox56.TabIndex = 597
        TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox55
        '
        TextBox55.BackColor = System.Drawing.SystemColors.Info
        TextBox55.Enabled = False
        TextBox55.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox55.ForeColor = System.Drawing.Color.Black
        TextBox55.Location = New System.Drawing.Point(71, 232)
        TextBox55.Margin = New System.Windows.Forms.Padding(4)
        TextBox55.MaxLength = 20
        TextBox55.Name = "TextBox55"
        TextBox55.Size = New System.Drawing.Size(101, 17)
        TextBox55.TabIndex = 596
        TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox54
        '
        TextBox54.BackColor = System.Drawing.SystemColors.Info
        TextBox54.Enabled = False
        TextBox54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox54.ForeColor = System.Drawing.Color.Black
        TextBox54.Location = New System.Drawing.Point(71, 215)
        TextBox54.Margin = New System.Windows.Forms.Padding(4)
        TextBox54.MaxLength = 20
        TextBox54.Name = "TextBox54"
        TextBox54.Size = New System.Drawing.Size(101, 17)
        TextBox54.TabIndex = 595
        TextBox54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox53
        '
        TextBox53.BackColor = System.Drawing.SystemColors.Window
        TextBox53.Enabled = False
        TextBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox53.ForeColor = System.Drawing.Color.Black
        TextBox53.Location = New System.Drawing.Point(761, 84)
        TextBox53.Margin = New System.Windows.Forms.Padding(4)
        TextBox53.MaxLength = 1
        TextBox53.Name = "TextBox53"
        TextBox53.Size = New System.Drawing.Size(21, 18)
        TextBox53.TabIndex = 594
        TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox52
        '
        TextBox52.BackColor = System.Drawing.SystemColors.Window
        TextBox52.Enabled = False
        TextBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox52.ForeColor = System.Drawing.Color.Black
        TextBox52.Location = New System.Drawing.Point(740, 84)
        TextBox52.Margin = New System.Windows.Forms.Padding(4)
        TextBox52.MaxLength = 1
        TextBox52.Name = "TextBox52"
        TextBox52.Size = New System.Drawing.Size(21, 18)
        TextBox52.TabIndex = 593
        TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox51
        '
        TextBox51.BackColor = System.Drawing.SystemColors.Window
        TextBox51.Enabled = False
        TextBox51.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox51.ForeColor = System.Drawing.Color.Black
        TextBox51.Location = New System.Drawing.Point(719, 84)
        TextBox51.Margin = New System.Windows.Forms.Padding(4)
        TextBox51.MaxLength = 1
        TextBox51.Name = "TextBox51"
        TextBox51.Size = New System.Drawing.Size(21, 18)
        TextBox51.TabIndex = 592
        TextBox51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox50
        '
        TextBox50.BackColor = System.Drawing.SystemColors.Window
        TextBox50.Enabled = False
        TextBox50.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox50.ForeColor = System.Drawing.Color.Black
        TextBox50.Location = New System.Drawing.Point(698, 84)
        TextBox50.Margin = New System.Windows.Forms.Padding(4)
        TextBox50.MaxLength = 1
        TextBox50.Name = "TextBox50"
        TextBox50.Size = New System.Drawing.Size(21, 18)
        TextBox50.TabIndex = 591
        TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox49
        '
        TextBox49.BackColor = System.Drawing.SystemColors.Window
        TextBox49.Enabled = False
        TextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox49.ForeColor = System.Drawing.Color.Black
        TextBox49.Location = New System.Drawing.Point(559, 133)
        TextBox49.Margin = New System.Windows.Forms.Padding(4)
        TextBox49.MaxLength = 0
        TextBox49.Name = "TextBox49"
        TextBox49.Size = New System.Drawing.Size(196, 18)
        TextBox49.TabIndex = 590
        '
        'TextBox48
        '
        TextBox48.BackColor = System.Drawing.SystemColors.Window
        TextBox48.Enabled = False
        TextBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox48.ForeColor = System.Drawing.Color.Black
        TextBox48.Location = New System.Drawing.Point(51, 133)
        TextBox48.Margin = New System.Windows.Forms.Padding(4)
        TextBox48.MaxLength = 0
        TextBox48.Name = "TextBox48"
        TextBox48.Size = New System.Drawing.Size(500, 18)
        TextBox48.TabIndex = 589
        '
        'C1PictureBox5
        '
        C1PictureBox5.BackgroundImage = My.Resources.Resources._24_f943a_1
        C1PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        C1PictureBox5.Dock = System.Windows.Forms.DockStyle.Top
        C1PictureBox5.Location = New System.Drawing.Point(0, 0)
        C1PictureBox5.Name = "C1PictureBox5"
        C1PictureBox5.Size = New System.Drawing.Size(843, 1100)
        C1PictureBox5.TabIndex = 6
        C1PictureBox5.TabStop = False
        '
        'TabPage6
        '
        TabPage6.AutoScroll = True
        TabPage6.Controls.Add(Panel6)
        TabPage6.Location = New System.Drawing.Point(4, 24)
        TabPage6.Name = "TabPage6"
        TabPage6.Size = New System.Drawing.Size(860, 660)
        TabPage6.TabIndex = 4
        TabPage6.Text = "CA..."
        TabPage6.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Panel6.AutoScroll = True
        Panel6.Controls.Add(TextBox440)
        Panel6.Controls.Add(TextBox439)
        Panel6.Controls.Add(TextBox438)
        Panel6.Controls.Add(TextBox437)
        Panel6.Controls.Add(TextBox436)
        Panel6.Controls.Add(TextBox435)
        Panel6.Controls.Add(TextBox434)
        Panel6.Controls.Add(TextBox397)
        Panel6.Controls.Add(TextBox413)
        Panel6.Controls.Add(TextBox414)
        Panel6.Controls.Add(TextBox415)
        Panel6.Controls.Add(TextBox416)
        Panel6.Controls.Add(TextBox417)
        Panel6.Controls.Add(TextBox418)
        Panel6.Controls.Add(TextBox419)
        Panel6.Controls.Add(TextBox420)
        Panel6.Controls.Add(TextBox421)
        Panel6.Controls.Add(TextBox422)
        Panel6.Controls.Add(TextBox423)
        Panel6.Controls.Add(TextBox424)
        Panel6.Controls.Add(TextBox425)
        Panel6.Controls.Add(TextBox426)
        Panel6.Controls.Add(TextBox427)
        Panel6.Controls.Add(TextBox398)
        Panel6.Controls.Add(TextBox399)
        Panel6.Controls.Add(TextBox400)
        Panel6.Controls.Add(TextBox401)
        Panel6.Controls.Add(TextBox402)
        Panel6.Controls.Add(TextBox403)
        Panel6.Controls.Add(TextBox404)
        Panel6.Controls.Add(TextBox405)
        Panel6.Controls.Add(TextBox406)
        Panel6.Controls.Add(TextBox407)
        Panel6.Controls.Add(TextBox408)
        Panel6.Controls.Add(TextBox409)
        Panel6.Controls.Add(TextBox410)
        Panel6.Controls.Add(TextBox411)
        Panel6.Controls.Add(TextBox412)
        Panel6.Controls.Add(TextBox382)
        Panel6.Controls.Add(TextBox383)
        Panel6.Controls.Add(TextBox384)
        Panel6.Controls.Add(TextBox385)
        Panel6.Controls.Add(TextBox386)
        Panel6.Controls.Add(TextBox387)
        Panel6.Controls.Add(TextBox388)
        Panel6.Controls.Add(TextBox389)
        Panel6.Controls.Add(TextBox390)
        Panel6.Controls.Add(TextBox391)
        Panel6.Controls.Add(TextBox392)
        Panel6.Controls.Add(TextBox393)
        Panel6.Controls.Add(TextBox394)
        Panel6.Controls.Add(TextBox395)
        Panel6.Controls.Add(TextBox396)
        Panel6.Controls.Add(TextBox367)
        Panel6.Controls.Add(TextBox368)
        Panel6.Controls.Add(TextBox369)
        Panel6.Controls.Add(TextBox370)
        Panel6.Controls.Add(TextBox371)
        Panel6.Controls.Add(TextBox372)
        Panel6.Controls.Add(TextBox373)
        Panel6.Controls.Add(TextBox374)
        Panel6.Controls.Add(TextBox375)
        Panel6.Controls.Add(TextBox376)
        Panel6.Controls.Add(TextBox377)
        Panel6.Controls.Add(TextBox378)
        Panel6.Controls.Add(TextBox379)
        Panel6.Controls.Add(TextBox380)
        Panel6.Controls.Add(TextBox381)
        Panel6.Controls.Add(TextBox351)
        Panel6.Controls.Add(TextBox352)
        Panel6.Controls.Add(TextBox353)
        Panel6.Controls.Add(TextBox354)
        Panel6.Controls.Add(TextBox355)
        Panel6.Controls.Add(TextBox356)
        Panel6.Controls.Add(TextBox357)
        Panel6.Controls.Add(TextBox358)
        Panel6.Controls.Add(TextBox359)
        Panel6.Controls.Add(TextBox360)
        Panel6.Controls.Add(TextBox361)
        Panel6.Controls.Add(TextBox362)
        Panel6.Controls.Add(TextBox363)
        Panel6.Controls.Add(TextBox364)
        Panel6.Controls.Add(TextBox365)
        Panel6.Controls.Add(TextBox366)
        Panel6.Controls.Add(TextBox336)
        Panel6.Controls.Add(TextBox337)
        Panel6.Controls.Add(TextBox338)
        Panel6.Controls.Add(TextBox339)
        Panel6.Controls.Add(TextBox340)
        Panel6.Controls.Add(TextBox341)
        Panel6.Controls.Add(TextBox342)
        Panel6.Controls.Add(TextBox343)
        Panel6.Controls.Add(TextBox344)
        Panel6.Controls.Add(TextBox345)
        Panel6.Controls.Add(TextBox346)
        Panel6.Controls.Add(TextBox347)
        Panel6.Controls.Add(TextBox348)
        Panel6.Controls.Add(TextBox349)
        Panel6.Controls.Add(TextBox350)
        Panel6.Controls.Add(TextBox321)
        Panel6.Controls.Add(TextBox322)
        Panel6.Controls.Add(TextBox323)
        Panel6.Controls.Add(TextBox324)
        Panel6.Controls.Add(TextBox325)
        Panel6.Controls.Add(TextBox326)
        Panel6.Controls.Add(TextBox327)
        Panel6.Controls.Add(TextBox328)
        Panel6.Controls.Add(TextBox329)
        Panel6.Controls.Add(TextBox330)
        Panel6.Controls.Add(TextBox331)
        Panel6.Controls.Add(TextBox332)
        Panel6.Controls.Add(TextBox333)
        Panel6.Controls.Add(TextBox334)
        Panel6.Controls.Add(TextBox335)
        Panel6.Controls.Add(TextBox306)
        Panel6.Controls.Add(TextBox307)
        Panel6.Controls.Add(TextBox308)
        Panel6.Controls.Add(TextBox309)
        Panel6.Controls.Add(TextBox310)
        Panel6.Controls.Add(TextBox311)
        Panel6.Controls.Add(TextBox312)
        Panel6.Controls.Add(TextBox313)
        Panel6.Controls.Add(TextBox314)
        Panel6.Controls.Add(TextBox315)
        Panel6.Controls.Add(TextBox316)
        Panel6.Controls.Add(TextBox317)
        Panel6.Controls.Add(TextBox318)
        Panel6.Controls.Add(TextBox319)
        Panel6.Controls.Add(TextBox320)
        Panel6.Controls.Add(TextBox290)
        Panel6.Controls.Add(TextBox291)
        Panel6.Controls.Add(TextBox292)
        Panel6.Controls.Add(TextBox293)
        Panel6.Controls.Add(TextBox294)
        Panel6.Controls.Add(TextBox295)
        Panel6.Controls.Add(TextBox296)
        Panel6.Controls.Add(TextBox297)
        Panel6.Controls.Add(TextBox298)
        Panel6.Controls.Add(TextBox299)
        Panel6.Controls.Add(TextBox300)
        Panel6.Controls.Add(TextBox301)
        Panel6.Controls.Add(TextBox302)
        Panel6.Controls.Add(TextBox303)
        Panel6.Controls.Add(TextBox304)
        Panel6.Controls.Add(TextBox305)
        Panel6.Controls.Add(TextBox275)
        Panel6.Controls.Add(TextBox276)
        Panel6.Controls.Add(TextBox277)
        Panel6.Controls.Add(TextBox278)
        Panel6.Controls.Add(TextBox279)
        Panel6.Controls.Add(TextBox280)
        Panel6.Controls.Add(TextBox281)
        Panel6.Controls.Add(TextBox282)
        Panel6.Controls.Add(TextBox283)
        Panel6.Controls.Add(TextBox284)
        Panel6.Controls.Add(TextBox285)
        Panel6.Controls.Add(TextBox286)
        Panel6.Controls.Add(TextBox287)
        Panel6.Controls.Add(TextBox288)
        Panel6.Controls.Add(TextBox289)
        Panel6.Controls.Add(TextBox259)
        Panel6.Controls.Add(TextBox260)
        Panel6.Controls.Add(TextBox261)
        Panel6.Controls.Add(TextBox262)
        Panel6.Controls.Add(TextBox263)
        Panel6.Controls.Add(TextBox264)
        Panel6.Controls.Add(TextBox265)
        Panel6.Controls.Add(TextBox266)
        Panel6.Controls.Add(TextBox267)
        Panel6.Controls.Add(TextBox268)
        Panel6.Controls.Add(TextBox269)
        Panel6.Controls.Add(TextBox270)
        Panel6.Controls.Add(TextBox271)
        Panel6.Controls.Add(TextBox272)
        Panel6.Controls.Add(TextBox273)
        Panel6.Controls.Add(TextBox274)
        Panel6.Controls.Add(TextBox244)
        Panel6.Controls.Add(TextBox245)
        Panel6.Controls.Add(TextBox246)
        Panel6.Controls.Add(TextBox247)
        Panel6.Controls.Add(TextBox248)
        Panel6.Controls.Add(TextBox249)
        Panel6.Controls.Add(TextBox250)
        Panel6.Controls.Add(TextBox251)
        Panel6.Controls.Add(TextBox252)
        Panel6.Controls.Add(TextBox253)
        Panel6.Controls.Add(TextBox254)
        Panel6.Controls.Add(TextBox255)
        Panel6.Controls.Add(TextBox256)
        Panel6.Controls.Add(TextBox257)
        Panel6.Controls.Add(TextBox258)
        Panel6.Controls.Add(C1PictureBox6)
        Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Panel6.Location = New System.Drawing.Point(0, 0)
        Panel6.Name = "Panel6"
        Panel6.Size = New System.Drawing.Size(860, 660)
        Panel6.TabIndex = 0
        '
        'TextBox440
        '
        TextBox440.BackColor = System.Drawing.SystemColors.Info
        TextBox440.Enabled = False
        TextBox440.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox440.ForeColor = System.Drawing.Color.Black
        TextBox440.Location = New System.Drawing.Point(570, 683)
        TextBox440.Margin = New System.Windows.Forms.Padding(4)
        TextBox440.MaxLength = 20
        TextBox440.Name = "TextBox440"
        TextBox440.Size = New System.Drawing.Size(111, 17)
        TextBox440.TabIndex = 797
        TextBox440.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox439
        '
        TextBox439.BackColor = System.Drawing.SystemColors.Info
        TextBox439.Enabled = False
        TextBox439.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox439.ForeColor = System.Drawing.Color.Black
        TextBox439.Location = New System.Drawing.Point(690, 670)
        TextBox439.Margin = New System.Windows.Forms.Padding(4)
        TextBox439.MaxLength = 20
        TextBox439.Name = "TextBox439"
        TextBox439.Size = New System.Drawing.Size(111, 17)
        TextBox439.TabIndex = 796
        TextBox439.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox438
        '
        TextBox438.BackColor = System.Drawing.SystemColors.Info
        TextBox438.Enabled = False
        TextBox438.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox438.ForeColor = System.Drawing.Color.Black
        TextBox438.Location = New System.Drawing.Point(439, 670)
        TextBox438.Margin = New System.Windows.Forms.Padding(4)
        TextBox438.MaxLength = 20
        TextBox438.Name = "TextBox438"
        TextBox438.Size = New System.Drawing.Size(111, 17)
        TextBox438.TabIndex = 795
        TextBox438.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox437
        '
        TextBox437.BackColor = System.Drawing.SystemColors.Info
        TextBox437.Enabled = False
        TextBox437.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox437.ForeColor = System.Drawing.Color.Black
        TextBox437.Location = New System.Drawing.Point(190, 670)
        TextBox437.Margin = New System.Windows.Forms.Padding(4)
        TextBox437.MaxLength = 20
        TextBox437.Name = "TextBox437"
        TextBox437.Size = New System.Drawing.Size(111, 17)
        TextBox437.TabIndex = 794
        TextBox437.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox436
        '
        TextBox436.BackColor = System.Drawing.SystemColors.Info
        TextBox436.Enabled = False
        TextBox436.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox436.ForeColor = System.Drawing.Color.Black
        TextBox436.Location = New System.Drawing.Point(690, 353)
        TextBox436.Margin = New System.Windows.Forms.Padding(4)
        TextBox436.MaxLength = 20
        TextBox436.Name = "TextBox436"
        TextBox436.Size = New System.Drawing.Size(111, 17)
        TextBox436.TabIndex = 793
        TextBox436.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox435
        '
        TextBox435.BackColor = System.Drawing.SystemColors.Info
        TextBox435.Enabled = False
        TextBox435.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox435.ForeColor = System.Drawing.Color.Black
        TextBox435.Location = New System.Drawing.Point(439, 353)
        TextBox435.Margin = New System.Windows.Forms.Padding(4)
        TextBox435.MaxLength = 20
        TextBox435.Name = "TextBox435"
        TextBox435.Size = New System.Drawing.Size(111, 17)
        TextBox435.TabIndex = 792
        TextBox435.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox434
        '
        TextBox434.BackColor = System.Drawing.SystemColors.Info
        TextBox434.Enabled = False
        TextBox434.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox434.ForeColor = System.Drawing.Color.Black
        TextBox434.Location = New System.Drawing.Point(190, 353)
        TextBox434.Margin = New System.Windows.Forms.Padding(4)
        TextBox434.MaxLength = 20
        TextBox434.Name = "TextBox434"
        TextBox434.Size = New System.Drawing.Size(111, 17)
        TextBox434.TabIndex = 791
        TextBox434.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox397
        '
        TextBox397.BackColor = System.Drawing.SystemColors.Info
        TextBox397.Enabled = False
        TextBox397.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox397.ForeColor = System.Drawing.Color.Black
        TextBox397.Location = New System.Drawing.Point(570, 396)
        TextBox397.Margin = New System.Windows.Forms.Padding(4)
        TextBox397.MaxLength = 20
        TextBox397.Name = "TextBox397"
        TextBox397.Size = New System.Drawing.Size(101, 17)
        TextBox397.TabIndex = 790
        TextBox397.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox413
        '
        TextBox413.BackColor = System.Drawing.SystemColors.Info
        TextBox413.Enabled = False
        TextBox413.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox413.ForeColor = System.Drawing.Color.Black
        TextBox413.Location = New System.Drawing.Point(690, 413)
        TextBox413.Margin = New System.Windows.Forms.Padding(4)
        TextBox413.MaxLength = 20
        TextBox413.Name = "TextBox413"
        TextBox413.Size = New System.Drawing.Size(111, 17)
        TextBox413.TabIndex = 789
        TextBox413.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox414
        '
        TextBox414.BackColor = System.Drawing.SystemColors.Info
        TextBox414.Enabled = False
        TextBox414.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox414.ForeColor = System.Drawing.Color.Black
        TextBox414.Location = New System.Drawing.Point(690, 430)
        TextBox414.Margin = New System.Windows.Forms.Padding(4)
        TextBox414.MaxLength = 20
        TextBox414.Name = "TextBox414"
        TextBox414.Size = New System.Drawing.Size(111, 17)
        TextBox414.TabIndex = 788
        TextBox414.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox415
        '
        TextBox415.BackColor = System.Drawing.SystemColors.Info
        TextBox415.Enabled = False
        TextBox415.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox415.ForeColor = System.Drawing.Color.Black
        TextBox415.Location = New System.Drawing.Point(690, 447)
        TextBox415.Margin = New System.Windows.Forms.Padding(4)
        TextBox415.MaxLength = 20
        TextBox415.Name = "TextBox415"
        TextBox415.Size = New System.Drawing.Size(111, 17)
        TextBox415.TabIndex = 787
        TextBox415.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox416
        '
        TextBox416.BackColor = System.Drawing.SystemColors.Info
        TextBox416.Enabled = False
        TextBox416.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox416.ForeColor = System.Drawing.Color.Black
        TextBox416.Location = New System.Drawing.Point(690, 464)
        TextBox416.Margin = New System.Windows.Forms.Padding(4)
        TextBox416.MaxLength = 20
        TextBox416.Name = "TextBox416"
        TextBox416.Size = New System.Drawing.Size(111, 17)
        TextBox416.TabIndex = 786
        TextBox416.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox417
        '
        TextBox417.BackColor = System.Drawing.SystemColors.Info
        TextBox417.Enabled = False
        TextBox417.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox417.ForeColor = System.Drawing.Color.Black
        TextBox417.Location = New System.Drawing.Point(690, 481)
        TextBox417.Margin = New System.Windows.Forms.Padding(4)
        TextBox417.MaxLength = 20
        TextBox417.Name = "TextBox417"
        TextBox417.Size = New System.Drawing.Size(111, 17)
        TextBox417.TabIndex = 785
        TextBox417.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox418
        '
        TextBox418.BackColor = System.Drawing.SystemColors.Info
        TextBox418.Enabled = False
        TextBox418.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox418.ForeColor = System.Drawing.Color.Black
        TextBox418.Location = New System.Drawing.Point(690, 498)
        TextBox418.Margin = New System.Windows.Forms.Padding(4)
        TextBox418.MaxLength = 20
        TextBox418.Name = "TextBox418"
        TextBox418.Size = New System.Drawing.Size(111, 17)
        TextBox418.TabIndex = 784
        TextBox418.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox419
        '
        TextBox419.BackColor = System.Drawing.SystemColors.Info
        TextBox419.Enabled = False
        TextBox419.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox419.ForeColor = System.Drawing.Color.Black
        TextBox419.Location = New System.Drawing.Point(690, 515)
        TextBox419.Margin = New System.Windows.Forms.Padding(4)
        TextBox419.MaxLength = 20
        TextBox419.Name = "TextBox419"
        TextBox419.Size = New System.Drawing.Size(111, 17)
        TextBox419.TabIndex = 783
        TextBox419.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox420
        '
        TextBox420.BackColor = System.Drawing.SystemColors.Info
        TextBox420.Enabled = False
        TextBox420.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox420.ForeColor = System.Drawing.Color.Black
        TextBox420.Location = New System.Drawing.Point(690, 532)
        TextBox420.Margin = New System.Windows.Forms.Padding(4)
        TextBox420.MaxLength = 20
        TextBox420.Name = "TextBox420"
        TextBox420.Size = New System.Drawing.Size(111, 17)
        TextBox420.TabIndex = 782
        TextBox420.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox421
        '
        TextBox421.BackColor = System.Drawing.SystemColors.Info
        TextBox421.Enabled = False
        TextBox421.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox421.ForeColor = System.Drawing.Color.Black
        TextBox421.Location = New System.Drawing.Point(690, 549)
        TextBox421.Margin = New System.Windows.Forms.Padding(4)
        TextBox421.MaxLength = 20
        TextBox421.Name = "TextBox421"
        TextBox421.Size = New System.Drawing.Size(111, 17)
        TextBox421.TabIndex = 781
        TextBox421.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox422
        '
        TextBox422.BackColor = System.Drawing.SystemColors.Info
        TextBox422.Enabled = False
        TextBox422.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox422.ForeColor = System.Drawing.Color.Black
        TextBox422.Location = New System.Drawing.Point(690, 566)
        TextBox422.Margin = New System.Windows.Forms.Padding(4)
        TextBox422.MaxLength = 20
        TextBox422.Name = "TextBox422"
        TextBox422.Size = New System.Drawing.Size(111, 17)
        TextBox422.TabIndex = 780
        TextBox422.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox423
        '
        TextBox423.BackColor = System.Drawing.SystemColors.Info
        TextBox423.Enabled = False
        TextBox423.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox423.ForeColor = System.Drawing.Color.Black
        TextBox423.Location = New System.Drawing.Point(690, 583)
        TextBox423.Margin = New System.Windows.Forms.Padding(4)
        TextBox423.MaxLength = 20
        TextBox423.Name = "TextBox423"
        TextBox423.Size = New System.Drawing.Size(111, 17)
        TextBox423.TabIndex = 779
        TextBox423.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox424
        '
        TextBox424.BackColor = System.Drawing.SystemColors.Info
        TextBox424.Enabled = False
        TextBox424.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox424.ForeColor = System.Drawing.Color.Black
        TextBox424.Location = New System.Drawing.Point(690, 600)
        TextBox424.Margin = New System.Windows.Forms.Padding(4)
        TextBox424.MaxLength = 20
        TextBox424.Name = "TextBox424"
        TextBox424.Size = New System.Drawing.Size(111, 17)
        TextBox424.TabIndex = 778
        TextBox424.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox425
        '
        TextBox425.BackColor = System.Drawing.SystemColors.Info
        TextBox425.Enabled = False
        TextBox425.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox425.ForeColor = System.Drawing.Color.Black
        TextBox425.Location = New System.Drawing.Point(690, 617)
        TextBox425.Margin = New System.Windows.Forms.Padding(4)
        TextBox425.MaxLength = 20
        TextBox425.Name = "TextBox425"
        TextBox425.Size = New System.Drawing.Size(111, 17)
        TextBox425.TabIndex = 777
        TextBox425.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox426
        '
        TextBox426.BackColor = System.Drawing.SystemColors.Info
        TextBox426.Enabled = False
        TextBox426.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox426.ForeColor = System.Drawing.Color.Black
        TextBox426.Location = New System.Drawing.Point(690, 634)
        TextBox426.Margin = New System.Windows.Forms.Padding(4)
        TextBox426.MaxLength = 20
        TextBox426.Name = "TextBox426"
        TextBox426.Size = New System.Drawing.Size(111, 17)
        TextBox426.TabIndex = 776
        TextBox426.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox427
        '
        TextBox427.BackColor = System.Drawing.SystemColors.Info
        TextBox427.Enabled = False
        TextBox427.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox427.ForeColor = System.Drawing.Color.Black
        TextBox427.Location = New System.Drawing.Point(690, 651)
        TextBox427.Margin = New System.Windows.Forms.Padding(4)
        TextBox427.MaxLength = 20
        TextBox427.Name = "TextBox427"
        TextBox427.Size = New System.Drawing.Size(111, 17)
        TextBox427.TabIndex = 775
        TextBox427.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox398
        '
        TextBox398.BackColor = System.Drawing.SystemColors.Info
        TextBox398.Enabled = False
        TextBox398.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox398.ForeColor = System.Drawing.Color.Black
        TextBox398.Location = New System.Drawing.Point(570, 413)
        TextBox398.Margin = New System.Windows.Forms.Padding(4)
        TextBox398.MaxLength = 20
        TextBox398.Name = "TextBox398"
        TextBox398.Size = New System.Drawing.Size(101, 17)
        TextBox398.TabIndex = 774
        TextBox398.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    End Sub

End Class
