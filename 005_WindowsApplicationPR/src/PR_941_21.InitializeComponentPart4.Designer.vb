Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox7.Location = New System.Drawing.Point(670, 128)
        Me.CheckBox7.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(508932)
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 335
        Me.CheckBox7.UseVisualStyleBackColor = False
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox30.Enabled = False
        Me.TextBox30.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(508954), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.ForeColor = System.Drawing.Color.Black
        Me.TextBox30.Location = New System.Drawing.Point(552, 75)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.MaxLength = 0
        Me.TextBox30.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(508998)
        Me.TextBox30.Size = New System.Drawing.Size(177, 21)
        Me.TextBox30.TabIndex = 331
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox29.Enabled = False
        Me.TextBox29.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509020), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.ForeColor = System.Drawing.Color.Black
        Me.TextBox29.Location = New System.Drawing.Point(50, 75)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.MaxLength = 0
        Me.TextBox29.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509064)
        Me.TextBox29.Size = New System.Drawing.Size(354, 21)
        Me.TextBox29.TabIndex = 330
        Me.C1PictureBox2.BackgroundImage = My.Resources.Resources.f941_3_21
        Me.C1PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509086)
        Me.C1PictureBox2.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox2.TabIndex = 329
        Me.C1PictureBox2.TabStop = False
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509116)
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(860, 660)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509136)
        Me.TabPage3.UseVisualStyleBackColor = True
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
        Me.Panel3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509160)
        Me.Panel3.Size = New System.Drawing.Size(854, 654)
        Me.Panel3.TabIndex = 0
        Me.TextBox179.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox179.Enabled = False
        Me.TextBox179.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509176), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox179.ForeColor = System.Drawing.Color.Black
        Me.TextBox179.Location = New System.Drawing.Point(310, 192)
        Me.TextBox179.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox179.MaxLength = 1
        Me.TextBox179.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509220)
        Me.TextBox179.Size = New System.Drawing.Size(23, 21)
        Me.TextBox179.TabIndex = 521
        Me.TextBox178.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox178.Enabled = False
        Me.TextBox178.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509244), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox178.ForeColor = System.Drawing.Color.Black
        Me.TextBox178.Location = New System.Drawing.Point(275, 192)
        Me.TextBox178.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox178.MaxLength = 1
        Me.TextBox178.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509288)
        Me.TextBox178.Size = New System.Drawing.Size(23, 21)
        Me.TextBox178.TabIndex = 520
        Me.TextBox177.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox177.Enabled = False
        Me.TextBox177.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509312), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox177.ForeColor = System.Drawing.Color.Black
        Me.TextBox177.Location = New System.Drawing.Point(240, 192)
        Me.TextBox177.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox177.MaxLength = 1
        Me.TextBox177.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509356)
        Me.TextBox177.Size = New System.Drawing.Size(23, 21)
        Me.TextBox177.TabIndex = 519
        Me.TextBox169.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox169.Enabled = False
        Me.TextBox169.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509380), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox169.ForeColor = System.Drawing.Color.Black
        Me.TextBox169.Location = New System.Drawing.Point(239, 126)
        Me.TextBox169.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox169.MaxLength = 1
        Me.TextBox169.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509424)
        Me.TextBox169.Size = New System.Drawing.Size(23, 21)
        Me.TextBox169.TabIndex = 518
        Me.TextBox170.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox170.Enabled = False
        Me.TextBox170.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509448), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox170.ForeColor = System.Drawing.Color.Black
        Me.TextBox170.Location = New System.Drawing.Point(294, 126)
        Me.TextBox170.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox170.MaxLength = 1
        Me.TextBox170.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509492)
        Me.TextBox170.Size = New System.Drawing.Size(23, 21)
        Me.TextBox170.TabIndex = 517
        Me.TextBox171.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox171.Enabled = False
        Me.TextBox171.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509516), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox171.ForeColor = System.Drawing.Color.Black
        Me.TextBox171.Location = New System.Drawing.Point(329, 126)
        Me.TextBox171.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox171.MaxLength = 1
        Me.TextBox171.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509560)
        Me.TextBox171.Size = New System.Drawing.Size(23, 21)
        Me.TextBox171.TabIndex = 516
        Me.TextBox172.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox172.Enabled = False
        Me.TextBox172.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509584), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox172.ForeColor = System.Drawing.Color.Black
        Me.TextBox172.Location = New System.Drawing.Point(364, 126)
        Me.TextBox172.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox172.MaxLength = 1
        Me.TextBox172.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509628)
        Me.TextBox172.Size = New System.Drawing.Size(23, 21)
        Me.TextBox172.TabIndex = 515
        Me.TextBox173.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox173.Enabled = False
        Me.TextBox173.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509652), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox173.ForeColor = System.Drawing.Color.Black
        Me.TextBox173.Location = New System.Drawing.Point(399, 126)
        Me.TextBox173.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox173.MaxLength = 1
        Me.TextBox173.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509696)
        Me.TextBox173.Size = New System.Drawing.Size(23, 21)
        Me.TextBox173.TabIndex = 514
        Me.TextBox174.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox174.Enabled = False
        Me.TextBox174.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509720), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox174.ForeColor = System.Drawing.Color.Black
        Me.TextBox174.Location = New System.Drawing.Point(434, 126)
        Me.TextBox174.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox174.MaxLength = 1
        Me.TextBox174.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509764)
        Me.TextBox174.Size = New System.Drawing.Size(23, 21)
        Me.TextBox174.TabIndex = 513
        Me.TextBox175.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox175.Enabled = False
        Me.TextBox175.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509788), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox175.ForeColor = System.Drawing.Color.Black
        Me.TextBox175.Location = New System.Drawing.Point(469, 126)
        Me.TextBox175.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox175.MaxLength = 1
        Me.TextBox175.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509832)
        Me.TextBox175.Size = New System.Drawing.Size(23, 21)
        Me.TextBox175.TabIndex = 512
        Me.TextBox176.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox176.Enabled = False
        Me.TextBox176.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509856), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox176.ForeColor = System.Drawing.Color.Black
        Me.TextBox176.Location = New System.Drawing.Point(504, 126)
        Me.TextBox176.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox176.MaxLength = 1
        Me.TextBox176.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509900)
        Me.TextBox176.Size = New System.Drawing.Size(23, 21)
        Me.TextBox176.TabIndex = 511
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton9.Enabled = False
        Me.RadioButton9.Location = New System.Drawing.Point(583, 225)
        Me.RadioButton9.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509924)
        Me.RadioButton9.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton9.TabIndex = 510
        Me.RadioButton9.UseVisualStyleBackColor = False
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton10.Enabled = False
        Me.RadioButton10.Location = New System.Drawing.Point(583, 201)
        Me.RadioButton10.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509952)
        Me.RadioButton10.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton10.TabIndex = 509
        Me.RadioButton10.UseVisualStyleBackColor = False
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton11.Enabled = False
        Me.RadioButton11.Location = New System.Drawing.Point(583, 177)
        Me.RadioButton11.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(509982)
        Me.RadioButton11.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton11.TabIndex = 508
        Me.RadioButton11.UseVisualStyleBackColor = False
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Enabled = False
        Me.RadioButton12.Location = New System.Drawing.Point(583, 153)
        Me.RadioButton12.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510012)
        Me.RadioButton12.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton12.TabIndex = 507
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.UseVisualStyleBackColor = False
        Me.TextBox152.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox152.Enabled = False
        Me.TextBox152.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510042), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox152.ForeColor = System.Drawing.Color.Black
        Me.TextBox152.Location = New System.Drawing.Point(633, 1002)
        Me.TextBox152.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox152.MaxLength = 20
        Me.TextBox152.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510086)
        Me.TextBox152.Size = New System.Drawing.Size(160, 21)
        Me.TextBox152.TabIndex = 505
        Me.TextBox152.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox151.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox151.Enabled = False
        Me.TextBox151.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510110), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox151.ForeColor = System.Drawing.Color.Black
        Me.TextBox151.Location = New System.Drawing.Point(633, 812)
        Me.TextBox151.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox151.MaxLength = 20
        Me.TextBox151.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510154)
        Me.TextBox151.Size = New System.Drawing.Size(160, 21)
        Me.TextBox151.TabIndex = 504
        Me.TextBox151.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox150.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox150.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510178), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox150.ForeColor = System.Drawing.Color.Black
        Me.TextBox150.Location = New System.Drawing.Point(490, 930)
        Me.TextBox150.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox150.MaxLength = 20
        Me.TextBox150.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510222)
        Me.TextBox150.Size = New System.Drawing.Size(121, 21)
        Me.TextBox150.TabIndex = 503
        Me.TextBox150.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox149.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox149.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510246), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox149.ForeColor = System.Drawing.Color.Black
        Me.TextBox149.Location = New System.Drawing.Point(490, 905)
        Me.TextBox149.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox149.MaxLength = 20
        Me.TextBox149.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510290)
        Me.TextBox149.Size = New System.Drawing.Size(121, 21)
        Me.TextBox149.TabIndex = 502
        Me.TextBox149.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox148.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox148.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510314), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox148.ForeColor = System.Drawing.Color.Black
        Me.TextBox148.Location = New System.Drawing.Point(490, 880)
        Me.TextBox148.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox148.MaxLength = 20
        Me.TextBox148.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510358)
        Me.TextBox148.Size = New System.Drawing.Size(121, 21)
        Me.TextBox148.TabIndex = 501
        Me.TextBox148.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox147.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox147.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510382), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox147.ForeColor = System.Drawing.Color.Black
        Me.TextBox147.Location = New System.Drawing.Point(490, 855)
        Me.TextBox147.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox147.MaxLength = 20
        Me.TextBox147.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510426)
        Me.TextBox147.Size = New System.Drawing.Size(121, 21)
        Me.TextBox147.TabIndex = 500
        Me.TextBox147.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox146.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox146.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510450), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox146.ForeColor = System.Drawing.Color.Black
        Me.TextBox146.Location = New System.Drawing.Point(490, 830)
        Me.TextBox146.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox146.MaxLength = 20
        Me.TextBox146.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510494)
        Me.TextBox146.Size = New System.Drawing.Size(121, 21)
        Me.TextBox146.TabIndex = 499
        Me.TextBox146.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox145.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox145.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510518), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox145.ForeColor = System.Drawing.Color.Black
        Me.TextBox145.Location = New System.Drawing.Point(490, 805)
        Me.TextBox145.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox145.MaxLength = 20
        Me.TextBox145.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510562)
        Me.TextBox145.Size = New System.Drawing.Size(121, 21)
        Me.TextBox145.TabIndex = 498
        Me.TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox144.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox144.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510586), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox144.ForeColor = System.Drawing.Color.Black
        Me.TextBox144.Location = New System.Drawing.Point(490, 780)
        Me.TextBox144.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox144.MaxLength = 20
        Me.TextBox144.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510630)
        Me.TextBox144.Size = New System.Drawing.Size(121, 21)
        Me.TextBox144.TabIndex = 497
        Me.TextBox144.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox143.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox143.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510654), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox143.ForeColor = System.Drawing.Color.Black
        Me.TextBox143.Location = New System.Drawing.Point(350, 955)
        Me.TextBox143.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox143.MaxLength = 20
        Me.TextBox143.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510698)
        Me.TextBox143.Size = New System.Drawing.Size(121, 21)
        Me.TextBox143.TabIndex = 496
        Me.TextBox143.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox142.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox142.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510722), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox142.ForeColor = System.Drawing.Color.Black
        Me.TextBox142.Location = New System.Drawing.Point(350, 930)
        Me.TextBox142.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox142.MaxLength = 20
        Me.TextBox142.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510766)
        Me.TextBox142.Size = New System.Drawing.Size(121, 21)
        Me.TextBox142.TabIndex = 495
        Me.TextBox142.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox141.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox141.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510790), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox141.ForeColor = System.Drawing.Color.Black
        Me.TextBox141.Location = New System.Drawing.Point(350, 905)
        Me.TextBox141.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox141.MaxLength = 20
        Me.TextBox141.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510834)
        Me.TextBox141.Size = New System.Drawing.Size(121, 21)
        Me.TextBox141.TabIndex = 494
        Me.TextBox141.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox140.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox140.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510858), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox140.ForeColor = System.Drawing.Color.Black
        Me.TextBox140.Location = New System.Drawing.Point(350, 880)
        Me.TextBox140.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox140.MaxLength = 20
        Me.TextBox140.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510902)
        Me.TextBox140.Size = New System.Drawing.Size(121, 21)
        Me.TextBox140.TabIndex = 493
        Me.TextBox140.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox139.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox139.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510926), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox139.ForeColor = System.Drawing.Color.Black
        Me.TextBox139.Location = New System.Drawing.Point(350, 855)
        Me.TextBox139.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox139.MaxLength = 20
        Me.TextBox139.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510970)
        Me.TextBox139.Size = New System.Drawing.Size(121, 21)
        Me.TextBox139.TabIndex = 492
        Me.TextBox139.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox138.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox138.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(510994), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox138.ForeColor = System.Drawing.Color.Black
        Me.TextBox138.Location = New System.Drawing.Point(350, 830)
        Me.TextBox138.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox138.MaxLength = 20
        Me.TextBox138.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511038)
        Me.TextBox138.Size = New System.Drawing.Size(121, 21)
        Me.TextBox138.TabIndex = 491
        Me.TextBox138.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox137.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox137.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511062), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox137.ForeColor = System.Drawing.Color.Black
        Me.TextBox137.Location = New System.Drawing.Point(350, 805)
        Me.TextBox137.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox137.MaxLength = 20
        Me.TextBox137.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511106)
        Me.TextBox137.Size = New System.Drawing.Size(121, 21)
        Me.TextBox137.TabIndex = 490
        Me.TextBox137.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox136.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox136.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511130), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox136.ForeColor = System.Drawing.Color.Black
        Me.TextBox136.Location = New System.Drawing.Point(350, 780)
        Me.TextBox136.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox136.MaxLength = 20
        Me.TextBox136.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511174)
        Me.TextBox136.Size = New System.Drawing.Size(121, 21)
        Me.TextBox136.TabIndex = 489
        Me.TextBox136.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox135.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox135.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511198), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox135.ForeColor = System.Drawing.Color.Black
        Me.TextBox135.Location = New System.Drawing.Point(211, 955)
        Me.TextBox135.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox135.MaxLength = 20
        Me.TextBox135.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511242)
        Me.TextBox135.Size = New System.Drawing.Size(121, 21)
        Me.TextBox135.TabIndex = 488
        Me.TextBox135.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox134.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox134.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511266), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox134.ForeColor = System.Drawing.Color.Black
        Me.TextBox134.Location = New System.Drawing.Point(211, 930)
        Me.TextBox134.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox134.MaxLength = 20
        Me.TextBox134.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511310)
        Me.TextBox134.Size = New System.Drawing.Size(121, 21)
        Me.TextBox134.TabIndex = 487
        Me.TextBox134.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox133.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox133.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511334), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox133.ForeColor = System.Drawing.Color.Black
        Me.TextBox133.Location = New System.Drawing.Point(211, 905)
        Me.TextBox133.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox133.MaxLength = 20
        Me.TextBox133.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511378)
        Me.TextBox133.Size = New System.Drawing.Size(121, 21)
        Me.TextBox133.TabIndex = 486
        Me.TextBox133.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox132.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox132.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511402), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox132.ForeColor = System.Drawing.Color.Black
        Me.TextBox132.Location = New System.Drawing.Point(211, 880)
        Me.TextBox132.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox132.MaxLength = 20
        Me.TextBox132.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511446)
        Me.TextBox132.Size = New System.Drawing.Size(121, 21)
        Me.TextBox132.TabIndex = 485
        Me.TextBox132.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox131.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox131.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511470), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox131.ForeColor = System.Drawing.Color.Black
        Me.TextBox131.Location = New System.Drawing.Point(211, 855)
        Me.TextBox131.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox131.MaxLength = 20
        Me.TextBox131.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511514)
        Me.TextBox131.Size = New System.Drawing.Size(121, 21)
        Me.TextBox131.TabIndex = 484
        Me.TextBox131.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox130.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox130.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511538), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox130.ForeColor = System.Drawing.Color.Black
        Me.TextBox130.Location = New System.Drawing.Point(211, 830)
        Me.TextBox130.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox130.MaxLength = 20
        Me.TextBox130.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511582)
        Me.TextBox130.Size = New System.Drawing.Size(121, 21)
        Me.TextBox130.TabIndex = 483
        Me.TextBox130.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox129.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox129.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511606), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox129.ForeColor = System.Drawing.Color.Black
        Me.TextBox129.Location = New System.Drawing.Point(211, 805)
        Me.TextBox129.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox129.MaxLength = 20
        Me.TextBox129.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511650)
        Me.TextBox129.Size = New System.Drawing.Size(121, 21)
        Me.TextBox129.TabIndex = 482
        Me.TextBox129.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox128.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox128.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511674), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox128.ForeColor = System.Drawing.Color.Black
        Me.TextBox128.Location = New System.Drawing.Point(211, 780)
        Me.TextBox128.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox128.MaxLength = 20
        Me.TextBox128.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511718)
        Me.TextBox128.Size = New System.Drawing.Size(121, 21)
        Me.TextBox128.TabIndex = 481
        Me.TextBox128.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox127.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox127.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511742), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox127.ForeColor = System.Drawing.Color.Black
        Me.TextBox127.Location = New System.Drawing.Point(72, 955)
        Me.TextBox127.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox127.MaxLength = 20
        Me.TextBox127.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511786)
        Me.TextBox127.Size = New System.Drawing.Size(121, 21)
        Me.TextBox127.TabIndex = 480
        Me.TextBox127.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox126.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox126.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511810), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox126.ForeColor = System.Drawing.Color.Black
        Me.TextBox126.Location = New System.Drawing.Point(72, 930)
        Me.TextBox126.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox126.MaxLength = 20
        Me.TextBox126.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511854)
        Me.TextBox126.Size = New System.Drawing.Size(121, 21)
        Me.TextBox126.TabIndex = 479
        Me.TextBox126.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox125.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox125.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511878), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox125.ForeColor = System.Drawing.Color.Black
        Me.TextBox125.Location = New System.Drawing.Point(72, 905)
        Me.TextBox125.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox125.MaxLength = 20
        Me.TextBox125.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511922)
        Me.TextBox125.Size = New System.Drawing.Size(121, 21)
        Me.TextBox125.TabIndex = 478
        Me.TextBox125.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox124.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox124.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511946), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox124.ForeColor = System.Drawing.Color.Black
        Me.TextBox124.Location = New System.Drawing.Point(72, 880)
        Me.TextBox124.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox124.MaxLength = 20
        Me.TextBox124.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(511990)
        Me.TextBox124.Size = New System.Drawing.Size(121, 21)
        Me.TextBox124.TabIndex = 477
        Me.TextBox124.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox123.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox123.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512014), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox123.ForeColor = System.Drawing.Color.Black
        Me.TextBox123.Location = New System.Drawing.Point(72, 855)
        Me.TextBox123.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox123.MaxLength = 20
        Me.TextBox123.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512058)
        Me.TextBox123.Size = New System.Drawing.Size(121, 21)
        Me.TextBox123.TabIndex = 476
        Me.TextBox123.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox122.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox122.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512082), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox122.ForeColor = System.Drawing.Color.Black
        Me.TextBox122.Location = New System.Drawing.Point(72, 830)
        Me.TextBox122.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox122.MaxLength = 20
        Me.TextBox122.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512126)
        Me.TextBox122.Size = New System.Drawing.Size(121, 21)
        Me.TextBox122.TabIndex = 475
        Me.TextBox122.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox121.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox121.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512150), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox121.ForeColor = System.Drawing.Color.Black
        Me.TextBox121.Location = New System.Drawing.Point(72, 805)
        Me.TextBox121.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox121.MaxLength = 20
        Me.TextBox121.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512194)
        Me.TextBox121.Size = New System.Drawing.Size(121, 21)
        Me.TextBox121.TabIndex = 474
        Me.TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox120.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox120.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512218), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox120.ForeColor = System.Drawing.Color.Black
        Me.TextBox120.Location = New System.Drawing.Point(72, 780)
        Me.TextBox120.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox120.MaxLength = 20
        Me.TextBox120.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512262)
        Me.TextBox120.Size = New System.Drawing.Size(121, 21)
        Me.TextBox120.TabIndex = 473
        Me.TextBox120.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox119.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox119.Enabled = False
        Me.TextBox119.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(512286), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox119.ForeColor = System.Drawing.Color.Black
        Me.TextBox119.Location = New System.Drawing.Point(633, 593)
        Me.TextBox119.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox119.MaxLength = 20
    End Sub
End Class
