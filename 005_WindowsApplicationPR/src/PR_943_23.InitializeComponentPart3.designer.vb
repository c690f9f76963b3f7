Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.CheckBox7.TabIndex = 428
        Me.CheckBox7.UseVisualStyleBackColor = False
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox6.Location = New System.Drawing.Point(609, 301)
        Me.CheckBox6.Name = ProtectedStrings.Store.Decode(693630)
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 427
        Me.CheckBox6.UseVisualStyleBackColor = False
        Me.C1PictureBox3.BackgroundImage = My.Resources.Resources._23_f943_3
        Me.C1PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox3.Name = ProtectedStrings.Store.Decode(693652)
        Me.C1PictureBox3.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox3.TabIndex = 402
        Me.C1PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = ProtectedStrings.Store.Decode(693682)
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(860, 660)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = ProtectedStrings.Store.Decode(693702)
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
        Me.Panel4.Name = ProtectedStrings.Store.Decode(693720)
        Me.Panel4.Size = New System.Drawing.Size(854, 654)
        Me.Panel4.TabIndex = 0
        '
        'TextBox154
        '
        Me.TextBox154.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox154.Enabled = False
        Me.TextBox154.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(693736), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox154.ForeColor = System.Drawing.Color.Black
        Me.TextBox154.Location = New System.Drawing.Point(677, 982)
        Me.TextBox154.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox154.MaxLength = 0
        Me.TextBox154.Name = ProtectedStrings.Store.Decode(693780)
        Me.TextBox154.Size = New System.Drawing.Size(102, 21)
        Me.TextBox154.TabIndex = 410
        '
        'TextBox155
        '
        Me.TextBox155.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox155.Enabled = False
        Me.TextBox155.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(693804), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox155.ForeColor = System.Drawing.Color.Black
        Me.TextBox155.Location = New System.Drawing.Point(615, 981)
        Me.TextBox155.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox155.MaxLength = 2
        Me.TextBox155.Name = ProtectedStrings.Store.Decode(693848)
        Me.TextBox155.Size = New System.Drawing.Size(54, 21)
        Me.TextBox155.TabIndex = 409
        '
        'TextBox156
        '
        Me.TextBox156.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox156.Enabled = False
        Me.TextBox156.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(693872), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox156.ForeColor = System.Drawing.Color.Black
        Me.TextBox156.Location = New System.Drawing.Point(385, 981)
        Me.TextBox156.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox156.MaxLength = 0
        Me.TextBox156.Name = ProtectedStrings.Store.Decode(693916)
        Me.TextBox156.Size = New System.Drawing.Size(222, 21)
        Me.TextBox156.TabIndex = 408
        '
        'TextBox157
        '
        Me.TextBox157.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox157.Enabled = False
        Me.TextBox157.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(693940), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox157.ForeColor = System.Drawing.Color.Black
        Me.TextBox157.Location = New System.Drawing.Point(385, 960)
        Me.TextBox157.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox157.MaxLength = 0
        Me.TextBox157.Name = ProtectedStrings.Store.Decode(693984)
        Me.TextBox157.Size = New System.Drawing.Size(394, 21)
        Me.TextBox157.TabIndex = 407
        '
        'TextBox158
        '
        Me.TextBox158.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox158.Enabled = False
        Me.TextBox158.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694008), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox158.ForeColor = System.Drawing.Color.Black
        Me.TextBox158.Location = New System.Drawing.Point(385, 939)
        Me.TextBox158.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox158.MaxLength = 0
        Me.TextBox158.Name = ProtectedStrings.Store.Decode(694052)
        Me.TextBox158.Size = New System.Drawing.Size(394, 21)
        Me.TextBox158.TabIndex = 406
        '
        'TextBox159
        '
        Me.TextBox159.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox159.Enabled = False
        Me.TextBox159.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694076), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox159.ForeColor = System.Drawing.Color.Black
        Me.TextBox159.Location = New System.Drawing.Point(385, 918)
        Me.TextBox159.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox159.MaxLength = 0
        Me.TextBox159.Name = ProtectedStrings.Store.Decode(694120)
        Me.TextBox159.Size = New System.Drawing.Size(394, 21)
        Me.TextBox159.TabIndex = 405
        '
        'TextBox160
        '
        Me.TextBox160.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox160.Enabled = False
        Me.TextBox160.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694144), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox160.ForeColor = System.Drawing.Color.Black
        Me.TextBox160.Location = New System.Drawing.Point(50, 871)
        Me.TextBox160.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox160.MaxLength = 0
        Me.TextBox160.Name = ProtectedStrings.Store.Decode(694188)
        Me.TextBox160.Size = New System.Drawing.Size(211, 21)
        Me.TextBox160.TabIndex = 404
        '
        'TextBox153
        '
        Me.TextBox153.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox153.Enabled = False
        Me.TextBox153.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694212), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox153.ForeColor = System.Drawing.Color.Black
        Me.TextBox153.Location = New System.Drawing.Point(618, 871)
        Me.TextBox153.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox153.MaxLength = 0
        Me.TextBox153.Name = ProtectedStrings.Store.Decode(694256)
        Me.TextBox153.Size = New System.Drawing.Size(176, 21)
        Me.TextBox153.TabIndex = 403
        Me.TextBox153.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1PictureBox4
        '
        Me.C1PictureBox4.BackgroundImage = My.Resources.Resources._23_f943_v
        Me.C1PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox4.Name = ProtectedStrings.Store.Decode(694280)
        Me.C1PictureBox4.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox4.TabIndex = 4
        Me.C1PictureBox4.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = ProtectedStrings.Store.Decode(694310)
        Me.TabPage5.Size = New System.Drawing.Size(860, 660)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = ProtectedStrings.Store.Decode(694330)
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
        Me.Panel5.Name = ProtectedStrings.Store.Decode(694362)
        Me.Panel5.Size = New System.Drawing.Size(860, 660)
        Me.Panel5.TabIndex = 0
        '
        'TextBox433
        '
        Me.TextBox433.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox433.Enabled = False
        Me.TextBox433.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694378), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox433.ForeColor = System.Drawing.Color.Black
        Me.TextBox433.Location = New System.Drawing.Point(695, 805)
        Me.TextBox433.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox433.MaxLength = 20
        Me.TextBox433.Name = ProtectedStrings.Store.Decode(694422)
        Me.TextBox433.Size = New System.Drawing.Size(111, 17)
        Me.TextBox433.TabIndex = 782
        Me.TextBox433.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox432
        '
        Me.TextBox432.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox432.Enabled = False
        Me.TextBox432.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694446), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox432.ForeColor = System.Drawing.Color.Black
        Me.TextBox432.Location = New System.Drawing.Point(442, 805)
        Me.TextBox432.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox432.MaxLength = 20
        Me.TextBox432.Name = ProtectedStrings.Store.Decode(694490)
        Me.TextBox432.Size = New System.Drawing.Size(111, 17)
        Me.TextBox432.TabIndex = 781
        Me.TextBox432.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox431
        '
        Me.TextBox431.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox431.Enabled = False
        Me.TextBox431.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694514), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox431.ForeColor = System.Drawing.Color.Black
        Me.TextBox431.Location = New System.Drawing.Point(191, 805)
        Me.TextBox431.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox431.MaxLength = 20
        Me.TextBox431.Name = ProtectedStrings.Store.Decode(694558)
        Me.TextBox431.Size = New System.Drawing.Size(111, 17)
        Me.TextBox431.TabIndex = 780
        Me.TextBox431.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox430
        '
        Me.TextBox430.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox430.Enabled = False
        Me.TextBox430.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694582), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox430.ForeColor = System.Drawing.Color.Black
        Me.TextBox430.Location = New System.Drawing.Point(695, 490)
        Me.TextBox430.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox430.MaxLength = 20
        Me.TextBox430.Name = ProtectedStrings.Store.Decode(694626)
        Me.TextBox430.Size = New System.Drawing.Size(111, 17)
        Me.TextBox430.TabIndex = 779
        Me.TextBox430.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox429
        '
        Me.TextBox429.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox429.Enabled = False
        Me.TextBox429.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694650), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox429.ForeColor = System.Drawing.Color.Black
        Me.TextBox429.Location = New System.Drawing.Point(440, 490)
        Me.TextBox429.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox429.MaxLength = 20
        Me.TextBox429.Name = ProtectedStrings.Store.Decode(694694)
        Me.TextBox429.Size = New System.Drawing.Size(111, 17)
        Me.TextBox429.TabIndex = 778
        Me.TextBox429.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox428
        '
        Me.TextBox428.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox428.Enabled = False
        Me.TextBox428.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694718), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox428.ForeColor = System.Drawing.Color.Black
        Me.TextBox428.Location = New System.Drawing.Point(191, 490)
        Me.TextBox428.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox428.MaxLength = 20
        Me.TextBox428.Name = ProtectedStrings.Store.Decode(694762)
        Me.TextBox428.Size = New System.Drawing.Size(111, 17)
        Me.TextBox428.TabIndex = 777
        Me.TextBox428.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox229
        '
        Me.TextBox229.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox229.Enabled = False
        Me.TextBox229.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694786), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox229.ForeColor = System.Drawing.Color.Black
        Me.TextBox229.Location = New System.Drawing.Point(695, 531)
        Me.TextBox229.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox229.MaxLength = 20
        Me.TextBox229.Name = ProtectedStrings.Store.Decode(694830)
        Me.TextBox229.Size = New System.Drawing.Size(111, 17)
        Me.TextBox229.TabIndex = 776
        Me.TextBox229.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox230
        '
        Me.TextBox230.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox230.Enabled = False
        Me.TextBox230.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694854), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox230.ForeColor = System.Drawing.Color.Black
        Me.TextBox230.Location = New System.Drawing.Point(695, 548)
        Me.TextBox230.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox230.MaxLength = 20
        Me.TextBox230.Name = ProtectedStrings.Store.Decode(694898)
        Me.TextBox230.Size = New System.Drawing.Size(111, 17)
        Me.TextBox230.TabIndex = 775
        Me.TextBox230.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox231
        '
        Me.TextBox231.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox231.Enabled = False
        Me.TextBox231.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694922), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox231.ForeColor = System.Drawing.Color.Black
        Me.TextBox231.Location = New System.Drawing.Point(695, 565)
        Me.TextBox231.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox231.MaxLength = 20
        Me.TextBox231.Name = ProtectedStrings.Store.Decode(694966)
        Me.TextBox231.Size = New System.Drawing.Size(111, 17)
        Me.TextBox231.TabIndex = 774
        Me.TextBox231.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox232
        '
        Me.TextBox232.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox232.Enabled = False
        Me.TextBox232.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(694990), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox232.ForeColor = System.Drawing.Color.Black
        Me.TextBox232.Location = New System.Drawing.Point(695, 582)
        Me.TextBox232.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox232.MaxLength = 20
        Me.TextBox232.Name = ProtectedStrings.Store.Decode(695034)
        Me.TextBox232.Size = New System.Drawing.Size(111, 17)
        Me.TextBox232.TabIndex = 773
        Me.TextBox232.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox233
        '
        Me.TextBox233.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox233.Enabled = False
        Me.TextBox233.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695058), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox233.ForeColor = System.Drawing.Color.Black
        Me.TextBox233.Location = New System.Drawing.Point(695, 599)
        Me.TextBox233.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox233.MaxLength = 20
        Me.TextBox233.Name = ProtectedStrings.Store.Decode(695102)
        Me.TextBox233.Size = New System.Drawing.Size(111, 17)
        Me.TextBox233.TabIndex = 772
        Me.TextBox233.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox234
        '
        Me.TextBox234.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox234.Enabled = False
        Me.TextBox234.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695126), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox234.ForeColor = System.Drawing.Color.Black
        Me.TextBox234.Location = New System.Drawing.Point(695, 616)
        Me.TextBox234.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox234.MaxLength = 20
        Me.TextBox234.Name = ProtectedStrings.Store.Decode(695170)
        Me.TextBox234.Size = New System.Drawing.Size(111, 17)
        Me.TextBox234.TabIndex = 771
        Me.TextBox234.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox235
        '
        Me.TextBox235.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox235.Enabled = False
        Me.TextBox235.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695194), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox235.ForeColor = System.Drawing.Color.Black
        Me.TextBox235.Location = New System.Drawing.Point(695, 633)
        Me.TextBox235.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox235.MaxLength = 20
        Me.TextBox235.Name = ProtectedStrings.Store.Decode(695238)
        Me.TextBox235.Size = New System.Drawing.Size(111, 17)
        Me.TextBox235.TabIndex = 770
        Me.TextBox235.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox236
        '
        Me.TextBox236.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox236.Enabled = False
        Me.TextBox236.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695262), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox236.ForeColor = System.Drawing.Color.Black
        Me.TextBox236.Location = New System.Drawing.Point(695, 650)
        Me.TextBox236.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox236.MaxLength = 20
        Me.TextBox236.Name = ProtectedStrings.Store.Decode(695306)
        Me.TextBox236.Size = New System.Drawing.Size(111, 17)
        Me.TextBox236.TabIndex = 769
        Me.TextBox236.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox237
        '
        Me.TextBox237.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox237.Enabled = False
        Me.TextBox237.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695330), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox237.ForeColor = System.Drawing.Color.Black
        Me.TextBox237.Location = New System.Drawing.Point(695, 667)
        Me.TextBox237.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox237.MaxLength = 20
        Me.TextBox237.Name = ProtectedStrings.Store.Decode(695374)
        Me.TextBox237.Size = New System.Drawing.Size(111, 17)
        Me.TextBox237.TabIndex = 768
        Me.TextBox237.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox238
        '
        Me.TextBox238.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox238.Enabled = False
        Me.TextBox238.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695398), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox238.ForeColor = System.Drawing.Color.Black
        Me.TextBox238.Location = New System.Drawing.Point(695, 684)
        Me.TextBox238.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox238.MaxLength = 20
        Me.TextBox238.Name = ProtectedStrings.Store.Decode(695442)
        Me.TextBox238.Size = New System.Drawing.Size(111, 17)
        Me.TextBox238.TabIndex = 767
        Me.TextBox238.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox239
        '
        Me.TextBox239.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox239.Enabled = False
        Me.TextBox239.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695466), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox239.ForeColor = System.Drawing.Color.Black
        Me.TextBox239.Location = New System.Drawing.Point(695, 701)
        Me.TextBox239.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox239.MaxLength = 20
        Me.TextBox239.Name = ProtectedStrings.Store.Decode(695510)
        Me.TextBox239.Size = New System.Drawing.Size(111, 17)
        Me.TextBox239.TabIndex = 766
        Me.TextBox239.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox240
        '
        Me.TextBox240.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox240.Enabled = False
        Me.TextBox240.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695534), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox240.ForeColor = System.Drawing.Color.Black
        Me.TextBox240.Location = New System.Drawing.Point(695, 718)
        Me.TextBox240.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox240.MaxLength = 20
        Me.TextBox240.Name = ProtectedStrings.Store.Decode(695578)
        Me.TextBox240.Size = New System.Drawing.Size(111, 17)
        Me.TextBox240.TabIndex = 765
        Me.TextBox240.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox241
        '
        Me.TextBox241.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox241.Enabled = False
        Me.TextBox241.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695602), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox241.ForeColor = System.Drawing.Color.Black
        Me.TextBox241.Location = New System.Drawing.Point(695, 735)
        Me.TextBox241.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox241.MaxLength = 20
        Me.TextBox241.Name = ProtectedStrings.Store.Decode(695646)
        Me.TextBox241.Size = New System.Drawing.Size(111, 17)
        Me.TextBox241.TabIndex = 764
        Me.TextBox241.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox242
        '
        Me.TextBox242.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox242.Enabled = False
        Me.TextBox242.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695670), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox242.ForeColor = System.Drawing.Color.Black
        Me.TextBox242.Location = New System.Drawing.Point(695, 752)
        Me.TextBox242.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox242.MaxLength = 20
        Me.TextBox242.Name = ProtectedStrings.Store.Decode(695714)
        Me.TextBox242.Size = New System.Drawing.Size(111, 17)
        Me.TextBox242.TabIndex = 763
        Me.TextBox242.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox243
        '
        Me.TextBox243.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox243.Enabled = False
        Me.TextBox243.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695738), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox243.ForeColor = System.Drawing.Color.Black
        Me.TextBox243.Location = New System.Drawing.Point(695, 769)
        Me.TextBox243.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox243.MaxLength = 20
        Me.TextBox243.Name = ProtectedStrings.Store.Decode(695782)
        Me.TextBox243.Size = New System.Drawing.Size(111, 17)
        Me.TextBox243.TabIndex = 762
        Me.TextBox243.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox214
        '
        Me.TextBox214.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox214.Enabled = False
        Me.TextBox214.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695806), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(571, 531)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = ProtectedStrings.Store.Decode(695850)
        Me.TextBox214.Size = New System.Drawing.Size(101, 17)
        Me.TextBox214.TabIndex = 761
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox215
        '
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox215.Enabled = False
        Me.TextBox215.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695874), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(571, 548)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = ProtectedStrings.Store.Decode(695918)
        Me.TextBox215.Size = New System.Drawing.Size(101, 17)
        Me.TextBox215.TabIndex = 760
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox216
        '
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox216.Enabled = False
        Me.TextBox216.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(695942), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(571, 565)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = ProtectedStrings.Store.Decode(695986)
        Me.TextBox216.Size = New System.Drawing.Size(101, 17)
        Me.TextBox216.TabIndex = 759
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox217
        '
        Me.TextBox217.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(696010), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(571, 582)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = ProtectedStrings.Store.Decode(696054)
        Me.TextBox217.Size = New System.Drawing.Size(101, 17)
        Me.TextBox217.TabIndex = 758
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox218
        '
        Me.TextBox218.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox218.Enabled = False
        Me.TextBox218.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(696078), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(571, 599)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = ProtectedStrings.Store.Decode(696122)
        Me.TextBox218.Size = New System.Drawing.Size(101, 17)
        Me.TextBox218.TabIndex = 757
        Me.TextBox218.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox219
        '
        Me.TextBox219.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox219.Enabled = False
        Me.TextBox219.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(696146), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox219.ForeColor = System.Drawing.Color.Black
        Me.TextBox219.Location = New System.Drawing.Point(571, 616)
        Me.TextBox219.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox219.MaxLength = 20
        Me.TextBox219.Name = ProtectedStrings.Store.Decode(696190)
        Me.TextBox219.Size = New System.Drawing.Size(101, 17)
        Me.TextBox219.TabIndex = 756
        Me.TextBox219.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox220
        '
        Me.TextBox220.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox220.Enabled = False
        Me.TextBox220.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(696214), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox220.ForeColor = System.Drawing.Color.Black
        Me.TextBox220.Location = New System.Drawing.Point(571, 633)
        Me.TextBox220.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox220.MaxLength = 20
        Me.TextBox220.Name = ProtectedStrings.Store.Decode(696258)
        Me.TextBox220.Size = New System.Drawing.Size(101, 17)
        Me.TextBox220.TabIndex = 755
        Me.TextBox220.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox221
        '
        Me.TextBox221.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox221.Enabled = False
        Me.TextBox221.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(696282), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox221.ForeColor = System.Drawing.Color.Black
        Me.TextBox221.Location = New System.Drawing.Point(571, 650)
        Me.TextBox221.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox221.MaxLength = 20
        Me.TextBox221.Name = ProtectedStrings.Store.Decode(696326)
        Me.TextBox221.Size = New System.Drawing.Size(101, 17)
        Me.TextBox221.TabIndex = 754
        Me.TextBox221.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox222
        '
        Me.TextBox222.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox222.Enabled = False
        Me.TextBox222.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(696350), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox222.ForeColor = System.Drawing.Color.Black
        Me.TextBox222.Location = New System.Drawing.Point(571, 667)
        Me.TextBox222.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox222.MaxLength = 20
        Me.TextBox222.Name = ProtectedStrings.Store.Decode(696394)
        Me.TextBox222.Size = New System.Drawing.Size(101, 17)
        Me.TextBox222.TabIndex = 753
        Me.TextBox222.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox223
        '
        Me.TextBox223.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox223.Enabled = False
        Me.TextBox223.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(696418), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox223.ForeColor = System.Drawing.Color.Black
        Me.TextBox223.Location = New System.Drawing.Point(571, 684)
        Me.TextBox223.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox223.MaxLength = 20
        Me.TextBox223.Name = ProtectedStrings.Store.Decode(696462)
        Me.TextBox223.Size = New System.Drawing.Size(101, 17)
        Me.TextBox223.TabIndex = 752
        Me.TextBox223.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox224
        '
        Me.TextBox224.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox224.Enabled = False
        Me.TextBox224.Font = New System.Drawing.Font(ProtectedStrings.Store.Decode(696486), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
