Partial Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'TextBox51
        '
        Me.TextBox51.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox51.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox51.ForeColor = System.Drawing.Color.Black
        Me.TextBox51.Location = New System.Drawing.Point(620, 857)
        Me.TextBox51.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox51.MaxLength = 0
        Me.TextBox51.Name = gFont_Name
        Me.TextBox51.Size = New System.Drawing.Size(126, 21)
        Me.TextBox51.TabIndex = 360
        '
        'TextBox50
        '
        Me.TextBox50.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox50.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox50.ForeColor = System.Drawing.Color.Black
        Me.TextBox50.Location = New System.Drawing.Point(620, 892)
        Me.TextBox50.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox50.MaxLength = 0
        Me.TextBox50.Name = gFont_Name
        Me.TextBox50.Size = New System.Drawing.Size(173, 21)
        Me.TextBox50.TabIndex = 359
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox49.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.ForeColor = System.Drawing.Color.Black
        Me.TextBox49.Location = New System.Drawing.Point(620, 925)
        Me.TextBox49.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox49.MaxLength = 0
        Me.TextBox49.Name = gFont_Name
        Me.TextBox49.Size = New System.Drawing.Size(173, 21)
        Me.TextBox49.TabIndex = 358
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox48.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.ForeColor = System.Drawing.Color.Black
        Me.TextBox48.Location = New System.Drawing.Point(620, 956)
        Me.TextBox48.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox48.MaxLength = 0
        Me.TextBox48.Name = gFont_Name
        Me.TextBox48.Size = New System.Drawing.Size(173, 21)
        Me.TextBox48.TabIndex = 357
        '
        'TextBox47
        '
        Me.TextBox47.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox47.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.ForeColor = System.Drawing.Color.Black
        Me.TextBox47.Location = New System.Drawing.Point(482, 956)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox47.MaxLength = 2
        Me.TextBox47.Name = gFont_Name
        Me.TextBox47.Size = New System.Drawing.Size(52, 21)
        Me.TextBox47.TabIndex = 356
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox46.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.ForeColor = System.Drawing.Color.Black
        Me.TextBox46.Location = New System.Drawing.Point(172, 956)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.MaxLength = 0
        Me.TextBox46.Name = gFont_Name
        Me.TextBox46.Size = New System.Drawing.Size(250, 21)
        Me.TextBox46.TabIndex = 355
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox45.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.ForeColor = System.Drawing.Color.Black
        Me.TextBox45.Location = New System.Drawing.Point(172, 923)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.MaxLength = 0
        Me.TextBox45.Name = gFont_Name
        Me.TextBox45.Size = New System.Drawing.Size(362, 21)
        Me.TextBox45.TabIndex = 354
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox44.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.Color.Black
        Me.TextBox44.Location = New System.Drawing.Point(172, 890)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.MaxLength = 0
        Me.TextBox44.Name = gFont_Name
        Me.TextBox44.Size = New System.Drawing.Size(362, 21)
        Me.TextBox44.TabIndex = 353
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox43.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.Color.Black
        Me.TextBox43.Location = New System.Drawing.Point(171, 824)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.MaxLength = 0
        Me.TextBox43.Name = gFont_Name
        Me.TextBox43.Size = New System.Drawing.Size(362, 21)
        Me.TextBox43.TabIndex = 352
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox42.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.Color.Black
        Me.TextBox42.Location = New System.Drawing.Point(210, 758)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.MaxLength = 0
        Me.TextBox42.Name = gFont_Name
        Me.TextBox42.Size = New System.Drawing.Size(112, 21)
        Me.TextBox42.TabIndex = 351
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox41.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.Black
        Me.TextBox41.Location = New System.Drawing.Point(641, 759)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.MaxLength = 0
        Me.TextBox41.Name = gFont_Name
        Me.TextBox41.Size = New System.Drawing.Size(152, 21)
        Me.TextBox41.TabIndex = 350
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox40.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.ForeColor = System.Drawing.Color.Black
        Me.TextBox40.Location = New System.Drawing.Point(601, 717)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.MaxLength = 0
        Me.TextBox40.Name = gFont_Name
        Me.TextBox40.Size = New System.Drawing.Size(192, 21)
        Me.TextBox40.TabIndex = 349
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox39.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.ForeColor = System.Drawing.Color.Black
        Me.TextBox39.Location = New System.Drawing.Point(601, 685)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.MaxLength = 0
        Me.TextBox39.Name = gFont_Name
        Me.TextBox39.Size = New System.Drawing.Size(192, 21)
        Me.TextBox39.TabIndex = 348
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox38.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.ForeColor = System.Drawing.Color.Black
        Me.TextBox38.Location = New System.Drawing.Point(605, 576)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.MaxLength = 1
        Me.TextBox38.Name = gFont_Name
        Me.TextBox38.Size = New System.Drawing.Size(22, 21)
        Me.TextBox38.TabIndex = 347
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox37.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.ForeColor = System.Drawing.Color.Black
        Me.TextBox37.Location = New System.Drawing.Point(641, 542)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.MaxLength = 0
        Me.TextBox37.Name = gFont_Name
        Me.TextBox37.Size = New System.Drawing.Size(152, 21)
        Me.TextBox37.TabIndex = 346
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox36.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.ForeColor = System.Drawing.Color.Black
        Me.TextBox36.Location = New System.Drawing.Point(360, 542)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.MaxLength = 0
        Me.TextBox36.Name = gFont_Name
        Me.TextBox36.Size = New System.Drawing.Size(244, 21)
        Me.TextBox36.TabIndex = 345
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox35.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.ForeColor = System.Drawing.Color.Black
        Me.TextBox35.Location = New System.Drawing.Point(287, 150)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.MaxLength = 0
        Me.TextBox35.Name = gFont_Name
        Me.TextBox35.Size = New System.Drawing.Size(115, 21)
        Me.TextBox35.TabIndex = 344
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox11.Location = New System.Drawing.Point(764, 801)
        Me.CheckBox11.Name = gFont_Name
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 339
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox10.Location = New System.Drawing.Point(90, 607)
        Me.CheckBox10.Name = gFont_Name
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 338
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox9.Location = New System.Drawing.Point(90, 547)
        Me.CheckBox9.Name = gFont_Name
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 337
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox8.Location = New System.Drawing.Point(670, 184)
        Me.CheckBox8.Name = gFont_Name
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 336
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox7.Location = New System.Drawing.Point(670, 128)
        Me.CheckBox7.Name = gFont_Name
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 335
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox30.Enabled = False
        Me.TextBox30.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.ForeColor = System.Drawing.Color.Black
        Me.TextBox30.Location = New System.Drawing.Point(552, 75)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.MaxLength = 0
        Me.TextBox30.Name = gFont_Name
        Me.TextBox30.Size = New System.Drawing.Size(177, 21)
        Me.TextBox30.TabIndex = 331
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox29.Enabled = False
        Me.TextBox29.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.ForeColor = System.Drawing.Color.Black
        Me.TextBox29.Location = New System.Drawing.Point(50, 75)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.MaxLength = 0
        Me.TextBox29.Name = gFont_Name
        Me.TextBox29.Size = New System.Drawing.Size(354, 21)
        Me.TextBox29.TabIndex = 330
        '
        'C1PictureBox2
        '
        Me.C1PictureBox2.BackgroundImage = My.Resources.Resources.f941_3_22
        Me.C1PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox2.Name = gFont_Name
        Me.C1PictureBox2.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox2.TabIndex = 329
        Me.C1PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = gFont_Name
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(860, 660)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = gFont_Name
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.TextBox179)
        Me.Panel3.Controls.Add(Me.TextBox178)
        Me.Panel3.Controls.Add(Me.TextBox177)
        Me.Panel3.Controls.Add(Me.TextBox169)
        Me.Panel3.Controls.Add(Me.TextBox170)
        Me.Panel3.Controls.Add(Me.TextBox171)
        Me.Panel3.Controls.Add(Me.TextBox172)
        Me.Panel3.Controls.Add(Me.TextBox173)
        Me.Panel3.Controls.Add(Me.TextBox174)
        Me.Panel3.Controls.Add(Me.TextBox175)
        Me.Panel3.Controls.Add(Me.TextBox176)
        Me.Panel3.Controls.Add(Me.RadioButton9)
        Me.Panel3.Controls.Add(Me.RadioButton10)
        Me.Panel3.Controls.Add(Me.RadioButton11)
        Me.Panel3.Controls.Add(Me.RadioButton12)
        Me.Panel3.Controls.Add(Me.TextBox152)
        Me.Panel3.Controls.Add(Me.TextBox151)
        Me.Panel3.Controls.Add(Me.TextBox150)
        Me.Panel3.Controls.Add(Me.TextBox149)
        Me.Panel3.Controls.Add(Me.TextBox148)
        Me.Panel3.Controls.Add(Me.TextBox147)
        Me.Panel3.Controls.Add(Me.TextBox146)
        Me.Panel3.Controls.Add(Me.TextBox145)
        Me.Panel3.Controls.Add(Me.TextBox144)
        Me.Panel3.Controls.Add(Me.TextBox143)
        Me.Panel3.Controls.Add(Me.TextBox142)
        Me.Panel3.Controls.Add(Me.TextBox141)
        Me.Panel3.Controls.Add(Me.TextBox140)
        Me.Panel3.Controls.Add(Me.TextBox139)
        Me.Panel3.Controls.Add(Me.TextBox138)
        Me.Panel3.Controls.Add(Me.TextBox137)
        Me.Panel3.Controls.Add(Me.TextBox136)
        Me.Panel3.Controls.Add(Me.TextBox135)
        Me.Panel3.Controls.Add(Me.TextBox134)
        Me.Panel3.Controls.Add(Me.TextBox133)
        Me.Panel3.Controls.Add(Me.TextBox132)
        Me.Panel3.Controls.Add(Me.TextBox131)
        Me.Panel3.Controls.Add(Me.TextBox130)
        Me.Panel3.Controls.Add(Me.TextBox129)
        Me.Panel3.Controls.Add(Me.TextBox128)
        Me.Panel3.Controls.Add(Me.TextBox127)
        Me.Panel3.Controls.Add(Me.TextBox126)
        Me.Panel3.Controls.Add(Me.TextBox125)
        Me.Panel3.Controls.Add(Me.TextBox124)
        Me.Panel3.Controls.Add(Me.TextBox123)
        Me.Panel3.Controls.Add(Me.TextBox122)
        Me.Panel3.Controls.Add(Me.TextBox121)
        Me.Panel3.Controls.Add(Me.TextBox120)
        Me.Panel3.Controls.Add(Me.TextBox119)
        Me.Panel3.Controls.Add(Me.TextBox118)
        Me.Panel3.Controls.Add(Me.TextBox117)
        Me.Panel3.Controls.Add(Me.TextBox116)
        Me.Panel3.Controls.Add(Me.TextBox115)
        Me.Panel3.Controls.Add(Me.TextBox114)
        Me.Panel3.Controls.Add(Me.TextBox113)
        Me.Panel3.Controls.Add(Me.TextBox112)
        Me.Panel3.Controls.Add(Me.TextBox111)
        Me.Panel3.Controls.Add(Me.TextBox110)
        Me.Panel3.Controls.Add(Me.TextBox109)
        Me.Panel3.Controls.Add(Me.TextBox108)
        Me.Panel3.Controls.Add(Me.TextBox107)
        Me.Panel3.Controls.Add(Me.TextBox106)
        Me.Panel3.Controls.Add(Me.TextBox105)
        Me.Panel3.Controls.Add(Me.TextBox104)
        Me.Panel3.Controls.Add(Me.TextBox103)
        Me.Panel3.Controls.Add(Me.TextBox102)
        Me.Panel3.Controls.Add(Me.TextBox101)
        Me.Panel3.Controls.Add(Me.TextBox100)
        Me.Panel3.Controls.Add(Me.TextBox99)
        Me.Panel3.Controls.Add(Me.TextBox98)
        Me.Panel3.Controls.Add(Me.TextBox97)
        Me.Panel3.Controls.Add(Me.TextBox96)
        Me.Panel3.Controls.Add(Me.TextBox95)
        Me.Panel3.Controls.Add(Me.TextBox94)
        Me.Panel3.Controls.Add(Me.TextBox93)
        Me.Panel3.Controls.Add(Me.TextBox92)
        Me.Panel3.Controls.Add(Me.TextBox91)
        Me.Panel3.Controls.Add(Me.TextBox90)
        Me.Panel3.Controls.Add(Me.TextBox89)
        Me.Panel3.Controls.Add(Me.TextBox88)
        Me.Panel3.Controls.Add(Me.TextBox87)
        Me.Panel3.Controls.Add(Me.TextBox86)
        Me.Panel3.Controls.Add(Me.TextBox85)
        Me.Panel3.Controls.Add(Me.TextBox84)
        Me.Panel3.Controls.Add(Me.TextBox83)
        Me.Panel3.Controls.Add(Me.TextBox82)
        Me.Panel3.Controls.Add(Me.TextBox81)
        Me.Panel3.Controls.Add(Me.TextBox80)
        Me.Panel3.Controls.Add(Me.TextBox79)
        Me.Panel3.Controls.Add(Me.TextBox78)
        Me.Panel3.Controls.Add(Me.TextBox77)
        Me.Panel3.Controls.Add(Me.TextBox76)
        Me.Panel3.Controls.Add(Me.TextBox75)
        Me.Panel3.Controls.Add(Me.TextBox74)
        Me.Panel3.Controls.Add(Me.TextBox73)
        Me.Panel3.Controls.Add(Me.TextBox72)
        Me.Panel3.Controls.Add(Me.TextBox71)
        Me.Panel3.Controls.Add(Me.TextBox70)
        Me.Panel3.Controls.Add(Me.TextBox69)
        Me.Panel3.Controls.Add(Me.TextBox68)
        Me.Panel3.Controls.Add(Me.TextBox67)
        Me.Panel3.Controls.Add(Me.TextBox66)
        Me.Panel3.Controls.Add(Me.TextBox65)
        Me.Panel3.Controls.Add(Me.TextBox64)
        Me.Panel3.Controls.Add(Me.TextBox63)
        Me.Panel3.Controls.Add(Me.TextBox62)
        Me.Panel3.Controls.Add(Me.TextBox61)
        Me.Panel3.Controls.Add(Me.TextBox60)
        Me.Panel3.Controls.Add(Me.TextBox59)
        Me.Panel3.Controls.Add(Me.TextBox58)
        Me.Panel3.Controls.Add(Me.TextBox57)
        Me.Panel3.Controls.Add(Me.TextBox56)
        Me.Panel3.Controls.Add(Me.TextBox55)
        Me.Panel3.Controls.Add(Me.TextBox54)
        Me.Panel3.Controls.Add(Me.TextBox53)
        Me.Panel3.Controls.Add(Me.C1PictureBox3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = gFont_Name
        Me.Panel3.Size = New System.Drawing.Size(854, 654)
        Me.Panel3.TabIndex = 0
        '
        'TextBox179
        '
        Me.TextBox179.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox179.Enabled = False
        Me.TextBox179.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox179.ForeColor = System.Drawing.Color.Black
        Me.TextBox179.Location = New System.Drawing.Point(310, 192)
        Me.TextBox179.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox179.MaxLength = 1
        Me.TextBox179.Name = gFont_Name
        Me.TextBox179.Size = New System.Drawing.Size(23, 21)
        Me.TextBox179.TabIndex = 521
        '
        'TextBox178
        '
        Me.TextBox178.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox178.Enabled = False
        Me.TextBox178.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox178.ForeColor = System.Drawing.Color.Black
        Me.TextBox178.Location = New System.Drawing.Point(275, 192)
        Me.TextBox178.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox178.MaxLength = 1
        Me.TextBox178.Name = gFont_Name
        Me.TextBox178.Size = New System.Drawing.Size(23, 21)
        Me.TextBox178.TabIndex = 520
        '
        'TextBox177
        '
        Me.TextBox177.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox177.Enabled = False
        Me.TextBox177.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox177.ForeColor = System.Drawing.Color.Black
        Me.TextBox177.Location = New System.Drawing.Point(240, 192)
        Me.TextBox177.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox177.MaxLength = 1
        Me.TextBox177.Name = gFont_Name
        Me.TextBox177.Size = New System.Drawing.Size(23, 21)
        Me.TextBox177.TabIndex = 519
        '
        'TextBox169
        '
        Me.TextBox169.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox169.Enabled = False
        Me.TextBox169.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox169.ForeColor = System.Drawing.Color.Black
        Me.TextBox169.Location = New System.Drawing.Point(239, 126)
        Me.TextBox169.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox169.MaxLength = 1
        Me.TextBox169.Name = gFont_Name
        Me.TextBox169.Size = New System.Drawing.Size(23, 21)
        Me.TextBox169.TabIndex = 518
        '
        'TextBox170
        '
        Me.TextBox170.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox170.Enabled = False
        Me.TextBox170.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox170.ForeColor = System.Drawing.Color.Black
        Me.TextBox170.Location = New System.Drawing.Point(294, 126)
        Me.TextBox170.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox170.MaxLength = 1
        Me.TextBox170.Name = gFont_Name
        Me.TextBox170.Size = New System.Drawing.Size(23, 21)
        Me.TextBox170.TabIndex = 517
        '
        'TextBox171
        '
        Me.TextBox171.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox171.Enabled = False
        Me.TextBox171.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox171.ForeColor = System.Drawing.Color.Black
        Me.TextBox171.Location = New System.Drawing.Point(329, 126)
        Me.TextBox171.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox171.MaxLength = 1
        Me.TextBox171.Name = gFont_Name
        Me.TextBox171.Size = New System.Drawing.Size(23, 21)
        Me.TextBox171.TabIndex = 516
        '
        'TextBox172
        '
        Me.TextBox172.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox172.Enabled = False
        Me.TextBox172.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox172.ForeColor = System.Drawing.Color.Black
        Me.TextBox172.Location = New System.Drawing.Point(364, 126)
        Me.TextBox172.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox172.MaxLength = 1
        Me.TextBox172.Name = gFont_Name
        Me.TextBox172.Size = New System.Drawing.Size(23, 21)
        Me.TextBox172.TabIndex = 515
        '
        'TextBox173
        '
        Me.TextBox173.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox173.Enabled = False
        Me.TextBox173.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox173.ForeColor = System.Drawing.Color.Black
        Me.TextBox173.Location = New System.Drawing.Point(399, 126)
        Me.TextBox173.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox173.MaxLength = 1
        Me.TextBox173.Name = gFont_Name
        Me.TextBox173.Size = New System.Drawing.Size(23, 21)
        Me.TextBox173.TabIndex = 514
        '
        'TextBox174
        '
        Me.TextBox174.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox174.Enabled = False
        Me.TextBox174.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox174.ForeColor = System.Drawing.Color.Black
        Me.TextBox174.Location = New System.Drawing.Point(434, 126)
        Me.TextBox174.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox174.MaxLength = 1
        Me.TextBox174.Name = gFont_Name
        Me.TextBox174.Size = New System.Drawing.Size(23, 21)
        Me.TextBox174.TabIndex = 513
        '
        'TextBox175
        '
        Me.TextBox175.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox175.Enabled = False
        Me.TextBox175.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox175.ForeColor = System.Drawing.Color.Black
        Me.TextBox175.Location = New System.Drawing.Point(469, 126)
        Me.TextBox175.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox175.MaxLength = 1
        Me.TextBox175.Name = gFont_Name
        Me.TextBox175.Size = New System.Drawing.Size(23, 21)
        Me.TextBox175.TabIndex = 512
        '
        'TextBox176
        '
        Me.TextBox176.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox176.Enabled = False
        Me.TextBox176.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox176.ForeColor = System.Drawing.Color.Black
        Me.TextBox176.Location = New System.Drawing.Point(504, 126)
        Me.TextBox176.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox176.MaxLength = 1
        Me.TextBox176.Name = gFont_Name
        Me.TextBox176.Size = New System.Drawing.Size(23, 21)
        Me.TextBox176.TabIndex = 511
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton9.Enabled = False
        Me.RadioButton9.Location = New System.Drawing.Point(583, 225)
        Me.RadioButton9.Name = gFont_Name
        Me.RadioButton9.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton9.TabIndex = 510
        Me.RadioButton9.UseVisualStyleBackColor = False
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton10.Enabled = False
        Me.RadioButton10.Location = New System.Drawing.Point(583, 201)
        Me.RadioButton10.Name = gFont_Name
        Me.RadioButton10.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton10.TabIndex = 509
        Me.RadioButton10.UseVisualStyleBackColor = False
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton11.Enabled = False
        Me.RadioButton11.Location = New System.Drawing.Point(583, 177)
        Me.RadioButton11.Name = gFont_Name
        Me.RadioButton11.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton11.TabIndex = 508
        Me.RadioButton11.UseVisualStyleBackColor = False
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Enabled = False
        Me.RadioButton12.Location = New System.Drawing.Point(583, 153)
        Me.RadioButton12.Name = gFont_Name
        Me.RadioButton12.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton12.TabIndex = 507
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.UseVisualStyleBackColor = False
        '
        'TextBox152
        '
        Me.TextBox152.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox152.Enabled = False
        Me.TextBox152.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox152.ForeColor = System.Drawing.Color.Black
        Me.TextBox152.Location = New System.Drawing.Point(633, 1002)
        Me.TextBox152.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox152.MaxLength = 20
        Me.TextBox152.Name = gFont_Name
        Me.TextBox152.Size = New System.Drawing.Size(160, 21)
        Me.TextBox152.TabIndex = 505
        Me.TextBox152.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox151
        '
        Me.TextBox151.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox151.Enabled = False
        Me.TextBox151.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox151.ForeColor = System.Drawing.Color.Black
        Me.TextBox151.Location = New System.Drawing.Point(633, 812)
        Me.TextBox151.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox151.MaxLength = 20
        Me.TextBox151.Name = gFont_Name
        Me.TextBox151.Size = New System.Drawing.Size(160, 21)
        Me.TextBox151.TabIndex = 504
        Me.TextBox151.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox150
        '
        Me.TextBox150.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox150.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox150.ForeColor = System.Drawing.Color.Black
        Me.TextBox150.Location = New System.Drawing.Point(490, 930)
        Me.TextBox150.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox150.MaxLength = 20
        Me.TextBox150.Name = gFont_Name
        Me.TextBox150.Size = New System.Drawing.Size(121, 21)
        Me.TextBox150.TabIndex = 503
        Me.TextBox150.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox149
        '
        Me.TextBox149.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox149.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox149.ForeColor = System.Drawing.Color.Black
        Me.TextBox149.Location = New System.Drawing.Point(490, 905)
        Me.TextBox149.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox149.MaxLength = 20
        Me.TextBox149.Name = gFont_Name
        Me.TextBox149.Size = New System.Drawing.Size(121, 21)
        Me.TextBox149.TabIndex = 502
        Me.TextBox149.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox148
        '
        Me.TextBox148.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox148.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox148.ForeColor = System.Drawing.Color.Black
        Me.TextBox148.Location = New System.Drawing.Point(490, 880)
        Me.TextBox148.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox148.MaxLength = 20
        Me.TextBox148.Name = gFont_Name
        Me.TextBox148.Size = New System.Drawing.Size(121, 21)
        Me.TextBox148.TabIndex = 501
        Me.TextBox148.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox147
        '
        Me.TextBox147.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox147.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox147.ForeColor = System.Drawing.Color.Black
        Me.TextBox147.Location = New System.Drawing.Point(490, 855)
        Me.TextBox147.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox147.MaxLength = 20
        Me.TextBox147.Name = gFont_Name
        Me.TextBox147.Size = New System.Drawing.Size(121, 21)
        Me.TextBox147.TabIndex = 500
        Me.TextBox147.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox146
        '
        Me.TextBox146.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox146.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox146.ForeColor = System.Drawing.Color.Black
        Me.TextBox146.Location = New System.Drawing.Point(490, 830)
        Me.TextBox146.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox146.MaxLength = 20
        Me.TextBox146.Name = gFont_Name
        Me.TextBox146.Size = New System.Drawing.Size(121, 21)
        Me.TextBox146.TabIndex = 499
        Me.TextBox146.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox145
        '
        Me.TextBox145.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox145.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox145.ForeColor = System.Drawing.Color.Black
        Me.TextBox145.Location = New System.Drawing.Point(490, 805)
        Me.TextBox145.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox145.MaxLength = 20
        Me.TextBox145.Name = gFont_Name
        Me.TextBox145.Size = New System.Drawing.Size(121, 21)
        Me.TextBox145.TabIndex = 498
        Me.TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox144
        '
        Me.TextBox144.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox144.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox144.ForeColor = System.Drawing.Color.Black
        Me.TextBox144.Location = New System.Drawing.Point(490, 780)
        Me.TextBox144.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox144.MaxLength = 20
        Me.TextBox144.Name = gFont_Name
        Me.TextBox144.Size = New System.Drawing.Size(121, 21)
        Me.TextBox144.TabIndex = 497
        Me.TextBox144.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox143
        '
        Me.TextBox143.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox143.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox143.ForeColor = System.Drawing.Color.Black
        Me.TextBox143.Location = New System.Drawing.Point(350, 955)
        Me.TextBox143.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox143.MaxLength = 20
        Me.TextBox143.Name = gFont_Name
        Me.TextBox143.Size = New System.Drawing.Size(121, 21)
        Me.TextBox143.TabIndex = 496
        Me.TextBox143.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox142
        '
        Me.TextBox142.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox142.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox142.ForeColor = System.Drawing.Color.Black
        Me.TextBox142.Location = New System.Drawing.Point(350, 930)
        Me.TextBox142.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox142.MaxLength = 20
        Me.TextBox142.Name = gFont_Name
        Me.TextBox142.Size = New System.Drawing.Size(121, 21)
        Me.TextBox142.TabIndex = 495
        Me.TextBox142.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox141
        '
        Me.TextBox141.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox141.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox141.ForeColor = System.Drawing.Color.Black
        Me.TextBox141.Location = New System.Drawing.Point(350, 905)
        Me.TextBox141.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox141.MaxLength = 20
        Me.TextBox141.Name = gFont_Name
        Me.TextBox141.Size = New System.Drawing.Size(121, 21)
        Me.TextBox141.TabIndex = 494
        Me.TextBox141.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox140
        '
        Me.TextBox140.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox140.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox140.ForeColor = System.Drawing.Color.Black
        Me.TextBox140.Location = New System.Drawing.Point(350, 880)
        Me.TextBox140.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox140.MaxLength = 20
        Me.TextBox140.Name = gFont_Name
        Me.TextBox140.Size = New System.Drawing.Size(121, 21)
        Me.TextBox140.TabIndex = 493
        Me.TextBox140.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox139
        '
        Me.TextBox139.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox139.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox139.ForeColor = System.Drawing.Color.Black
        Me.TextBox139.Location = New System.Drawing.Point(350, 855)
        Me.TextBox139.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox139.MaxLength = 20
        Me.TextBox139.Name = gFont_Name
        Me.TextBox139.Size = New System.Drawing.Size(121, 21)
        Me.TextBox139.TabIndex = 492
        Me.TextBox139.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox138
        '
        Me.TextBox138.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox138.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox138.ForeColor = System.Drawing.Color.Black
        Me.TextBox138.Location = New System.Drawing.Point(350, 830)
        Me.TextBox138.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox138.MaxLength = 20
        Me.TextBox138.Name = gFont_Name
        Me.TextBox138.Size = New System.Drawing.Size(121, 21)
        Me.TextBox138.TabIndex = 491
        Me.TextBox138.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox137
        '
        Me.TextBox137.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox137.Font = New System.Drawing.Font(gFont_Name, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox137.ForeColor = System.Drawing.Color.Black
        Me.TextBox137.Location = New System.Drawing.Point(350, 805)
        Me.TextBox137.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox137.MaxLength = 20
        Me.TextBox137.Name = gFont_Name
        Me.TextBox137.Size = New System.Drawing.Size(121, 21)
        Me.TextBox137.TabIndex = 490
    End Sub

End Class
