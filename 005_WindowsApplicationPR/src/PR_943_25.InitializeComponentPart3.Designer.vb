Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.TextBox153.Size = New System.Drawing.Size(176, 21)
        Me.TextBox153.TabIndex = 403
        Me.TextBox153.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1PictureBox4.BackgroundImage = My.Resources.Resources._25_f943_3
        Me.C1PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox4.Name = "C1PictureBox4"
        Me.C1PictureBox4.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox4.TabIndex = 4
        Me.C1PictureBox4.TabStop = False
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(860, 660)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "外來單位統計表"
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
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(860, 660)
        Me.Panel5.TabIndex = 0
        Me.TextBox433.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox433.Enabled = False
        Me.TextBox433.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox433.ForeColor = System.Drawing.Color.Black
        Me.TextBox433.Location = New System.Drawing.Point(695, 805)
        Me.TextBox433.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox433.MaxLength = 20
        Me.TextBox433.Name = "TextBox433"
        Me.TextBox433.Size = New System.Drawing.Size(111, 17)
        Me.TextBox433.TabIndex = 782
        Me.TextBox433.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox432.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox432.Enabled = False
        Me.TextBox432.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox432.ForeColor = System.Drawing.Color.Black
        Me.TextBox432.Location = New System.Drawing.Point(442, 805)
        Me.TextBox432.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox432.MaxLength = 20
        Me.TextBox432.Name = "TextBox432"
        Me.TextBox432.Size = New System.Drawing.Size(111, 17)
        Me.TextBox432.TabIndex = 781
        Me.TextBox432.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox431.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox431.Enabled = False
        Me.TextBox431.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox431.ForeColor = System.Drawing.Color.Black
        Me.TextBox431.Location = New System.Drawing.Point(191, 805)
        Me.TextBox431.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox431.MaxLength = 20
        Me.TextBox431.Name = "TextBox431"
        Me.TextBox431.Size = New System.Drawing.Size(111, 17)
        Me.TextBox431.TabIndex = 780
        Me.TextBox431.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox430.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox430.Enabled = False
        Me.TextBox430.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox430.ForeColor = System.Drawing.Color.Black
        Me.TextBox430.Location = New System.Drawing.Point(695, 490)
        Me.TextBox430.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox430.MaxLength = 20
        Me.TextBox430.Name = "TextBox430"
        Me.TextBox430.Size = New System.Drawing.Size(111, 17)
        Me.TextBox430.TabIndex = 779
        Me.TextBox430.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox429.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox429.Enabled = False
        Me.TextBox429.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox429.ForeColor = System.Drawing.Color.Black
        Me.TextBox429.Location = New System.Drawing.Point(440, 490)
        Me.TextBox429.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox429.MaxLength = 20
        Me.TextBox429.Name = "TextBox429"
        Me.TextBox429.Size = New System.Drawing.Size(111, 17)
        Me.TextBox429.TabIndex = 778
        Me.TextBox429.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox428.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox428.Enabled = False
        Me.TextBox428.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox428.ForeColor = System.Drawing.Color.Black
        Me.TextBox428.Location = New System.Drawing.Point(191, 490)
        Me.TextBox428.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox428.MaxLength = 20
        Me.TextBox428.Name = "TextBox428"
        Me.TextBox428.Size = New System.Drawing.Size(111, 17)
        Me.TextBox428.TabIndex = 777
        Me.TextBox428.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox229.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox229.Enabled = False
        Me.TextBox229.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox229.ForeColor = System.Drawing.Color.Black
        Me.TextBox229.Location = New System.Drawing.Point(695, 531)
        Me.TextBox229.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox229.MaxLength = 20
        Me.TextBox229.Name = "TextBox229"
        Me.TextBox229.Size = New System.Drawing.Size(111, 17)
        Me.TextBox229.TabIndex = 776
        Me.TextBox229.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox230.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox230.Enabled = False
        Me.TextBox230.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox230.ForeColor = System.Drawing.Color.Black
        Me.TextBox230.Location = New System.Drawing.Point(695, 548)
        Me.TextBox230.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox230.MaxLength = 20
        Me.TextBox230.Name = "TextBox230"
        Me.TextBox230.Size = New System.Drawing.Size(111, 17)
        Me.TextBox230.TabIndex = 775
        Me.TextBox230.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox231.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox231.Enabled = False
        Me.TextBox231.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox231.ForeColor = System.Drawing.Color.Black
        Me.TextBox231.Location = New System.Drawing.Point(695, 565)
        Me.TextBox231.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox231.MaxLength = 20
        Me.TextBox231.Name = "TextBox231"
        Me.TextBox231.Size = New System.Drawing.Size(111, 17)
        Me.TextBox231.TabIndex = 774
        Me.TextBox231.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox232.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox232.Enabled = False
        Me.TextBox232.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox232.ForeColor = System.Drawing.Color.Black
        Me.TextBox232.Location = New System.Drawing.Point(695, 582)
        Me.TextBox232.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox232.MaxLength = 20
        Me.TextBox232.Name = "TextBox232"
        Me.TextBox232.Size = New System.Drawing.Size(111, 17)
        Me.TextBox232.TabIndex = 773
        Me.TextBox232.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox233.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox233.Enabled = False
        Me.TextBox233.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox233.ForeColor = System.Drawing.Color.Black
        Me.TextBox233.Location = New System.Drawing.Point(695, 599)
        Me.TextBox233.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox233.MaxLength = 20
        Me.TextBox233.Name = "TextBox233"
        Me.TextBox233.Size = New System.Drawing.Size(111, 17)
        Me.TextBox233.TabIndex = 772
        Me.TextBox233.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox234.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox234.Enabled = False
        Me.TextBox234.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox234.ForeColor = System.Drawing.Color.Black
        Me.TextBox234.Location = New System.Drawing.Point(695, 616)
        Me.TextBox234.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox234.MaxLength = 20
        Me.TextBox234.Name = "TextBox234"
        Me.TextBox234.Size = New System.Drawing.Size(111, 17)
        Me.TextBox234.TabIndex = 771
        Me.TextBox234.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox235.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox235.Enabled = False
        Me.TextBox235.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox235.ForeColor = System.Drawing.Color.Black
        Me.TextBox235.Location = New System.Drawing.Point(695, 633)
        Me.TextBox235.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox235.MaxLength = 20
        Me.TextBox235.Name = "TextBox235"
        Me.TextBox235.Size = New System.Drawing.Size(111, 17)
        Me.TextBox235.TabIndex = 770
        Me.TextBox235.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox236.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox236.Enabled = False
        Me.TextBox236.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox236.ForeColor = System.Drawing.Color.Black
        Me.TextBox236.Location = New System.Drawing.Point(695, 650)
        Me.TextBox236.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox236.MaxLength = 20
        Me.TextBox236.Name = "TextBox236"
        Me.TextBox236.Size = New System.Drawing.Size(111, 17)
        Me.TextBox236.TabIndex = 769
        Me.TextBox236.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox237.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox237.Enabled = False
        Me.TextBox237.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox237.ForeColor = System.Drawing.Color.Black
        Me.TextBox237.Location = New System.Drawing.Point(695, 667)
        Me.TextBox237.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox237.MaxLength = 20
        Me.TextBox237.Name = "TextBox237"
        Me.TextBox237.Size = New System.Drawing.Size(111, 17)
        Me.TextBox237.TabIndex = 768
        Me.TextBox237.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox238.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox238.Enabled = False
        Me.TextBox238.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox238.ForeColor = System.Drawing.Color.Black
        Me.TextBox238.Location = New System.Drawing.Point(695, 684)
        Me.TextBox238.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox238.MaxLength = 20
        Me.TextBox238.Name = "TextBox238"
        Me.TextBox238.Size = New System.Drawing.Size(111, 17)
        Me.TextBox238.TabIndex = 767
        Me.TextBox238.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox239.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox239.Enabled = False
        Me.TextBox239.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox239.ForeColor = System.Drawing.Color.Black
        Me.TextBox239.Location = New System.Drawing.Point(695, 701)
        Me.TextBox239.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox239.MaxLength = 20
        Me.TextBox239.Name = "TextBox239"
        Me.TextBox239.Size = New System.Drawing.Size(111, 17)
        Me.TextBox239.TabIndex = 766
        Me.TextBox239.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox240.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox240.Enabled = False
        Me.TextBox240.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox240.ForeColor = System.Drawing.Color.Black
        Me.TextBox240.Location = New System.Drawing.Point(695, 718)
        Me.TextBox240.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox240.MaxLength = 20
        Me.TextBox240.Name = "TextBox240"
        Me.TextBox240.Size = New System.Drawing.Size(111, 17)
        Me.TextBox240.TabIndex = 765
        Me.TextBox240.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox241.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox241.Enabled = False
        Me.TextBox241.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox241.ForeColor = System.Drawing.Color.Black
        Me.TextBox241.Location = New System.Drawing.Point(695, 735)
        Me.TextBox241.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox241.MaxLength = 20
        Me.TextBox241.Name = "TextBox241"
        Me.TextBox241.Size = New System.Drawing.Size(111, 17)
        Me.TextBox241.TabIndex = 764
        Me.TextBox241.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox242.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox242.Enabled = False
        Me.TextBox242.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox242.ForeColor = System.Drawing.Color.Black
        Me.TextBox242.Location = New System.Drawing.Point(695, 752)
        Me.TextBox242.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox242.MaxLength = 20
        Me.TextBox242.Name = "TextBox242"
        Me.TextBox242.Size = New System.Drawing.Size(111, 17)
        Me.TextBox242.TabIndex = 763
        Me.TextBox242.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox243.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox243.Enabled = False
        Me.TextBox243.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox243.ForeColor = System.Drawing.Color.Black
        Me.TextBox243.Location = New System.Drawing.Point(695, 769)
        Me.TextBox243.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox243.MaxLength = 20
        Me.TextBox243.Name = "TextBox243"
        Me.TextBox243.Size = New System.Drawing.Size(111, 17)
        Me.TextBox243.TabIndex = 762
        Me.TextBox243.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox214.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox214.Enabled = False
        Me.TextBox214.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(571, 531)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = "TextBox214"
        Me.TextBox214.Size = New System.Drawing.Size(101, 17)
        Me.TextBox214.TabIndex = 761
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox215.Enabled = False
        Me.TextBox215.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(571, 548)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = "TextBox215"
        Me.TextBox215.Size = New System.Drawing.Size(101, 17)
        Me.TextBox215.TabIndex = 760
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox216.Enabled = False
        Me.TextBox216.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(571, 565)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = "TextBox216"
        Me.TextBox216.Size = New System.Drawing.Size(101, 17)
        Me.TextBox216.TabIndex = 759
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox217.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(571, 582)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = "TextBox217"
        Me.TextBox217.Size = New System.Drawing.Size(101, 17)
        Me.TextBox217.TabIndex = 758
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox218.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox218.Enabled = False
        Me.TextBox218.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(571, 599)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = "TextBox218"
        Me.TextBox218.Size = New System.Drawing.Size(101, 17)
        Me.TextBox218.TabIndex = 757
        Me.TextBox218.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox219.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox219.Enabled = False
        Me.TextBox219.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox219.ForeColor = System.Drawing.Color.Black
        Me.TextBox219.Location = New System.Drawing.Point(571, 616)
        Me.TextBox219.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox219.MaxLength = 20
        Me.TextBox219.Name = "TextBox219"
        Me.TextBox219.Size = New System.Drawing.Size(101, 17)
        Me.TextBox219.TabIndex = 756
        Me.TextBox219.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox220.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox220.Enabled = False
        Me.TextBox220.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox220.ForeColor = System.Drawing.Color.Black
        Me.TextBox220.Location = New System.Drawing.Point(571, 633)
        Me.TextBox220.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox220.MaxLength = 20
        Me.TextBox220.Name = "TextBox220"
        Me.TextBox220.Size = New System.Drawing.Size(101, 17)
        Me.TextBox220.TabIndex = 755
        Me.TextBox220.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox221.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox221.Enabled = False
        Me.TextBox221.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox221.ForeColor = System.Drawing.Color.Black
        Me.TextBox221.Location = New System.Drawing.Point(571, 650)
        Me.TextBox221.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox221.MaxLength = 20
        Me.TextBox221.Name = "TextBox221"
        Me.TextBox221.Size = New System.Drawing.Size(101, 17)
        Me.TextBox221.TabIndex = 754
        Me.TextBox221.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox222.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox222.Enabled = False
        Me.TextBox222.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox222.ForeColor = System.Drawing.Color.Black
        Me.TextBox222.Location = New System.Drawing.Point(571, 667)
        Me.TextBox222.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox222.MaxLength = 20
        Me.TextBox222.Name = "TextBox222"
        Me.TextBox222.Size = New System.Drawing.Size(101, 17)
        Me.TextBox222.TabIndex = 753
        Me.TextBox222.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox223.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox223.Enabled = False
        Me.TextBox223.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox223.ForeColor = System.Drawing.Color.Black
        Me.TextBox223.Location = New System.Drawing.Point(571, 684)
        Me.TextBox223.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox223.MaxLength = 20
        Me.TextBox223.Name = "TextBox223"
        Me.TextBox223.Size = New System.Drawing.Size(101, 17)
        Me.TextBox223.TabIndex = 752
        Me.TextBox223.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox224.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox224.Enabled = False
        Me.TextBox224.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox224.ForeColor = System.Drawing.Color.Black
        Me.TextBox224.Location = New System.Drawing.Point(571, 701)
        Me.TextBox224.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox224.MaxLength = 20
        Me.TextBox224.Name = "TextBox224"
        Me.TextBox224.Size = New System.Drawing.Size(101, 17)
        Me.TextBox224.TabIndex = 751
        Me.TextBox224.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox225.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox225.Enabled = False
        Me.TextBox225.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox225.ForeColor = System.Drawing.Color.Black
        Me.TextBox225.Location = New System.Drawing.Point(571, 718)
        Me.TextBox225.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox225.MaxLength = 20
        Me.TextBox225.Name = "TextBox225"
        Me.TextBox225.Size = New System.Drawing.Size(101, 17)
        Me.TextBox225.TabIndex = 750
        Me.TextBox225.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox226.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox226.Enabled = False
        Me.TextBox226.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox226.ForeColor = System.Drawing.Color.Black
        Me.TextBox226.Location = New System.Drawing.Point(571, 735)
        Me.TextBox226.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox226.MaxLength = 20
        Me.TextBox226.Name = "TextBox226"
        Me.TextBox226.Size = New System.Drawing.Size(101, 17)
        Me.TextBox226.TabIndex = 749
        Me.TextBox226.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox227.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox227.Enabled = False
        Me.TextBox227.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox227.ForeColor = System.Drawing.Color.Black
        Me.TextBox227.Location = New System.Drawing.Point(571, 752)
        Me.TextBox227.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox227.MaxLength = 20
        Me.TextBox227.Name = "TextBox227"
        Me.TextBox227.Size = New System.Drawing.Size(101, 17)
        Me.TextBox227.TabIndex = 748
        Me.TextBox227.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox228.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox228.Enabled = False
        Me.TextBox228.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox228.ForeColor = System.Drawing.Color.Black
        Me.TextBox228.Location = New System.Drawing.Point(571, 769)
        Me.TextBox228.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox228.MaxLength = 20
        Me.TextBox228.Name = "TextBox228"
        Me.TextBox228.Size = New System.Drawing.Size(101, 17)
        Me.TextBox228.TabIndex = 747
        Me.TextBox228.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox198.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox198.Enabled = False
        Me.TextBox198.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(442, 531)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox198.MaxLength = 20
        Me.TextBox198.Name = "TextBox198"
        Me.TextBox198.Size = New System.Drawing.Size(111, 17)
        Me.TextBox198.TabIndex = 746
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox199.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox199.Enabled = False
        Me.TextBox199.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(442, 548)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox199.MaxLength = 20
        Me.TextBox199.Name = "TextBox199"
        Me.TextBox199.Size = New System.Drawing.Size(111, 17)
        Me.TextBox199.TabIndex = 745
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox200.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox200.Enabled = False
        Me.TextBox200.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(442, 565)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox200.MaxLength = 20
        Me.TextBox200.Name = "TextBox200"
        Me.TextBox200.Size = New System.Drawing.Size(111, 17)
        Me.TextBox200.TabIndex = 744
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox201.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox201.Enabled = False
        Me.TextBox201.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(442, 582)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox201.MaxLength = 20
        Me.TextBox201.Name = "TextBox201"
        Me.TextBox201.Size = New System.Drawing.Size(111, 17)
        Me.TextBox201.TabIndex = 743
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox202.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox202.Enabled = False
        Me.TextBox202.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(442, 599)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox202.MaxLength = 20
        Me.TextBox202.Name = "TextBox202"
        Me.TextBox202.Size = New System.Drawing.Size(111, 17)
        Me.TextBox202.TabIndex = 742
        Me.TextBox202.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox203.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox203.Enabled = False
        Me.TextBox203.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(442, 616)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox203.MaxLength = 20
        Me.TextBox203.Name = "TextBox203"
        Me.TextBox203.Size = New System.Drawing.Size(111, 17)
        Me.TextBox203.TabIndex = 741
    End Sub

End Class
