Imports StringProtection.StringTable
Partial Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()

        '
        'TextBox46
        '
        Me.TextBox46.Size = New System.Drawing.Size(144, 18)
        Me.TextBox46.TabIndex = 442
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox45.Font = New System.Drawing.Font(DecodeString(621400), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.ForeColor = System.Drawing.Color.Black
        Me.TextBox45.Location = New System.Drawing.Point(690, 555)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.MaxLength = 20
        Me.TextBox45.Name = DecodeString(621444)
        Me.TextBox45.Size = New System.Drawing.Size(128, 18)
        Me.TextBox45.TabIndex = 441
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox44.Font = New System.Drawing.Font(DecodeString(621466), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.Color.Black
        Me.TextBox44.Location = New System.Drawing.Point(221, 572)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.MaxLength = 20
        Me.TextBox44.Name = DecodeString(621510)
        Me.TextBox44.Size = New System.Drawing.Size(375, 18)
        Me.TextBox44.TabIndex = 440
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox43.Font = New System.Drawing.Font(DecodeString(621532), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.Color.Black
        Me.TextBox43.Location = New System.Drawing.Point(221, 555)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.MaxLength = 20
        Me.TextBox43.Name = DecodeString(621576)
        Me.TextBox43.Size = New System.Drawing.Size(375, 18)
        Me.TextBox43.TabIndex = 439
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox42.Font = New System.Drawing.Font(DecodeString(621598), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.Color.Black
        Me.TextBox42.Location = New System.Drawing.Point(632, 474)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.MaxLength = 20
        Me.TextBox42.Name = DecodeString(621642)
        Me.TextBox42.Size = New System.Drawing.Size(87, 18)
        Me.TextBox42.TabIndex = 438
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox41.Font = New System.Drawing.Font(DecodeString(621664), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.Black
        Me.TextBox41.Location = New System.Drawing.Point(272, 500)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.MaxLength = 20
        Me.TextBox41.Name = DecodeString(621708)
        Me.TextBox41.Size = New System.Drawing.Size(546, 18)
        Me.TextBox41.TabIndex = 437
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox40.Font = New System.Drawing.Font(DecodeString(621730), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.ForeColor = System.Drawing.Color.Black
        Me.TextBox40.Location = New System.Drawing.Point(781, 395)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.MaxLength = 20
        Me.TextBox40.Name = DecodeString(621774)
        Me.TextBox40.Size = New System.Drawing.Size(18, 18)
        Me.TextBox40.TabIndex = 436
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox39.Font = New System.Drawing.Font(DecodeString(621796), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.ForeColor = System.Drawing.Color.Black
        Me.TextBox39.Location = New System.Drawing.Point(761, 395)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.MaxLength = 20
        Me.TextBox39.Name = DecodeString(621840)
        Me.TextBox39.Size = New System.Drawing.Size(18, 18)
        Me.TextBox39.TabIndex = 435
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox38.Font = New System.Drawing.Font(DecodeString(621862), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.ForeColor = System.Drawing.Color.Black
        Me.TextBox38.Location = New System.Drawing.Point(741, 395)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.MaxLength = 20
        Me.TextBox38.Name = DecodeString(621906)
        Me.TextBox38.Size = New System.Drawing.Size(18, 18)
        Me.TextBox38.TabIndex = 434
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox37.Font = New System.Drawing.Font(DecodeString(621928), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.ForeColor = System.Drawing.Color.Black
        Me.TextBox37.Location = New System.Drawing.Point(721, 395)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.MaxLength = 20
        Me.TextBox37.Name = DecodeString(621972)
        Me.TextBox37.Size = New System.Drawing.Size(18, 18)
        Me.TextBox37.TabIndex = 433
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox36.Font = New System.Drawing.Font(DecodeString(621994), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.ForeColor = System.Drawing.Color.Black
        Me.TextBox36.Location = New System.Drawing.Point(701, 395)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.MaxLength = 20
        Me.TextBox36.Name = DecodeString(622038)
        Me.TextBox36.Size = New System.Drawing.Size(18, 18)
        Me.TextBox36.TabIndex = 432
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox35.Font = New System.Drawing.Font(DecodeString(622060), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.ForeColor = System.Drawing.Color.Black
        Me.TextBox35.Location = New System.Drawing.Point(440, 395)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.MaxLength = 20
        Me.TextBox35.Name = DecodeString(622104)
        Me.TextBox35.Size = New System.Drawing.Size(144, 18)
        Me.TextBox35.TabIndex = 431
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox34.Font = New System.Drawing.Font(DecodeString(622126), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(200, 395)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.MaxLength = 20
        Me.TextBox34.Name = DecodeString(622170)
        Me.TextBox34.Size = New System.Drawing.Size(200, 18)
        Me.TextBox34.TabIndex = 430
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox8.Location = New System.Drawing.Point(662, 525)
        Me.CheckBox8.Name = DecodeString(622192)
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 429
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox7.Location = New System.Drawing.Point(764, 352)
        Me.CheckBox7.Name = DecodeString(622214)
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 428
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox6.Location = New System.Drawing.Point(608, 352)
        Me.CheckBox6.Name = DecodeString(622236)
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 427
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'C1PictureBox3
        '
        Me.C1PictureBox3.BackgroundImage = My.Resources.Resources._21_f943_3
        Me.C1PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox3.Name = DecodeString(622258)
        Me.C1PictureBox3.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox3.TabIndex = 402
        Me.C1PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = DecodeString(622288)
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(860, 660)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = DecodeString(622308)
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.TextBox154)
        Me.Panel4.Controls.Add(Me.TextBox155)
        Me.Panel4.Controls.Add(Me.TextBox156)
        Me.Panel4.Controls.Add(Me.TextBox157)
        Me.Panel4.Controls.Add(Me.TextBox158)
        Me.Panel4.Controls.Add(Me.TextBox159)
        Me.Panel4.Controls.Add(Me.TextBox160)
        Me.Panel4.Controls.Add(Me.TextBox153)
        Me.Panel4.Controls.Add(Me.C1PictureBox4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = DecodeString(622326)
        Me.Panel4.Size = New System.Drawing.Size(854, 654)
        Me.Panel4.TabIndex = 0
        '
        'TextBox154
        '
        Me.TextBox154.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox154.Enabled = False
        Me.TextBox154.Font = New System.Drawing.Font(DecodeString(622342), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox154.ForeColor = System.Drawing.Color.Black
        Me.TextBox154.Location = New System.Drawing.Point(677, 982)
        Me.TextBox154.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox154.MaxLength = 0
        Me.TextBox154.Name = DecodeString(622386)
        Me.TextBox154.Size = New System.Drawing.Size(102, 21)
        Me.TextBox154.TabIndex = 410
        '
        'TextBox155
        '
        Me.TextBox155.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox155.Enabled = False
        Me.TextBox155.Font = New System.Drawing.Font(DecodeString(622410), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox155.ForeColor = System.Drawing.Color.Black
        Me.TextBox155.Location = New System.Drawing.Point(615, 981)
        Me.TextBox155.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox155.MaxLength = 2
        Me.TextBox155.Name = DecodeString(622454)
        Me.TextBox155.Size = New System.Drawing.Size(54, 21)
        Me.TextBox155.TabIndex = 409
        '
        'TextBox156
        '
        Me.TextBox156.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox156.Enabled = False
        Me.TextBox156.Font = New System.Drawing.Font(DecodeString(622478), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox156.ForeColor = System.Drawing.Color.Black
        Me.TextBox156.Location = New System.Drawing.Point(385, 981)
        Me.TextBox156.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox156.MaxLength = 0
        Me.TextBox156.Name = DecodeString(622522)
        Me.TextBox156.Size = New System.Drawing.Size(222, 21)
        Me.TextBox156.TabIndex = 408
        '
        'TextBox157
        '
        Me.TextBox157.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox157.Enabled = False
        Me.TextBox157.Font = New System.Drawing.Font(DecodeString(622546), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox157.ForeColor = System.Drawing.Color.Black
        Me.TextBox157.Location = New System.Drawing.Point(385, 960)
        Me.TextBox157.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox157.MaxLength = 0
        Me.TextBox157.Name = DecodeString(622590)
        Me.TextBox157.Size = New System.Drawing.Size(394, 21)
        Me.TextBox157.TabIndex = 407
        '
        'TextBox158
        '
        Me.TextBox158.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox158.Enabled = False
        Me.TextBox158.Font = New System.Drawing.Font(DecodeString(622614), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox158.ForeColor = System.Drawing.Color.Black
        Me.TextBox158.Location = New System.Drawing.Point(385, 939)
        Me.TextBox158.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox158.MaxLength = 0
        Me.TextBox158.Name = DecodeString(622658)
        Me.TextBox158.Size = New System.Drawing.Size(394, 21)
        Me.TextBox158.TabIndex = 406
        '
        'TextBox159
        '
        Me.TextBox159.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox159.Enabled = False
        Me.TextBox159.Font = New System.Drawing.Font(DecodeString(622682), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox159.ForeColor = System.Drawing.Color.Black
        Me.TextBox159.Location = New System.Drawing.Point(385, 918)
        Me.TextBox159.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox159.MaxLength = 0
        Me.TextBox159.Name = DecodeString(622726)
        Me.TextBox159.Size = New System.Drawing.Size(394, 21)
        Me.TextBox159.TabIndex = 405
        '
        'TextBox160
        '
        Me.TextBox160.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox160.Enabled = False
        Me.TextBox160.Font = New System.Drawing.Font(DecodeString(622750), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox160.ForeColor = System.Drawing.Color.Black
        Me.TextBox160.Location = New System.Drawing.Point(50, 871)
        Me.TextBox160.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox160.MaxLength = 0
        Me.TextBox160.Name = DecodeString(622794)
        Me.TextBox160.Size = New System.Drawing.Size(211, 21)
        Me.TextBox160.TabIndex = 404
        '
        'TextBox153
        '
        Me.TextBox153.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox153.Enabled = False
        Me.TextBox153.Font = New System.Drawing.Font(DecodeString(622818), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox153.ForeColor = System.Drawing.Color.Black
        Me.TextBox153.Location = New System.Drawing.Point(618, 871)
        Me.TextBox153.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox153.MaxLength = 0
        Me.TextBox153.Name = DecodeString(622862)
        Me.TextBox153.Size = New System.Drawing.Size(176, 21)
        Me.TextBox153.TabIndex = 403
        Me.TextBox153.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1PictureBox4
        '
        Me.C1PictureBox4.BackgroundImage = My.Resources.Resources._21_f943_v
        Me.C1PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox4.Name = DecodeString(622886)
        Me.C1PictureBox4.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox4.TabIndex = 4
        Me.C1PictureBox4.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = DecodeString(622916)
        Me.TabPage5.Size = New System.Drawing.Size(860, 660)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = DecodeString(622936)
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.Controls.Add(Me.TextBox433)
        Me.Panel5.Controls.Add(Me.TextBox432)
        Me.Panel5.Controls.Add(Me.TextBox431)
        Me.Panel5.Controls.Add(Me.TextBox430)
        Me.Panel5.Controls.Add(Me.TextBox429)
        Me.Panel5.Controls.Add(Me.TextBox428)
        Me.Panel5.Controls.Add(Me.TextBox229)
        Me.Panel5.Controls.Add(Me.TextBox230)
        Me.Panel5.Controls.Add(Me.TextBox231)
        Me.Panel5.Controls.Add(Me.TextBox232)
        Me.Panel5.Controls.Add(Me.TextBox233)
        Me.Panel5.Controls.Add(Me.TextBox234)
        Me.Panel5.Controls.Add(Me.TextBox235)
        Me.Panel5.Controls.Add(Me.TextBox236)
        Me.Panel5.Controls.Add(Me.TextBox237)
        Me.Panel5.Controls.Add(Me.TextBox238)
        Me.Panel5.Controls.Add(Me.TextBox239)
        Me.Panel5.Controls.Add(Me.TextBox240)
        Me.Panel5.Controls.Add(Me.TextBox241)
        Me.Panel5.Controls.Add(Me.TextBox242)
        Me.Panel5.Controls.Add(Me.TextBox243)
        Me.Panel5.Controls.Add(Me.TextBox214)
        Me.Panel5.Controls.Add(Me.TextBox215)
        Me.Panel5.Controls.Add(Me.TextBox216)
        Me.Panel5.Controls.Add(Me.TextBox217)
        Me.Panel5.Controls.Add(Me.TextBox218)
        Me.Panel5.Controls.Add(Me.TextBox219)
        Me.Panel5.Controls.Add(Me.TextBox220)
        Me.Panel5.Controls.Add(Me.TextBox221)
        Me.Panel5.Controls.Add(Me.TextBox222)
        Me.Panel5.Controls.Add(Me.TextBox223)
        Me.Panel5.Controls.Add(Me.TextBox224)
        Me.Panel5.Controls.Add(Me.TextBox225)
        Me.Panel5.Controls.Add(Me.TextBox226)
        Me.Panel5.Controls.Add(Me.TextBox227)
        Me.Panel5.Controls.Add(Me.TextBox228)
        Me.Panel5.Controls.Add(Me.TextBox198)
        Me.Panel5.Controls.Add(Me.TextBox199)
        Me.Panel5.Controls.Add(Me.TextBox200)
        Me.Panel5.Controls.Add(Me.TextBox201)
        Me.Panel5.Controls.Add(Me.TextBox202)
        Me.Panel5.Controls.Add(Me.TextBox203)
        Me.Panel5.Controls.Add(Me.TextBox204)
        Me.Panel5.Controls.Add(Me.TextBox205)
        Me.Panel5.Controls.Add(Me.TextBox206)
        Me.Panel5.Controls.Add(Me.TextBox207)
        Me.Panel5.Controls.Add(Me.TextBox208)
        Me.Panel5.Controls.Add(Me.TextBox209)
        Me.Panel5.Controls.Add(Me.TextBox210)
        Me.Panel5.Controls.Add(Me.TextBox211)
        Me.Panel5.Controls.Add(Me.TextBox212)
        Me.Panel5.Controls.Add(Me.TextBox213)
        Me.Panel5.Controls.Add(Me.TextBox183)
        Me.Panel5.Controls.Add(Me.TextBox184)
        Me.Panel5.Controls.Add(Me.TextBox185)
        Me.Panel5.Controls.Add(Me.TextBox186)
        Me.Panel5.Controls.Add(Me.TextBox187)
        Me.Panel5.Controls.Add(Me.TextBox188)
        Me.Panel5.Controls.Add(Me.TextBox189)
        Me.Panel5.Controls.Add(Me.TextBox190)
        Me.Panel5.Controls.Add(Me.TextBox191)
        Me.Panel5.Controls.Add(Me.TextBox192)
        Me.Panel5.Controls.Add(Me.TextBox193)
        Me.Panel5.Controls.Add(Me.TextBox194)
        Me.Panel5.Controls.Add(Me.TextBox195)
        Me.Panel5.Controls.Add(Me.TextBox196)
        Me.Panel5.Controls.Add(Me.TextBox197)
        Me.Panel5.Controls.Add(Me.TextBox168)
        Me.Panel5.Controls.Add(Me.TextBox169)
        Me.Panel5.Controls.Add(Me.TextBox170)
        Me.Panel5.Controls.Add(Me.TextBox171)
        Me.Panel5.Controls.Add(Me.TextBox172)
        Me.Panel5.Controls.Add(Me.TextBox173)
        Me.Panel5.Controls.Add(Me.TextBox174)
        Me.Panel5.Controls.Add(Me.TextBox175)
        Me.Panel5.Controls.Add(Me.TextBox176)
        Me.Panel5.Controls.Add(Me.TextBox177)
        Me.Panel5.Controls.Add(Me.TextBox178)
        Me.Panel5.Controls.Add(Me.TextBox179)
        Me.Panel5.Controls.Add(Me.TextBox180)
        Me.Panel5.Controls.Add(Me.TextBox181)
        Me.Panel5.Controls.Add(Me.TextBox182)
        Me.Panel5.Controls.Add(Me.TextBox145)
        Me.Panel5.Controls.Add(Me.TextBox146)
        Me.Panel5.Controls.Add(Me.TextBox147)
        Me.Panel5.Controls.Add(Me.TextBox148)
        Me.Panel5.Controls.Add(Me.TextBox149)
        Me.Panel5.Controls.Add(Me.TextBox150)
        Me.Panel5.Controls.Add(Me.TextBox151)
        Me.Panel5.Controls.Add(Me.TextBox152)
        Me.Panel5.Controls.Add(Me.TextBox161)
        Me.Panel5.Controls.Add(Me.TextBox162)
        Me.Panel5.Controls.Add(Me.TextBox163)
        Me.Panel5.Controls.Add(Me.TextBox164)
        Me.Panel5.Controls.Add(Me.TextBox165)
        Me.Panel5.Controls.Add(Me.TextBox166)
        Me.Panel5.Controls.Add(Me.TextBox167)
        Me.Panel5.Controls.Add(Me.TextBox129)
        Me.Panel5.Controls.Add(Me.TextBox130)
        Me.Panel5.Controls.Add(Me.TextBox131)
        Me.Panel5.Controls.Add(Me.TextBox132)
        Me.Panel5.Controls.Add(Me.TextBox133)
        Me.Panel5.Controls.Add(Me.TextBox134)
        Me.Panel5.Controls.Add(Me.TextBox135)
        Me.Panel5.Controls.Add(Me.TextBox136)
        Me.Panel5.Controls.Add(Me.TextBox137)
        Me.Panel5.Controls.Add(Me.TextBox138)
        Me.Panel5.Controls.Add(Me.TextBox139)
        Me.Panel5.Controls.Add(Me.TextBox140)
        Me.Panel5.Controls.Add(Me.TextBox141)
        Me.Panel5.Controls.Add(Me.TextBox142)
        Me.Panel5.Controls.Add(Me.TextBox143)
        Me.Panel5.Controls.Add(Me.TextBox144)
        Me.Panel5.Controls.Add(Me.TextBox114)
        Me.Panel5.Controls.Add(Me.TextBox115)
        Me.Panel5.Controls.Add(Me.TextBox116)
        Me.Panel5.Controls.Add(Me.TextBox117)
        Me.Panel5.Controls.Add(Me.TextBox118)
        Me.Panel5.Controls.Add(Me.TextBox119)
        Me.Panel5.Controls.Add(Me.TextBox120)
        Me.Panel5.Controls.Add(Me.TextBox121)
        Me.Panel5.Controls.Add(Me.TextBox122)
        Me.Panel5.Controls.Add(Me.TextBox123)
        Me.Panel5.Controls.Add(Me.TextBox124)
        Me.Panel5.Controls.Add(Me.TextBox125)
        Me.Panel5.Controls.Add(Me.TextBox126)
        Me.Panel5.Controls.Add(Me.TextBox127)
        Me.Panel5.Controls.Add(Me.TextBox128)
        Me.Panel5.Controls.Add(Me.TextBox100)
        Me.Panel5.Controls.Add(Me.TextBox101)
        Me.Panel5.Controls.Add(Me.TextBox102)
        Me.Panel5.Controls.Add(Me.TextBox103)
        Me.Panel5.Controls.Add(Me.TextBox104)
        Me.Panel5.Controls.Add(Me.TextBox105)
        Me.Panel5.Controls.Add(Me.TextBox106)
        Me.Panel5.Controls.Add(Me.TextBox107)
        Me.Panel5.Controls.Add(Me.TextBox108)
        Me.Panel5.Controls.Add(Me.TextBox109)
        Me.Panel5.Controls.Add(Me.TextBox110)
        Me.Panel5.Controls.Add(Me.TextBox111)
        Me.Panel5.Controls.Add(Me.TextBox112)
        Me.Panel5.Controls.Add(Me.TextBox113)
        Me.Panel5.Controls.Add(Me.TextBox85)
        Me.Panel5.Controls.Add(Me.TextBox86)
        Me.Panel5.Controls.Add(Me.TextBox87)
        Me.Panel5.Controls.Add(Me.TextBox88)
        Me.Panel5.Controls.Add(Me.TextBox89)
        Me.Panel5.Controls.Add(Me.TextBox90)
        Me.Panel5.Controls.Add(Me.TextBox91)
        Me.Panel5.Controls.Add(Me.TextBox92)
        Me.Panel5.Controls.Add(Me.TextBox93)
        Me.Panel5.Controls.Add(Me.TextBox94)
        Me.Panel5.Controls.Add(Me.TextBox95)
        Me.Panel5.Controls.Add(Me.TextBox96)
        Me.Panel5.Controls.Add(Me.TextBox97)
        Me.Panel5.Controls.Add(Me.TextBox98)
        Me.Panel5.Controls.Add(Me.TextBox99)
        Me.Panel5.Controls.Add(Me.TextBox84)
        Me.Panel5.Controls.Add(Me.TextBox69)
        Me.Panel5.Controls.Add(Me.TextBox70)
        Me.Panel5.Controls.Add(Me.TextBox71)
        Me.Panel5.Controls.Add(Me.TextBox72)
        Me.Panel5.Controls.Add(Me.TextBox73)
        Me.Panel5.Controls.Add(Me.TextBox74)
        Me.Panel5.Controls.Add(Me.TextBox75)
        Me.Panel5.Controls.Add(Me.TextBox76)
        Me.Panel5.Controls.Add(Me.TextBox77)
        Me.Panel5.Controls.Add(Me.TextBox78)
        Me.Panel5.Controls.Add(Me.TextBox79)
        Me.Panel5.Controls.Add(Me.TextBox80)
        Me.Panel5.Controls.Add(Me.TextBox81)
        Me.Panel5.Controls.Add(Me.TextBox82)
        Me.Panel5.Controls.Add(Me.TextBox83)
        Me.Panel5.Controls.Add(Me.TextBox68)
        Me.Panel5.Controls.Add(Me.TextBox67)
        Me.Panel5.Controls.Add(Me.TextBox66)
        Me.Panel5.Controls.Add(Me.TextBox65)
        Me.Panel5.Controls.Add(Me.TextBox64)
        Me.Panel5.Controls.Add(Me.TextBox63)
        Me.Panel5.Controls.Add(Me.TextBox62)
        Me.Panel5.Controls.Add(Me.TextBox61)
        Me.Panel5.Controls.Add(Me.TextBox60)
        Me.Panel5.Controls.Add(Me.TextBox59)
        Me.Panel5.Controls.Add(Me.TextBox58)
        Me.Panel5.Controls.Add(Me.TextBox57)
        Me.Panel5.Controls.Add(Me.TextBox56)
        Me.Panel5.Controls.Add(Me.TextBox55)
        Me.Panel5.Controls.Add(Me.TextBox54)
        Me.Panel5.Controls.Add(Me.TextBox53)
        Me.Panel5.Controls.Add(Me.TextBox52)
        Me.Panel5.Controls.Add(Me.TextBox51)
        Me.Panel5.Controls.Add(Me.TextBox50)
        Me.Panel5.Controls.Add(Me.TextBox49)
        Me.Panel5.Controls.Add(Me.TextBox48)
        Me.Panel5.Controls.Add(Me.C1PictureBox5)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = DecodeString(622968)
        Me.Panel5.Size = New System.Drawing.Size(860, 660)
        Me.Panel5.TabIndex = 0
        '
        'TextBox433
        '
        Me.TextBox433.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox433.Enabled = False
        Me.TextBox433.Font = New System.Drawing.Font(DecodeString(622984), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox433.ForeColor = System.Drawing.Color.Black
        Me.TextBox433.Location = New System.Drawing.Point(695, 805)
        Me.TextBox433.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox433.MaxLength = 20
        Me.TextBox433.Name = DecodeString(623028)
        Me.TextBox433.Size = New System.Drawing.Size(111, 17)
        Me.TextBox433.TabIndex = 782
        Me.TextBox433.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox432
        '
        Me.TextBox432.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox432.Enabled = False
        Me.TextBox432.Font = New System.Drawing.Font(DecodeString(623052), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox432.ForeColor = System.Drawing.Color.Black
        Me.TextBox432.Location = New System.Drawing.Point(442, 805)
        Me.TextBox432.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox432.MaxLength = 20
        Me.TextBox432.Name = DecodeString(623096)
        Me.TextBox432.Size = New System.Drawing.Size(111, 17)
        Me.TextBox432.TabIndex = 781
        Me.TextBox432.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox431
        '
        Me.TextBox431.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox431.Enabled = False
        Me.TextBox431.Font = New System.Drawing.Font(DecodeString(623120), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox431.ForeColor = System.Drawing.Color.Black
        Me.TextBox431.Location = New System.Drawing.Point(191, 805)
        Me.TextBox431.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox431.MaxLength = 20
        Me.TextBox431.Name = DecodeString(623164)
        Me.TextBox431.Size = New System.Drawing.Size(111, 17)
        Me.TextBox431.TabIndex = 780
        Me.TextBox431.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox430
        '
        Me.TextBox430.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox430.Enabled = False
        Me.TextBox430.Font = New System.Drawing.Font(DecodeString(623188), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox430.ForeColor = System.Drawing.Color.Black
        Me.TextBox430.Location = New System.Drawing.Point(695, 490)
        Me.TextBox430.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox430.MaxLength = 20
        Me.TextBox430.Name = DecodeString(623232)
        Me.TextBox430.Size = New System.Drawing.Size(111, 17)
        Me.TextBox430.TabIndex = 779
        Me.TextBox430.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox429
        '
        Me.TextBox429.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox429.Enabled = False
        Me.TextBox429.Font = New System.Drawing.Font(DecodeString(623256), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox429.ForeColor = System.Drawing.Color.Black
        Me.TextBox429.Location = New System.Drawing.Point(440, 490)
        Me.TextBox429.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox429.MaxLength = 20
        Me.TextBox429.Name = DecodeString(623300)
        Me.TextBox429.Size = New System.Drawing.Size(111, 17)
        Me.TextBox429.TabIndex = 778
        Me.TextBox429.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox428
        '
        Me.TextBox428.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox428.Enabled = False
        Me.TextBox428.Font = New System.Drawing.Font(DecodeString(623324), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox428.ForeColor = System.Drawing.Color.Black
        Me.TextBox428.Location = New System.Drawing.Point(191, 490)
        Me.TextBox428.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox428.MaxLength = 20
        Me.TextBox428.Name = DecodeString(623368)
        Me.TextBox428.Size = New System.Drawing.Size(111, 17)
        Me.TextBox428.TabIndex = 777
        Me.TextBox428.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox229
        '
        Me.TextBox229.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox229.Enabled = False
        Me.TextBox229.Font = New System.Drawing.Font(DecodeString(623392), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox229.ForeColor = System.Drawing.Color.Black
        Me.TextBox229.Location = New System.Drawing.Point(695, 531)
        Me.TextBox229.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox229.MaxLength = 20
        Me.TextBox229.Name = DecodeString(623436)
        Me.TextBox229.Size = New System.Drawing.Size(111, 17)
        Me.TextBox229.TabIndex = 776
        Me.TextBox229.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox230
        '
        Me.TextBox230.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox230.Enabled = False
        Me.TextBox230.Font = New System.Drawing.Font(DecodeString(623460), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox230.ForeColor = System.Drawing.Color.Black
        Me.TextBox230.Location = New System.Drawing.Point(695, 548)
        Me.TextBox230.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox230.MaxLength = 20
        Me.TextBox230.Name = DecodeString(623504)
        Me.TextBox230.Size = New System.Drawing.Size(111, 17)
        Me.TextBox230.TabIndex = 775
        Me.TextBox230.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox231
        '
        Me.TextBox231.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox231.Enabled = False
        Me.TextBox231.Font = New System.Drawing.Font(DecodeString(623528), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox231.ForeColor = System.Drawing.Color.Black
        Me.TextBox231.Location = New System.Drawing.Point(695, 565)
        Me.TextBox231.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox231.MaxLength = 20
        Me.TextBox231.Name = DecodeString(623572)
        Me.TextBox231.Size = New System.Drawing.Size(111, 17)
        Me.TextBox231.TabIndex = 774
        Me.TextBox231.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox232
        '
        Me.TextBox232.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox232.Enabled = False
        Me.TextBox232.Font = New System.Drawing.Font(DecodeString(623596), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox232.ForeColor = System.Drawing.Color.Black
        Me.TextBox232.Location = New System.Drawing.Point(695, 582)
        Me.TextBox232.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox232.MaxLength = 20
        Me.TextBox232.Name = DecodeString(623640)
        Me.TextBox232.Size = New System.Drawing.Size(111, 17)
        Me.TextBox232.TabIndex = 773
        Me.TextBox232.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox233
        '
        Me.TextBox233.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox233.Enabled = False
        Me.TextBox233.Font = New System.Drawing.Font(DecodeString(623664), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox233.ForeColor = System.Drawing.Color.Black
        Me.TextBox233.Location = New System.Drawing.Point(695, 599)
        Me.TextBox233.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox233.MaxLength = 20
        Me.TextBox233.Name = DecodeString(623708)
        Me.TextBox233.Size = New System.Drawing.Size(111, 17)
        Me.TextBox233.TabIndex = 772
        Me.TextBox233.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox234
        '
        Me.TextBox234.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox234.Enabled = False
        Me.TextBox234.Font = New System.Drawing.Font(DecodeString(623732), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox234.ForeColor = System.Drawing.Color.Black
        Me.TextBox234.Location = New System.Drawing.Point(695, 616)
        Me.TextBox234.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox234.MaxLength = 20
        Me.TextBox234.Name = DecodeString(623776)
        Me.TextBox234.Size = New System.Drawing.Size(111, 17)
        Me.TextBox234.TabIndex = 771
        Me.TextBox234.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox235
        '
        Me.TextBox235.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox235.Enabled = False
        Me.TextBox235.Font = New System.Drawing.Font(DecodeString(623800), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox235.ForeColor = System.Drawing.Color.Black
        Me.TextBox235.Location = New System.Drawing.Point(695, 633)
        Me.TextBox235.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox235.MaxLength = 20
        Me.TextBox235.Name = DecodeString(623844)
        Me.TextBox235.Size = New System.Drawing.Size(111, 17)
        Me.TextBox235.TabIndex = 770
        Me.TextBox235.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox236
        '
        Me.TextBox236.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox236.Enabled = False
        Me.TextBox236.Font = New System.Drawing.Font(DecodeString(623868), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox236.ForeColor = System.Drawing.Color.Black
        Me.TextBox236.Location = New System.Drawing.Point(695, 650)
        Me.TextBox236.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox236.MaxLength = 20
        Me.TextBox236.Name = DecodeString(623912)
        Me.TextBox236.Size = New System.Drawing.Size(111, 17)
        Me.TextBox236.TabIndex = 769
        Me.TextBox236.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox237
        '
        Me.TextBox237.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox237.Enabled = False
        Me.TextBox237.Font = New System.Drawing.Font(DecodeString(623936), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox237.ForeColor = System.Drawing.Color.Black
        Me.TextBox237.Location = New System.Drawing.Point(695, 667)
        Me.TextBox237.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox237.MaxLength = 20
        Me.TextBox237.Name = DecodeString(623980)
        Me.TextBox237.Size = New System.Drawing.Size(111, 17)
        Me.TextBox237.TabIndex = 768
        Me.TextBox237.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox238
        '
        Me.TextBox238.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox238.Enabled = False
        Me.TextBox238.Font = New System.Drawing.Font(DecodeString(624004), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox238.ForeColor = System.Drawing.Color.Black
        Me.TextBox238.Location = New System.Drawing.Point(695, 684)
        Me.TextBox238.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox238.MaxLength = 20
        Me.TextBox238.Name = DecodeString(624048)
        Me.TextBox238.Size = New System.Drawing.Size(111, 17)
        Me.TextBox238.TabIndex = 767
        Me.TextBox238.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox239
        '
        Me.TextBox239.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox239.Enabled = False
        Me.TextBox239.Font = New System.Drawing.Font(DecodeString(624072), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox239.ForeColor = System.Drawing.Color.Black
        Me.TextBox239.Location = New System.Drawing.Point(695, 701)
        Me.TextBox239.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox239.MaxLength = 20
        Me.TextBox239.Name = DecodeString(624116)
        Me.TextBox239.Size = New System.Drawing.Size(111, 17)
        Me.TextBox239.TabIndex = 766
        Me.TextBox239.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox240
        '
        Me.TextBox240.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox240.Enabled = False
        Me.TextBox240.Font = New System.Drawing.Font(DecodeString(624140), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox240.ForeColor = System.Drawing.Color.Black
        Me.TextBox240.Location = New System.Drawing.Point(695, 718)
        Me.TextBox240.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox240.MaxLength = 20
        Me.TextBox240.Name = DecodeString(624184)
        Me.TextBox240.Size = New System.Drawing.Size(111, 17)
        Me.TextBox240.TabIndex = 765
        Me.TextBox240.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox241
        '
        Me.TextBox241.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox241.Enabled = False
        Me.TextBox241.Font = New System.Drawing.Font(DecodeString(624208), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox241.ForeColor = System.Drawing.Color.Black
        Me.TextBox241.Location = New System.Drawing.Point(695, 735)
        Me.TextBox241.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox241.MaxLength = 20
        Me.TextBox241.Name = DecodeString(624252)
        Me.TextBox241.Size = New System.Drawing.Size(111, 17)
        Me.TextBox241.TabIndex = 764
        Me.TextBox241.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox242
        '
        Me.TextBox242.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox242.Enabled = False
    End Sub
End Class
