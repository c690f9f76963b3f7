Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        ' 
        'TextBox46
        ' 
        TextBox46.Margin = New Padding(4)
        TextBox46.MaxLength = 20
        TextBox46.Name = "TextBox46"
        TextBox46.Size = New Size(144, 18)
        TextBox46.TabIndex = 442
        ' 
        'TextBox45
        ' 
        TextBox45.BackColor = SystemColors.Info
        TextBox45.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox45.ForeColor = Color.Black
        TextBox45.Location = New Point(688, 507)
        TextBox45.Margin = New Padding(4)
        TextBox45.MaxLength = 20
        TextBox45.Name = "TextBox45"
        TextBox45.Size = New Size(128, 18)
        TextBox45.TabIndex = 441
        ' 
        'TextBox44
        ' 
        TextBox44.BackColor = SystemColors.Info
        TextBox44.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox44.ForeColor = Color.Black
        TextBox44.Location = New Point(219, 524)
        TextBox44.Margin = New Padding(4)
        TextBox44.MaxLength = 20
        TextBox44.Name = "TextBox44"
        TextBox44.Size = New Size(375, 18)
        TextBox44.TabIndex = 440
        ' 
        'TextBox43
        ' 
        TextBox43.BackColor = SystemColors.Info
        TextBox43.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox43.ForeColor = Color.Black
        TextBox43.Location = New Point(219, 507)
        TextBox43.Margin = New Padding(4)
        TextBox43.MaxLength = 20
        TextBox43.Name = "TextBox43"
        TextBox43.Size = New Size(375, 18)
        TextBox43.TabIndex = 439
        ' 
        'TextBox42
        ' 
        TextBox42.BackColor = SystemColors.Info
        TextBox42.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox42.ForeColor = Color.Black
        TextBox42.Location = New Point(630, 426)
        TextBox42.Margin = New Padding(4)
        TextBox42.MaxLength = 20
        TextBox42.Name = "TextBox42"
        TextBox42.Size = New Size(87, 18)
        TextBox42.TabIndex = 438
        ' 
        'TextBox41
        ' 
        TextBox41.BackColor = SystemColors.Info
        TextBox41.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox41.ForeColor = Color.Black
        TextBox41.Location = New Point(270, 452)
        TextBox41.Margin = New Padding(4)
        TextBox41.MaxLength = 20
        TextBox41.Name = "TextBox41"
        TextBox41.Size = New Size(546, 18)
        TextBox41.TabIndex = 437
        ' 
        'TextBox40
        ' 
        TextBox40.BackColor = SystemColors.Info
        TextBox40.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox40.ForeColor = Color.Black
        TextBox40.Location = New Point(779, 348)
        TextBox40.Margin = New Padding(4)
        TextBox40.MaxLength = 20
        TextBox40.Name = "TextBox40"
        TextBox40.Size = New Size(18, 18)
        TextBox40.TabIndex = 436
        TextBox40.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox39
        ' 
        TextBox39.BackColor = SystemColors.Info
        TextBox39.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox39.ForeColor = Color.Black
        TextBox39.Location = New Point(759, 348)
        TextBox39.Margin = New Padding(4)
        TextBox39.MaxLength = 20
        TextBox39.Name = "TextBox39"
        TextBox39.Size = New Size(18, 18)
        TextBox39.TabIndex = 435
        TextBox39.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox38
        ' 
        TextBox38.BackColor = SystemColors.Info
        TextBox38.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox38.ForeColor = Color.Black
        TextBox38.Location = New Point(739, 348)
        TextBox38.Margin = New Padding(4)
        TextBox38.MaxLength = 20
        TextBox38.Name = "TextBox38"
        TextBox38.Size = New Size(18, 18)
        TextBox38.TabIndex = 434
        TextBox38.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox37
        ' 
        TextBox37.BackColor = SystemColors.Info
        TextBox37.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox37.ForeColor = Color.Black
        TextBox37.Location = New Point(719, 348)
        TextBox37.Margin = New Padding(4)
        TextBox37.MaxLength = 20
        TextBox37.Name = "TextBox37"
        TextBox37.Size = New Size(18, 18)
        TextBox37.TabIndex = 433
        TextBox37.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox36
        ' 
        TextBox36.BackColor = SystemColors.Info
        TextBox36.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox36.ForeColor = Color.Black
        TextBox36.Location = New Point(699, 348)
        TextBox36.Margin = New Padding(4)
        TextBox36.MaxLength = 20
        TextBox36.Name = "TextBox36"
        TextBox36.Size = New Size(18, 18)
        TextBox36.TabIndex = 432
        TextBox36.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox35
        ' 
        TextBox35.BackColor = SystemColors.Info
        TextBox35.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox35.ForeColor = Color.Black
        TextBox35.Location = New Point(438, 348)
        TextBox35.Margin = New Padding(4)
        TextBox35.MaxLength = 20
        TextBox35.Name = "TextBox35"
        TextBox35.Size = New Size(144, 18)
        TextBox35.TabIndex = 431
        ' 
        'TextBox34
        ' 
        TextBox34.BackColor = SystemColors.Info
        TextBox34.Font = New Font("Tahoma", 6.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox34.ForeColor = Color.Black
        TextBox34.Location = New Point(198, 348)
        TextBox34.Margin = New Padding(4)
        TextBox34.MaxLength = 20
        TextBox34.Name = "TextBox34"
        TextBox34.Size = New Size(200, 18)
        TextBox34.TabIndex = 430
        ' 
        'CheckBox8
        ' 
        CheckBox8.AutoSize = True
        CheckBox8.BackColor = SystemColors.Window
        CheckBox8.Location = New Point(660, 477)
        CheckBox8.Name = "CheckBox8"
        CheckBox8.Size = New Size(15, 14)
        CheckBox8.TabIndex = 429
        CheckBox8.UseVisualStyleBackColor = False
        ' 
        'CheckBox7
        ' 
        CheckBox7.AutoSize = True
        CheckBox7.BackColor = SystemColors.Window
        CheckBox7.Location = New Point(764, 301)
        CheckBox7.Name = "CheckBox7"
        CheckBox7.Size = New Size(15, 14)
        CheckBox7.TabIndex = 428
        CheckBox7.UseVisualStyleBackColor = False
        ' 
        'CheckBox6
        ' 
        CheckBox6.AutoSize = True
        CheckBox6.BackColor = SystemColors.Window
        CheckBox6.Location = New Point(609, 301)
        CheckBox6.Name = "CheckBox6"
        CheckBox6.Size = New Size(15, 14)
        CheckBox6.TabIndex = 427
        CheckBox6.UseVisualStyleBackColor = False
        ' 
        'C1PictureBox3
        ' 
        C1PictureBox3.BackgroundImage = My.Resources.Resources._22_f943_3
        C1PictureBox3.BackgroundImageLayout = ImageLayout.None
        C1PictureBox3.Dock = DockStyle.Top
        C1PictureBox3.Location = New Point(0, 0)
        C1PictureBox3.Name = "C1PictureBox3"
        C1PictureBox3.Size = New Size(837, 1100)
        C1PictureBox3.TabIndex = 402
        C1PictureBox3.TabStop = False
        ' 
        'TabPage4
        ' 
        TabPage4.Controls.Add(Panel4)
        TabPage4.Location = New Point(4, 24)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New Padding(3)
        TabPage4.Size = New Size(860, 660)
        TabPage4.TabIndex = 3
        TabPage4.Text = "工種安全檢點 "
        TabPage4.UseVisualStyleBackColor = True
        ' 
        'Panel4
        ' 
        Panel4.AutoScroll = True
        Panel4.Controls.Add(TextBox154)
        Panel4.Controls.Add(TextBox155)
        Panel4.Controls.Add(TextBox156)
        Panel4.Controls.Add(TextBox157)
        Panel4.Controls.Add(TextBox158)
        Panel4.Controls.Add(TextBox159)
        Panel4.Controls.Add(TextBox160)
        Panel4.Controls.Add(TextBox153)
        Panel4.Controls.Add(C1PictureBox4)
        Panel4.Dock = DockStyle.Fill
        Panel4.Location = New Point(3, 3)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(854, 654)
        Panel4.TabIndex = 0
        ' 
        'TextBox154
        ' 
        TextBox154.BackColor = SystemColors.Window
        TextBox154.Enabled = False
        TextBox154.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox154.ForeColor = Color.Black
        TextBox154.Location = New Point(677, 982)
        TextBox154.Margin = New Padding(4)
        TextBox154.MaxLength = 0
        TextBox154.Name = "TextBox154"
        TextBox154.Size = New Size(102, 21)
        TextBox154.TabIndex = 410
        ' 
        'TextBox155
        ' 
        TextBox155.BackColor = SystemColors.Window
        TextBox155.Enabled = False
        TextBox155.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox155.ForeColor = Color.Black
        TextBox155.Location = New Point(615, 981)
        TextBox155.Margin = New Padding(4)
        TextBox155.MaxLength = 2
        TextBox155.Name = "TextBox155"
        TextBox155.Size = New Size(54, 21)
        TextBox155.TabIndex = 409
        ' 
        'TextBox156
        ' 
        TextBox156.BackColor = SystemColors.Window
        TextBox156.Enabled = False
        TextBox156.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox156.ForeColor = Color.Black
        TextBox156.Location = New Point(385, 981)
        TextBox156.Margin = New Padding(4)
        TextBox156.MaxLength = 0
        TextBox156.Name = "TextBox156"
        TextBox156.Size = New Size(222, 21)
        TextBox156.TabIndex = 408
        ' 
        'TextBox157
        ' 
        TextBox157.BackColor = SystemColors.Window
        TextBox157.Enabled = False
        TextBox157.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox157.ForeColor = Color.Black
        TextBox157.Location = New Point(385, 960)
        TextBox157.Margin = New Padding(4)
        TextBox157.MaxLength = 0
        TextBox157.Name = "TextBox157"
        TextBox157.Size = New Size(394, 21)
        TextBox157.TabIndex = 407
        ' 
        'TextBox158
        ' 
        TextBox158.BackColor = SystemColors.Window
        TextBox158.Enabled = False
        TextBox158.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox158.ForeColor = Color.Black
        TextBox158.Location = New Point(385, 939)
        TextBox158.Margin = New Padding(4)
        TextBox158.MaxLength = 0
        TextBox158.Name = "TextBox158"
        TextBox158.Size = New Size(394, 21)
        TextBox158.TabIndex = 406
        ' 
        'TextBox159
        ' 
        TextBox159.BackColor = SystemColors.Window
        TextBox159.Enabled = False
        TextBox159.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox159.ForeColor = Color.Black
        TextBox159.Location = New Point(385, 918)
        TextBox159.Margin = New Padding(4)
        TextBox159.MaxLength = 0
        TextBox159.Name = "TextBox159"
        TextBox159.Size = New Size(394, 21)
        TextBox159.TabIndex = 405
        ' 
        'TextBox160
        ' 
        TextBox160.BackColor = SystemColors.Window
        TextBox160.Enabled = False
        TextBox160.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox160.ForeColor = Color.Black
        TextBox160.Location = New Point(50, 871)
        TextBox160.Margin = New Padding(4)
        TextBox160.MaxLength = 0
        TextBox160.Name = "TextBox160"
        TextBox160.Size = New Size(211, 21)
        TextBox160.TabIndex = 404
        ' 
        'TextBox153
        ' 
        TextBox153.BackColor = SystemColors.Window
        TextBox153.Enabled = False
        TextBox153.Font = New Font("Tahoma", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox153.ForeColor = Color.Black
        TextBox153.Location = New Point(618, 871)
        TextBox153.Margin = New Padding(4)
        TextBox153.MaxLength = 0
        TextBox153.Name = "TextBox153"
        TextBox153.Size = New Size(176, 21)
        TextBox153.TabIndex = 403
        TextBox153.TextAlign = HorizontalAlignment.Right
        ' 
        'C1PictureBox4
        ' 
        C1PictureBox4.BackgroundImage = My.Resources.Resources._22_f943_v
        C1PictureBox4.BackgroundImageLayout = ImageLayout.None
        C1PictureBox4.Dock = DockStyle.Top
        C1PictureBox4.Location = New Point(0, 0)
        C1PictureBox4.Name = "C1PictureBox4"
        C1PictureBox4.Size = New Size(837, 1100)
        C1PictureBox4.TabIndex = 4
        C1PictureBox4.TabStop = False
        ' 
        'TabPage5
        ' 
        TabPage5.Controls.Add(Panel5)
        TabPage5.Location = New Point(4, 24)
        TabPage5.Name = "TabPage5"
        TabPage5.Size = New Size(860, 660)
        TabPage5.TabIndex = 0
        TabPage5.Text = "環保檢點"
        ' 
        'Panel5
        ' 
        Panel5.AutoScroll = True
        Panel5.Controls.Add(TextBox433)
        Panel5.Controls.Add(TextBox432)
        Panel5.Controls.Add(TextBox431)
        Panel5.Controls.Add(TextBox430)
        Panel5.Controls.Add(TextBox429)
        Panel5.Controls.Add(TextBox428)
        Panel5.Controls.Add(TextBox229)
        Panel5.Controls.Add(TextBox230)
        Panel5.Controls.Add(TextBox231)
        Panel5.Controls.Add(TextBox232)
        Panel5.Controls.Add(TextBox233)
        Panel5.Controls.Add(TextBox234)
        Panel5.Controls.Add(TextBox235)
        Panel5.Controls.Add(TextBox236)
        Panel5.Controls.Add(TextBox237)
        Panel5.Controls.Add(TextBox238)
        Panel5.Controls.Add(TextBox239)
        Panel5.Controls.Add(TextBox240)
        Panel5.Controls.Add(TextBox241)
        Panel5.Controls.Add(TextBox242)
        Panel5.Controls.Add(TextBox243)
        Panel5.Controls.Add(TextBox214)
        Panel5.Controls.Add(TextBox215)
        Panel5.Controls.Add(TextBox216)
        Panel5.Controls.Add(TextBox217)
        Panel5.Controls.Add(TextBox218)
        Panel5.Controls.Add(TextBox219)
        Panel5.Controls.Add(TextBox220)
        Panel5.Controls.Add(TextBox221)
        Panel5.Controls.Add(TextBox222)
        Panel5.Controls.Add(TextBox223)
        Panel5.Controls.Add(TextBox224)
        Panel5.Controls.Add(TextBox225)
        Panel5.Controls.Add(TextBox226)
        Panel5.Controls.Add(TextBox227)
        Panel5.Controls.Add(TextBox228)
        Panel5.Controls.Add(TextBox198)
        Panel5.Controls.Add(TextBox199)
        Panel5.Controls.Add(TextBox200)
        Panel5.Controls.Add(TextBox201)
        Panel5.Controls.Add(TextBox202)
        Panel5.Controls.Add(TextBox203)
        Panel5.Controls.Add(TextBox204)
        Panel5.Controls.Add(TextBox205)
        Panel5.Controls.Add(TextBox206)
        Panel5.Controls.Add(TextBox207)
        Panel5.Controls.Add(TextBox208)
        Panel5.Controls.Add(TextBox209)
        Panel5.Controls.Add(TextBox210)
        Panel5.Controls.Add(TextBox211)
        Panel5.Controls.Add(TextBox212)
        Panel5.Controls.Add(TextBox213)
        Panel5.Controls.Add(TextBox183)
        Panel5.Controls.Add(TextBox184)
        Panel5.Controls.Add(TextBox185)
        Panel5.Controls.Add(TextBox186)
        Panel5.Controls.Add(TextBox187)
        Panel5.Controls.Add(TextBox188)
        Panel5.Controls.Add(TextBox189)
        Panel5.Controls.Add(TextBox190)
        Panel5.Controls.Add(TextBox191)
        Panel5.Controls.Add(TextBox192)
        Panel5.Controls.Add(TextBox193)
        Panel5.Controls.Add(TextBox194)
        Panel5.Controls.Add(TextBox195)
        Panel5.Controls.Add(TextBox196)
        Panel5.Controls.Add(TextBox197)
        Panel5.Controls.Add(TextBox168)
        Panel5.Controls.Add(TextBox169)
        Panel5.Controls.Add(TextBox170)
        Panel5.Controls.Add(TextBox171)
        Panel5.Controls.Add(TextBox172)
        Panel5.Controls.Add(TextBox173)
        Panel5.Controls.Add(TextBox174)
        Panel5.Controls.Add(TextBox175)
        Panel5.Controls.Add(TextBox176)
        Panel5.Controls.Add(TextBox177)
        Panel5.Controls.Add(TextBox178)
        Panel5.Controls.Add(TextBox179)
        Panel5.Controls.Add(TextBox180)
        Panel5.Controls.Add(TextBox181)
        Panel5.Controls.Add(TextBox182)
        Panel5.Controls.Add(TextBox145)
        Panel5.Controls.Add(TextBox146)
        Panel5.Controls.Add(TextBox147)
        Panel5.Controls.Add(TextBox148)
        Panel5.Controls.Add(TextBox149)
        Panel5.Controls.Add(TextBox150)
        Panel5.Controls.Add(TextBox151)
        Panel5.Controls.Add(TextBox152)
        Panel5.Controls.Add(TextBox161)
        Panel5.Controls.Add(TextBox162)
        Panel5.Controls.Add(TextBox163)
        Panel5.Controls.Add(TextBox164)
        Panel5.Controls.Add(TextBox165)
        Panel5.Controls.Add(TextBox166)
        Panel5.Controls.Add(TextBox167)
        Panel5.Controls.Add(TextBox129)
        Panel5.Controls.Add(TextBox130)
        Panel5.Controls.Add(TextBox131)
        Panel5.Controls.Add(TextBox132)
        Panel5.Controls.Add(TextBox133)
        Panel5.Controls.Add(TextBox134)
        Panel5.Controls.Add(TextBox135)
        Panel5.Controls.Add(TextBox136)
        Panel5.Controls.Add(TextBox137)
        Panel5.Controls.Add(TextBox138)
        Panel5.Controls.Add(TextBox139)
        Panel5.Controls.Add(TextBox140)
        Panel5.Controls.Add(TextBox141)
        Panel5.Controls.Add(TextBox142)
        Panel5.Controls.Add(TextBox143)
        Panel5.Controls.Add(TextBox144)
        Panel5.Controls.Add(TextBox114)
        Panel5.Controls.Add(TextBox115)
        Panel5.Controls.Add(TextBox116)
        Panel5.Controls.Add(TextBox117)
        Panel5.Controls.Add(TextBox118)
        Panel5.Controls.Add(TextBox119)
        Panel5.Controls.Add(TextBox120)
        Panel5.Controls.Add(TextBox121)
        Panel5.Controls.Add(TextBox122)
        Panel5.Controls.Add(TextBox123)
        Panel5.Controls.Add(TextBox124)
        Panel5.Controls.Add(TextBox125)
        Panel5.Controls.Add(TextBox126)
        Panel5.Controls.Add(TextBox127)
        Panel5.Controls.Add(TextBox128)
        Panel5.Controls.Add(TextBox100)
        Panel5.Controls.Add(TextBox101)
        Panel5.Controls.Add(TextBox102)
        Panel5.Controls.Add(TextBox103)
        Panel5.Controls.Add(TextBox104)
        Panel5.Controls.Add(TextBox105)
        Panel5.Controls.Add(TextBox106)
        Panel5.Controls.Add(TextBox107)
        Panel5.Controls.Add(TextBox108)
        Panel5.Controls.Add(TextBox109)
        Panel5.Controls.Add(TextBox110)
        Panel5.Controls.Add(TextBox111)
        Panel5.Controls.Add(TextBox112)
        Panel5.Controls.Add(TextBox113)
        Panel5.Controls.Add(TextBox85)
        Panel5.Controls.Add(TextBox86)
        Panel5.Controls.Add(TextBox87)
        Panel5.Controls.Add(TextBox88)
        Panel5.Controls.Add(TextBox89)
        Panel5.Controls.Add(TextBox90)
        Panel5.Controls.Add(TextBox91)
        Panel5.Controls.Add(TextBox92)
        Panel5.Controls.Add(TextBox93)
        Panel5.Controls.Add(TextBox94)
        Panel5.Controls.Add(TextBox95)
        Panel5.Controls.Add(TextBox96)
        Panel5.Controls.Add(TextBox97)
        Panel5.Controls.Add(TextBox98)
        Panel5.Controls.Add(TextBox99)
        Panel5.Controls.Add(TextBox84)
        Panel5.Controls.Add(TextBox69)
        Panel5.Controls.Add(TextBox70)
        Panel5.Controls.Add(TextBox71)
        Panel5.Controls.Add(TextBox72)
        Panel5.Controls.Add(TextBox73)
        Panel5.Controls.Add(TextBox74)
        Panel5.Controls.Add(TextBox75)
        Panel5.Controls.Add(TextBox76)
        Panel5.Controls.Add(TextBox77)
        Panel5.Controls.Add(TextBox78)
        Panel5.Controls.Add(TextBox79)
        Panel5.Controls.Add(TextBox80)
        Panel5.Controls.Add(TextBox81)
        Panel5.Controls.Add(TextBox82)
        Panel5.Controls.Add(TextBox83)
        Panel5.Controls.Add(TextBox68)
        Panel5.Controls.Add(TextBox67)
        Panel5.Controls.Add(TextBox66)
        Panel5.Controls.Add(TextBox65)
        Panel5.Controls.Add(TextBox64)
        Panel5.Controls.Add(TextBox63)
        Panel5.Controls.Add(TextBox62)
        Panel5.Controls.Add(TextBox61)
        Panel5.Controls.Add(TextBox60)
        Panel5.Controls.Add(TextBox59)
        Panel5.Controls.Add(TextBox58)
        Panel5.Controls.Add(TextBox57)
        Panel5.Controls.Add(TextBox56)
        Panel5.Controls.Add(TextBox55)
        Panel5.Controls.Add(TextBox54)
        Panel5.Controls.Add(TextBox53)
        Panel5.Controls.Add(TextBox52)
        Panel5.Controls.Add(TextBox51)
        Panel5.Controls.Add(TextBox50)
        Panel5.Controls.Add(TextBox49)
        Panel5.Controls.Add(TextBox48)
        Panel5.Controls.Add(C1PictureBox5)
        Panel5.Dock = DockStyle.Fill
        Panel5.Location = New Point(0, 0)
        Panel5.Name = "Panel5"
        Panel5.Size = New Size(860, 660)
        Panel5.TabIndex = 0
        ' 
        'TextBox433
        ' 
        TextBox433.BackColor = SystemColors.Info
        TextBox433.Enabled = False
        TextBox433.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox433.ForeColor = Color.Black
        TextBox433.Location = New Point(695, 805)
        TextBox433.Margin = New Padding(4)
        TextBox433.MaxLength = 20
        TextBox433.Name = "TextBox433"
        TextBox433.Size = New Size(111, 17)
        TextBox433.TabIndex = 782
        TextBox433.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox432
        ' 
        TextBox432.BackColor = SystemColors.Info
        TextBox432.Enabled = False
        TextBox432.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox432.ForeColor = Color.Black
        TextBox432.Location = New Point(442, 805)
        TextBox432.Margin = New Padding(4)
        TextBox432.MaxLength = 20
        TextBox432.Name = "TextBox432"
        TextBox432.Size = New Size(111, 17)
        TextBox432.TabIndex = 781
        TextBox432.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox431
        ' 
        TextBox431.BackColor = SystemColors.Info
        TextBox431.Enabled = False
        TextBox431.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox431.ForeColor = Color.Black
        TextBox431.Location = New Point(191, 805)
        TextBox431.Margin = New Padding(4)
        TextBox431.MaxLength = 20
        TextBox431.Name = "TextBox431"
        TextBox431.Size = New Size(111, 17)
        TextBox431.TabIndex = 780
        TextBox431.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox430
        ' 
        TextBox430.BackColor = SystemColors.Info
        TextBox430.Enabled = False
        TextBox430.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox430.ForeColor = Color.Black
        TextBox430.Location = New Point(695, 490)
        TextBox430.Margin = New Padding(4)
        TextBox430.MaxLength = 20
        TextBox430.Name = "TextBox430"
        TextBox430.Size = New Size(111, 17)
        TextBox430.TabIndex = 779
        TextBox430.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox429
        ' 
        TextBox429.BackColor = SystemColors.Info
        TextBox429.Enabled = False
        TextBox429.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox429.ForeColor = Color.Black
        TextBox429.Location = New Point(440, 490)
        TextBox429.Margin = New Padding(4)
        TextBox429.MaxLength = 20
        TextBox429.Name = "TextBox429"
        TextBox429.Size = New Size(111, 17)
        TextBox429.TabIndex = 778
        TextBox429.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox428
        ' 
        TextBox428.BackColor = SystemColors.Info
        TextBox428.Enabled = False
        TextBox428.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox428.ForeColor = Color.Black
        TextBox428.Location = New Point(191, 490)
        TextBox428.Margin = New Padding(4)
        TextBox428.MaxLength = 20
        TextBox428.Name = "TextBox428"
        TextBox428.Size = New Size(111, 17)
        TextBox428.TabIndex = 777
        TextBox428.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox229
        ' 
        TextBox229.BackColor = SystemColors.Info
        TextBox229.Enabled = False
        TextBox229.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox229.ForeColor = Color.Black
        TextBox229.Location = New Point(695, 531)
        TextBox229.Margin = New Padding(4)
        TextBox229.MaxLength = 20
        TextBox229.Name = "TextBox229"
        TextBox229.Size = New Size(111, 17)
        TextBox229.TabIndex = 776
        TextBox229.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox230
        ' 
        TextBox230.BackColor = SystemColors.Info
        TextBox230.Enabled = False
        TextBox230.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox230.ForeColor = Color.Black
        TextBox230.Location = New Point(695, 548)
        TextBox230.Margin = New Padding(4)
        TextBox230.MaxLength = 20
        TextBox230.Name = "TextBox230"
        TextBox230.Size = New Size(111, 17)
        TextBox230.TabIndex = 775
        TextBox230.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox231
        ' 
        TextBox231.BackColor = SystemColors.Info
        TextBox231.Enabled = False
        TextBox231.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox231.ForeColor = Color.Black
        TextBox231.Location = New Point(695, 565)
        TextBox231.Margin = New Padding(4)
        TextBox231.MaxLength = 20
        TextBox231.Name = "TextBox231"
        TextBox231.Size = New Size(111, 17)
        TextBox231.TabIndex = 774
        TextBox231.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox232
        ' 
        TextBox232.BackColor = SystemColors.Info
        TextBox232.Enabled = False
        TextBox232.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox232.ForeColor = Color.Black
        TextBox232.Location = New Point(695, 582)
        TextBox232.Margin = New Padding(4)
        TextBox232.MaxLength = 20
        TextBox232.Name = "TextBox232"
        TextBox232.Size = New Size(111, 17)
        TextBox232.TabIndex = 773
        TextBox232.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox233
        ' 
        TextBox233.BackColor = SystemColors.Info
        TextBox233.Enabled = False
        TextBox233.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox233.ForeColor = Color.Black
        TextBox233.Location = New Point(695, 599)
        TextBox233.Margin = New Padding(4)
        TextBox233.MaxLength = 20
        TextBox233.Name = "TextBox233"
        TextBox233.Size = New Size(111, 17)
        TextBox233.TabIndex = 772
        TextBox233.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox234
        ' 
        TextBox234.BackColor = SystemColors.Info
        TextBox234.Enabled = False
        TextBox234.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox234.ForeColor = Color.Black
        TextBox234.Location = New Point(695, 616)
        TextBox234.Margin = New Padding(4)
        TextBox234.MaxLength = 20
        TextBox234.Name = "TextBox234"
        TextBox234.Size = New Size(111, 17)
        TextBox234.TabIndex = 771
        TextBox234.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox235
        ' 
        TextBox235.BackColor = SystemColors.Info
        TextBox235.Enabled = False
        TextBox235.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox235.ForeColor = Color.Black
        TextBox235.Location = New Point(695, 633)
        TextBox235.Margin = New Padding(4)
        TextBox235.MaxLength = 20
        TextBox235.Name = "TextBox235"
        TextBox235.Size = New Size(111, 17)
        TextBox235.TabIndex = 770
        TextBox235.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox236
        ' 
        TextBox236.BackColor = SystemColors.Info
        TextBox236.Enabled = False
        TextBox236.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox236.ForeColor = Color.Black
        TextBox236.Location = New Point(695, 650)
        TextBox236.Margin = New Padding(4)
        TextBox236.MaxLength = 20
        TextBox236.Name = "TextBox236"
        TextBox236.Size = New Size(111, 17)
        TextBox236.TabIndex = 769
        TextBox236.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox237
        ' 
        TextBox237.BackColor = SystemColors.Info
        TextBox237.Enabled = False
        TextBox237.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox237.ForeColor = Color.Black
        TextBox237.Location = New Point(695, 667)
        TextBox237.Margin = New Padding(4)
        TextBox237.MaxLength = 20
        TextBox237.Name = "TextBox237"
        TextBox237.Size = New Size(111, 17)
        TextBox237.TabIndex = 768
        TextBox237.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox238
        ' 
        TextBox238.BackColor = SystemColors.Info
        TextBox238.Enabled = False
        TextBox238.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox238.ForeColor = Color.Black
        TextBox238.Location = New Point(695, 684)
        TextBox238.Margin = New Padding(4)
        TextBox238.MaxLength = 20
        TextBox238.Name = "TextBox238"
        TextBox238.Size = New Size(111, 17)
        TextBox238.TabIndex = 767
        TextBox238.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox239
        ' 
        TextBox239.BackColor = SystemColors.Info
        TextBox239.Enabled = False
        TextBox239.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox239.ForeColor = Color.Black
        TextBox239.Location = New Point(695, 701)
        TextBox239.Margin = New Padding(4)
        TextBox239.MaxLength = 20
        TextBox239.Name = "TextBox239"
        TextBox239.Size = New Size(111, 17)
        TextBox239.TabIndex = 766
        TextBox239.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox240
        ' 
        TextBox240.BackColor = SystemColors.Info
        TextBox240.Enabled = False
        TextBox240.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox240.ForeColor = Color.Black
        TextBox240.Location = New Point(695, 718)
        TextBox240.Margin = New Padding(4)
        TextBox240.MaxLength = 20
        TextBox240.Name = "TextBox240"
        TextBox240.Size = New Size(111, 17)
        TextBox240.TabIndex = 765
        TextBox240.TextAlign = HorizontalAlignment.Right
        ' 
        'TextBox241
        ' 
        TextBox241.BackColor = SystemColors.Info
        TextBox241.Enabled = False
        TextBox241.Font = New Font("Tahoma", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox241.ForeColor = Color.Black
        TextBox241.Location = New Point(695, 735)
        TextBox241.Margin = New Padding(4)
        TextBox241.MaxLength = 20
        TextBox241.Name = "TextBox241"
        TextBox241.Size = New Size(111, 17)
        TextBox241.TabIndex = 764
        TextBox241.TextAlign = HorizontalAlignment.Right
    End Sub

End Class
