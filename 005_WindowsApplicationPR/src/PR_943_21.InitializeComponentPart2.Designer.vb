Partial Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.Enabled = False
        Me.TextBox10.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(617864), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(680, 393)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(617908)
        Me.TextBox10.Size = New System.Drawing.Size(120, 18)
        Me.TextBox10.TabIndex = 411
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox9.Enabled = False
        Me.TextBox9.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(617930), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(528, 322)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(617974)
        Me.TextBox9.Size = New System.Drawing.Size(122, 18)
        Me.TextBox9.TabIndex = 410
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox8.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(617994), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(680, 296)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618038)
        Me.TextBox8.Size = New System.Drawing.Size(120, 18)
        Me.TextBox8.TabIndex = 409
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618058), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(498, 242)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618102)
        Me.TextBox7.Size = New System.Drawing.Size(102, 21)
        Me.TextBox7.TabIndex = 408
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618122), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(436, 242)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 2
        Me.TextBox6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618166)
        Me.TextBox6.Size = New System.Drawing.Size(54, 21)
        Me.TextBox6.TabIndex = 407
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618186), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(182, 242)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 0
        Me.TextBox5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618230)
        Me.TextBox5.Size = New System.Drawing.Size(246, 21)
        Me.TextBox5.TabIndex = 406
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618250), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(182, 207)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618294)
        Me.TextBox4.Size = New System.Drawing.Size(494, 21)
        Me.TextBox4.TabIndex = 405
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618314), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(182, 175)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618358)
        Me.TextBox3.Size = New System.Drawing.Size(494, 21)
        Me.TextBox3.TabIndex = 404
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618378), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(182, 143)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618422)
        Me.TextBox2.Size = New System.Drawing.Size(288, 21)
        Me.TextBox2.TabIndex = 403
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618442), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(498, 143)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618486)
        Me.TextBox1.Size = New System.Drawing.Size(178, 21)
        Me.TextBox1.TabIndex = 402
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Location = New System.Drawing.Point(785, 275)
        Me.CheckBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618506)
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 401
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1PictureBox1
        '
        Me.C1PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.C1PictureBox1.BackgroundImage = My.Resources.Resources._21_f943_1
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618528)
        Me.C1PictureBox1.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox1.TabIndex = 324
        Me.C1PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618558)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(860, 660)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618578)
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.TextBox467)
        Me.Panel2.Controls.Add(Me.TextBox466)
        Me.Panel2.Controls.Add(Me.TextBox465)
        Me.Panel2.Controls.Add(Me.TextBox464)
        Me.Panel2.Controls.Add(Me.TextBox463)
        Me.Panel2.Controls.Add(Me.TextBox462)
        Me.Panel2.Controls.Add(Me.TextBox461)
        Me.Panel2.Controls.Add(Me.TextBox460)
        Me.Panel2.Controls.Add(Me.TextBox449)
        Me.Panel2.Controls.Add(Me.TextBox448)
        Me.Panel2.Controls.Add(Me.TextBox447)
        Me.Panel2.Controls.Add(Me.TextBox446)
        Me.Panel2.Controls.Add(Me.TextBox47)
        Me.Panel2.Controls.Add(Me.TextBox33)
        Me.Panel2.Controls.Add(Me.TextBox32)
        Me.Panel2.Controls.Add(Me.TextBox31)
        Me.Panel2.Controls.Add(Me.TextBox30)
        Me.Panel2.Controls.Add(Me.TextBox29)
        Me.Panel2.Controls.Add(Me.CheckBox5)
        Me.Panel2.Controls.Add(Me.CheckBox4)
        Me.Panel2.Controls.Add(Me.TextBox28)
        Me.Panel2.Controls.Add(Me.TextBox27)
        Me.Panel2.Controls.Add(Me.TextBox26)
        Me.Panel2.Controls.Add(Me.TextBox25)
        Me.Panel2.Controls.Add(Me.TextBox24)
        Me.Panel2.Controls.Add(Me.TextBox23)
        Me.Panel2.Controls.Add(Me.TextBox22)
        Me.Panel2.Controls.Add(Me.TextBox21)
        Me.Panel2.Controls.Add(Me.TextBox20)
        Me.Panel2.Controls.Add(Me.CheckBox3)
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.C1PictureBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618594)
        Me.Panel2.Size = New System.Drawing.Size(854, 654)
        Me.Panel2.TabIndex = 0
        '
        'TextBox467
        '
        Me.TextBox467.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox467.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618610), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox467.ForeColor = System.Drawing.Color.Black
        Me.TextBox467.Location = New System.Drawing.Point(681, 328)
        Me.TextBox467.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox467.MaxLength = 20
        Me.TextBox467.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618654)
        Me.TextBox467.Size = New System.Drawing.Size(120, 18)
        Me.TextBox467.TabIndex = 463
        Me.TextBox467.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox466
        '
        Me.TextBox466.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox466.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618678), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox466.ForeColor = System.Drawing.Color.Black
        Me.TextBox466.Location = New System.Drawing.Point(681, 302)
        Me.TextBox466.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox466.MaxLength = 20
        Me.TextBox466.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618722)
        Me.TextBox466.Size = New System.Drawing.Size(120, 18)
        Me.TextBox466.TabIndex = 462
        Me.TextBox466.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox465
        '
        Me.TextBox465.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox465.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618746), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox465.ForeColor = System.Drawing.Color.Black
        Me.TextBox465.Location = New System.Drawing.Point(681, 276)
        Me.TextBox465.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox465.MaxLength = 20
        Me.TextBox465.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618790)
        Me.TextBox465.Size = New System.Drawing.Size(120, 18)
        Me.TextBox465.TabIndex = 461
        Me.TextBox465.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox464
        '
        Me.TextBox464.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox464.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618814), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox464.ForeColor = System.Drawing.Color.Black
        Me.TextBox464.Location = New System.Drawing.Point(681, 250)
        Me.TextBox464.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox464.MaxLength = 20
        Me.TextBox464.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618858)
        Me.TextBox464.Size = New System.Drawing.Size(120, 18)
        Me.TextBox464.TabIndex = 460
        Me.TextBox464.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox463
        '
        Me.TextBox463.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox463.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618882), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox463.ForeColor = System.Drawing.Color.Black
        Me.TextBox463.Location = New System.Drawing.Point(681, 224)
        Me.TextBox463.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox463.MaxLength = 20
        Me.TextBox463.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618926)
        Me.TextBox463.Size = New System.Drawing.Size(120, 18)
        Me.TextBox463.TabIndex = 459
        Me.TextBox463.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox462
        '
        Me.TextBox462.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox462.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618950), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox462.ForeColor = System.Drawing.Color.Black
        Me.TextBox462.Location = New System.Drawing.Point(681, 198)
        Me.TextBox462.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox462.MaxLength = 20
        Me.TextBox462.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(618994)
        Me.TextBox462.Size = New System.Drawing.Size(120, 18)
        Me.TextBox462.TabIndex = 458
        Me.TextBox462.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox461
        '
        Me.TextBox461.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox461.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619018), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox461.ForeColor = System.Drawing.Color.Black
        Me.TextBox461.Location = New System.Drawing.Point(681, 172)
        Me.TextBox461.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox461.MaxLength = 20
        Me.TextBox461.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619062)
        Me.TextBox461.Size = New System.Drawing.Size(120, 18)
        Me.TextBox461.TabIndex = 457
        Me.TextBox461.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox460
        '
        Me.TextBox460.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox460.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619086), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox460.ForeColor = System.Drawing.Color.Black
        Me.TextBox460.Location = New System.Drawing.Point(681, 87)
        Me.TextBox460.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox460.MaxLength = 20
        Me.TextBox460.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619130)
        Me.TextBox460.Size = New System.Drawing.Size(120, 18)
        Me.TextBox460.TabIndex = 456
        Me.TextBox460.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox449
        '
        Me.TextBox449.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox449.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619154), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox449.ForeColor = System.Drawing.Color.Black
        Me.TextBox449.Location = New System.Drawing.Point(681, 786)
        Me.TextBox449.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox449.MaxLength = 20
        Me.TextBox449.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619198)
        Me.TextBox449.Size = New System.Drawing.Size(120, 18)
        Me.TextBox449.TabIndex = 454
        Me.TextBox449.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox448
        '
        Me.TextBox448.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox448.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619222), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox448.ForeColor = System.Drawing.Color.Black
        Me.TextBox448.Location = New System.Drawing.Point(681, 764)
        Me.TextBox448.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox448.MaxLength = 20
        Me.TextBox448.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619266)
        Me.TextBox448.Size = New System.Drawing.Size(120, 18)
        Me.TextBox448.TabIndex = 453
        Me.TextBox448.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox447
        '
        Me.TextBox447.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox447.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619290), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox447.ForeColor = System.Drawing.Color.Black
        Me.TextBox447.Location = New System.Drawing.Point(681, 738)
        Me.TextBox447.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox447.MaxLength = 20
        Me.TextBox447.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619334)
        Me.TextBox447.Size = New System.Drawing.Size(120, 18)
        Me.TextBox447.TabIndex = 452
        Me.TextBox447.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox446
        '
        Me.TextBox446.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox446.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619358), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox446.ForeColor = System.Drawing.Color.Black
        Me.TextBox446.Location = New System.Drawing.Point(681, 706)
        Me.TextBox446.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox446.MaxLength = 20
        Me.TextBox446.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619402)
        Me.TextBox446.Size = New System.Drawing.Size(120, 18)
        Me.TextBox446.TabIndex = 451
        Me.TextBox446.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox47
        '
        Me.TextBox47.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox47.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619426), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.ForeColor = System.Drawing.Color.Black
        Me.TextBox47.Location = New System.Drawing.Point(681, 380)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox47.MaxLength = 20
        Me.TextBox47.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619470)
        Me.TextBox47.Size = New System.Drawing.Size(120, 18)
        Me.TextBox47.TabIndex = 450
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox33.Enabled = False
        Me.TextBox33.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619492), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(684, 664)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.MaxLength = 20
        Me.TextBox33.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619536)
        Me.TextBox33.Size = New System.Drawing.Size(120, 18)
        Me.TextBox33.TabIndex = 449
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox32.Enabled = False
        Me.TextBox32.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619558), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(684, 589)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.MaxLength = 20
        Me.TextBox32.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619602)
        Me.TextBox32.Size = New System.Drawing.Size(120, 18)
        Me.TextBox32.TabIndex = 448
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox31.Enabled = False
        Me.TextBox31.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619624), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(684, 564)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 20
        Me.TextBox31.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619668)
        Me.TextBox31.Size = New System.Drawing.Size(120, 18)
        Me.TextBox31.TabIndex = 447
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox30.Enabled = False
        Me.TextBox30.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619690), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.ForeColor = System.Drawing.Color.Black
        Me.TextBox30.Location = New System.Drawing.Point(429, 664)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.MaxLength = 20
        Me.TextBox30.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619734)
        Me.TextBox30.Size = New System.Drawing.Size(120, 18)
        Me.TextBox30.TabIndex = 446
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox29.Enabled = False
        Me.TextBox29.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619756), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.ForeColor = System.Drawing.Color.Black
        Me.TextBox29.Location = New System.Drawing.Point(429, 639)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.MaxLength = 20
        Me.TextBox29.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619800)
        Me.TextBox29.Size = New System.Drawing.Size(120, 18)
        Me.TextBox29.TabIndex = 445
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox5.Location = New System.Drawing.Point(780, 478)
        Me.CheckBox5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619822)
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 444
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox4.Location = New System.Drawing.Point(780, 452)
        Me.CheckBox4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619844)
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 443
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox28.Enabled = False
        Me.TextBox28.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619866), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.Location = New System.Drawing.Point(429, 614)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.MaxLength = 20
        Me.TextBox28.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619910)
        Me.TextBox28.Size = New System.Drawing.Size(120, 18)
        Me.TextBox28.TabIndex = 442
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox27.Enabled = False
        Me.TextBox27.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619932), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.ForeColor = System.Drawing.Color.Black
        Me.TextBox27.Location = New System.Drawing.Point(429, 589)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.MaxLength = 20
        Me.TextBox27.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619976)
        Me.TextBox27.Size = New System.Drawing.Size(120, 18)
        Me.TextBox27.TabIndex = 441
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox26.Enabled = False
        Me.TextBox26.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(619998), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ForeColor = System.Drawing.Color.Black
        Me.TextBox26.Location = New System.Drawing.Point(429, 564)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.MaxLength = 20
        Me.TextBox26.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620042)
        Me.TextBox26.Size = New System.Drawing.Size(120, 18)
        Me.TextBox26.TabIndex = 440
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox25.Enabled = False
        Me.TextBox25.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620064), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.ForeColor = System.Drawing.Color.Black
        Me.TextBox25.Location = New System.Drawing.Point(181, 664)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox25.MaxLength = 20
        Me.TextBox25.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620108)
        Me.TextBox25.Size = New System.Drawing.Size(120, 18)
        Me.TextBox25.TabIndex = 439
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox24.Enabled = False
        Me.TextBox24.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620130), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.ForeColor = System.Drawing.Color.Black
        Me.TextBox24.Location = New System.Drawing.Point(181, 639)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.MaxLength = 20
        Me.TextBox24.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620174)
        Me.TextBox24.Size = New System.Drawing.Size(120, 18)
        Me.TextBox24.TabIndex = 438
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox23.Enabled = False
        Me.TextBox23.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620196), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.ForeColor = System.Drawing.Color.Black
        Me.TextBox23.Location = New System.Drawing.Point(181, 614)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.MaxLength = 20
        Me.TextBox23.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620240)
        Me.TextBox23.Size = New System.Drawing.Size(120, 18)
        Me.TextBox23.TabIndex = 437
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox22.Enabled = False
        Me.TextBox22.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620262), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.Color.Black
        Me.TextBox22.Location = New System.Drawing.Point(181, 589)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.MaxLength = 20
        Me.TextBox22.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620306)
        Me.TextBox22.Size = New System.Drawing.Size(120, 18)
        Me.TextBox22.TabIndex = 436
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.Enabled = False
        Me.TextBox21.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620328), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.ForeColor = System.Drawing.Color.Black
        Me.TextBox21.Location = New System.Drawing.Point(181, 564)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 20
        Me.TextBox21.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620372)
        Me.TextBox21.Size = New System.Drawing.Size(120, 18)
        Me.TextBox21.TabIndex = 435
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox20.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620394), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.ForeColor = System.Drawing.Color.Black
        Me.TextBox20.Location = New System.Drawing.Point(681, 354)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620438)
        Me.TextBox20.Size = New System.Drawing.Size(120, 18)
        Me.TextBox20.TabIndex = 434
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox3.Location = New System.Drawing.Point(315, 402)
        Me.CheckBox3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620460)
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 433
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox2.Location = New System.Drawing.Point(170, 402)
        Me.CheckBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620482)
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 432
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'C1PictureBox2
        '
        Me.C1PictureBox2.BackgroundImage = My.Resources.Resources._21_f943_2
        Me.C1PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620504)
        Me.C1PictureBox2.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox2.TabIndex = 329
        Me.C1PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620534)
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(860, 660)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620554)
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.TextBox474)
        Me.Panel3.Controls.Add(Me.TextBox473)
        Me.Panel3.Controls.Add(Me.TextBox472)
        Me.Panel3.Controls.Add(Me.TextBox471)
        Me.Panel3.Controls.Add(Me.TextBox470)
        Me.Panel3.Controls.Add(Me.TextBox469)
        Me.Panel3.Controls.Add(Me.TextBox468)
        Me.Panel3.Controls.Add(Me.TextBox450)
        Me.Panel3.Controls.Add(Me.TextBox443)
        Me.Panel3.Controls.Add(Me.TextBox442)
        Me.Panel3.Controls.Add(Me.TextBox441)
        Me.Panel3.Controls.Add(Me.TextBox46)
        Me.Panel3.Controls.Add(Me.TextBox45)
        Me.Panel3.Controls.Add(Me.TextBox44)
        Me.Panel3.Controls.Add(Me.TextBox43)
        Me.Panel3.Controls.Add(Me.TextBox42)
        Me.Panel3.Controls.Add(Me.TextBox41)
        Me.Panel3.Controls.Add(Me.TextBox40)
        Me.Panel3.Controls.Add(Me.TextBox39)
        Me.Panel3.Controls.Add(Me.TextBox38)
        Me.Panel3.Controls.Add(Me.TextBox37)
        Me.Panel3.Controls.Add(Me.TextBox36)
        Me.Panel3.Controls.Add(Me.TextBox35)
        Me.Panel3.Controls.Add(Me.TextBox34)
        Me.Panel3.Controls.Add(Me.CheckBox8)
        Me.Panel3.Controls.Add(Me.CheckBox7)
        Me.Panel3.Controls.Add(Me.CheckBox6)
        Me.Panel3.Controls.Add(Me.C1PictureBox3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620570)
        Me.Panel3.Size = New System.Drawing.Size(854, 654)
        Me.Panel3.TabIndex = 0
        '
        'TextBox474
        '
        Me.TextBox474.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox474.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620586), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox474.ForeColor = System.Drawing.Color.Black
        Me.TextBox474.Location = New System.Drawing.Point(679, 327)
        Me.TextBox474.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox474.MaxLength = 20
        Me.TextBox474.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620630)
        Me.TextBox474.Size = New System.Drawing.Size(120, 18)
        Me.TextBox474.TabIndex = 463
        Me.TextBox474.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox473
        '
        Me.TextBox473.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox473.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620654), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox473.ForeColor = System.Drawing.Color.Black
        Me.TextBox473.Location = New System.Drawing.Point(679, 280)
        Me.TextBox473.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox473.MaxLength = 20
        Me.TextBox473.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620698)
        Me.TextBox473.Size = New System.Drawing.Size(120, 18)
        Me.TextBox473.TabIndex = 462
        Me.TextBox473.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox472
        '
        Me.TextBox472.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox472.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620722), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox472.ForeColor = System.Drawing.Color.Black
        Me.TextBox472.Location = New System.Drawing.Point(679, 227)
        Me.TextBox472.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox472.MaxLength = 20
        Me.TextBox472.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620766)
        Me.TextBox472.Size = New System.Drawing.Size(120, 18)
        Me.TextBox472.TabIndex = 461
        Me.TextBox472.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox471
        '
        Me.TextBox471.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox471.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620790), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox471.ForeColor = System.Drawing.Color.Black
        Me.TextBox471.Location = New System.Drawing.Point(679, 201)
        Me.TextBox471.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox471.MaxLength = 20
        Me.TextBox471.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620834)
        Me.TextBox471.Size = New System.Drawing.Size(120, 18)
        Me.TextBox471.TabIndex = 460
        Me.TextBox471.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox470
        '
        Me.TextBox470.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox470.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620858), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox470.ForeColor = System.Drawing.Color.Black
        Me.TextBox470.Location = New System.Drawing.Point(679, 175)
        Me.TextBox470.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox470.MaxLength = 20
        Me.TextBox470.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620902)
        Me.TextBox470.Size = New System.Drawing.Size(120, 18)
        Me.TextBox470.TabIndex = 459
        Me.TextBox470.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox469
        '
        Me.TextBox469.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox469.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620926), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox469.ForeColor = System.Drawing.Color.Black
        Me.TextBox469.Location = New System.Drawing.Point(679, 140)
        Me.TextBox469.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox469.MaxLength = 20
        Me.TextBox469.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620970)
        Me.TextBox469.Size = New System.Drawing.Size(120, 18)
        Me.TextBox469.TabIndex = 458
        Me.TextBox469.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox468
        '
        Me.TextBox468.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox468.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(620994), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox468.ForeColor = System.Drawing.Color.Black
        Me.TextBox468.Location = New System.Drawing.Point(679, 114)
        Me.TextBox468.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox468.MaxLength = 20
        Me.TextBox468.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621038)
        Me.TextBox468.Size = New System.Drawing.Size(120, 18)
        Me.TextBox468.TabIndex = 457
        Me.TextBox468.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox450
        '
        Me.TextBox450.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox450.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621062), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox450.ForeColor = System.Drawing.Color.Black
        Me.TextBox450.Location = New System.Drawing.Point(679, 88)
        Me.TextBox450.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox450.MaxLength = 20
        Me.TextBox450.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621106)
        Me.TextBox450.Size = New System.Drawing.Size(120, 18)
        Me.TextBox450.TabIndex = 456
        Me.TextBox450.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox443
        '
        Me.TextBox443.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox443.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621130), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox443.ForeColor = System.Drawing.Color.Black
        Me.TextBox443.Location = New System.Drawing.Point(133, 535)
        Me.TextBox443.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox443.MaxLength = 20
        Me.TextBox443.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621174)
        Me.TextBox443.Size = New System.Drawing.Size(198, 18)
        Me.TextBox443.TabIndex = 445
        '
        'TextBox442
        '
        Me.TextBox442.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox442.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621198), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox442.ForeColor = System.Drawing.Color.Black
        Me.TextBox442.Location = New System.Drawing.Point(717, 535)
        Me.TextBox442.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox442.MaxLength = 20
        Me.TextBox442.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621242)
        Me.TextBox442.Size = New System.Drawing.Size(101, 18)
        Me.TextBox442.TabIndex = 444
        '
        'TextBox441
        '
        Me.TextBox441.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox441.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621266), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox441.ForeColor = System.Drawing.Color.Black
        Me.TextBox441.Location = New System.Drawing.Point(396, 474)
        Me.TextBox441.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox441.MaxLength = 20
        Me.TextBox441.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621310)
        Me.TextBox441.Size = New System.Drawing.Size(188, 18)
        Me.TextBox441.TabIndex = 443
        Me.TextBox441.Visible = False
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox46.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621334), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.ForeColor = System.Drawing.Color.Black
        Me.TextBox46.Location = New System.Drawing.Point(674, 572)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.MaxLength = 20
        Me.TextBox46.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(621378)
    End Sub
End Class
