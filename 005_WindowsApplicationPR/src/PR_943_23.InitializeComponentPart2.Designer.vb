Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Windows Form Designer generated code"

    Private Sub InitializeComponentPart2()
        Me.TextBox7.Size = New System.Drawing.Size(102, 21)
        Me.TextBox7.TabIndex = 408
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(436, 242)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 2
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(54, 21)
        Me.TextBox6.TabIndex = 407
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(182, 242)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 0
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(246, 21)
        Me.TextBox5.TabIndex = 406
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(182, 207)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(494, 21)
        Me.TextBox4.TabIndex = 405
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(182, 175)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(494, 21)
        Me.TextBox3.TabIndex = 404
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(182, 143)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(288, 21)
        Me.TextBox2.TabIndex = 403
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(498, 143)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(178, 21)
        Me.TextBox1.TabIndex = 402
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Location = New System.Drawing.Point(774, 275)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 401
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1PictureBox1
        '
        Me.C1PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.C1PictureBox1.BackgroundImage = My.Resources.Resources._23_f943_1
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = "C1PictureBox1"
        Me.C1PictureBox1.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox1.TabIndex = 324
        Me.C1PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(860, 660)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.TextBox465)
        Me.Panel2.Controls.Add(Me.TextBox463)
        Me.Panel2.Controls.Add(Me.TextBox461)
        Me.Panel2.Controls.Add(Me.TextBox460)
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
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(854, 654)
        Me.Panel2.TabIndex = 0
        '
        'TextBox465
        '
        Me.TextBox465.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox465.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox465.ForeColor = System.Drawing.Color.Black
        Me.TextBox465.Location = New System.Drawing.Point(681, 278)
        Me.TextBox465.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox465.MaxLength = 20
        Me.TextBox465.Name = "TextBox465"
        Me.TextBox465.Size = New System.Drawing.Size(120, 18)
        Me.TextBox465.TabIndex = 461
        Me.TextBox465.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox463
        '
        Me.TextBox463.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox463.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox463.ForeColor = System.Drawing.Color.Black
        Me.TextBox463.Location = New System.Drawing.Point(681, 224)
        Me.TextBox463.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox463.MaxLength = 20
        Me.TextBox463.Name = "TextBox463"
        Me.TextBox463.Size = New System.Drawing.Size(120, 18)
        Me.TextBox463.TabIndex = 459
        Me.TextBox463.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox461
        '
        Me.TextBox461.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox461.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox461.ForeColor = System.Drawing.Color.Black
        Me.TextBox461.Location = New System.Drawing.Point(681, 172)
        Me.TextBox461.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox461.MaxLength = 20
        Me.TextBox461.Name = "TextBox461"
        Me.TextBox461.Size = New System.Drawing.Size(120, 18)
        Me.TextBox461.TabIndex = 457
        Me.TextBox461.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox460
        '
        Me.TextBox460.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox460.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox460.ForeColor = System.Drawing.Color.Black
        Me.TextBox460.Location = New System.Drawing.Point(681, 87)
        Me.TextBox460.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox460.MaxLength = 20
        Me.TextBox460.Name = "TextBox460"
        Me.TextBox460.Size = New System.Drawing.Size(120, 18)
        Me.TextBox460.TabIndex = 456
        Me.TextBox460.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox447
        '
        Me.TextBox447.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox447.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox447.ForeColor = System.Drawing.Color.Black
        Me.TextBox447.Location = New System.Drawing.Point(681, 738)
        Me.TextBox447.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox447.MaxLength = 20
        Me.TextBox447.Name = "TextBox447"
        Me.TextBox447.Size = New System.Drawing.Size(120, 18)
        Me.TextBox447.TabIndex = 452
        Me.TextBox447.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox446
        '
        Me.TextBox446.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox446.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox446.ForeColor = System.Drawing.Color.Black
        Me.TextBox446.Location = New System.Drawing.Point(681, 706)
        Me.TextBox446.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox446.MaxLength = 20
        Me.TextBox446.Name = "TextBox446"
        Me.TextBox446.Size = New System.Drawing.Size(120, 18)
        Me.TextBox446.TabIndex = 451
        Me.TextBox446.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox47
        '
        Me.TextBox47.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox47.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.ForeColor = System.Drawing.Color.Black
        Me.TextBox47.Location = New System.Drawing.Point(681, 380)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox47.MaxLength = 20
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(120, 18)
        Me.TextBox47.TabIndex = 450
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox33.Enabled = False
        Me.TextBox33.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(684, 664)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.MaxLength = 20
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(120, 18)
        Me.TextBox33.TabIndex = 449
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox32.Enabled = False
        Me.TextBox32.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(684, 589)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.MaxLength = 20
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(120, 18)
        Me.TextBox32.TabIndex = 448
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox31.Enabled = False
        Me.TextBox31.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(684, 564)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 20
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(120, 18)
        Me.TextBox31.TabIndex = 447
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox30.Enabled = False
        Me.TextBox30.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.ForeColor = System.Drawing.Color.Black
        Me.TextBox30.Location = New System.Drawing.Point(429, 664)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.MaxLength = 20
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(120, 18)
        Me.TextBox30.TabIndex = 446
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox29.Enabled = False
        Me.TextBox29.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.ForeColor = System.Drawing.Color.Black
        Me.TextBox29.Location = New System.Drawing.Point(429, 639)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.MaxLength = 20
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(120, 18)
        Me.TextBox29.TabIndex = 445
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox5.Location = New System.Drawing.Point(770, 478)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 444
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox4.Location = New System.Drawing.Point(770, 449)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 443
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox28.Enabled = False
        Me.TextBox28.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.Location = New System.Drawing.Point(429, 614)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.MaxLength = 20
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(120, 18)
        Me.TextBox28.TabIndex = 442
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox27.Enabled = False
        Me.TextBox27.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.ForeColor = System.Drawing.Color.Black
        Me.TextBox27.Location = New System.Drawing.Point(429, 589)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.MaxLength = 20
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(120, 18)
        Me.TextBox27.TabIndex = 441
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox26.Enabled = False
        Me.TextBox26.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ForeColor = System.Drawing.Color.Black
        Me.TextBox26.Location = New System.Drawing.Point(429, 564)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.MaxLength = 20
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(120, 18)
        Me.TextBox26.TabIndex = 440
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox25.Enabled = False
        Me.TextBox25.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.ForeColor = System.Drawing.Color.Black
        Me.TextBox25.Location = New System.Drawing.Point(181, 664)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox25.MaxLength = 20
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(120, 18)
        Me.TextBox25.TabIndex = 439
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox24.Enabled = False
        Me.TextBox24.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.ForeColor = System.Drawing.Color.Black
        Me.TextBox24.Location = New System.Drawing.Point(181, 639)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.MaxLength = 20
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(120, 18)
        Me.TextBox24.TabIndex = 438
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox23.Enabled = False
        Me.TextBox23.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.ForeColor = System.Drawing.Color.Black
        Me.TextBox23.Location = New System.Drawing.Point(181, 614)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.MaxLength = 20
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(120, 18)
        Me.TextBox23.TabIndex = 437
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox22.Enabled = False
        Me.TextBox22.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.Color.Black
        Me.TextBox22.Location = New System.Drawing.Point(181, 589)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.MaxLength = 20
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(120, 18)
        Me.TextBox22.TabIndex = 436
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.Enabled = False
        Me.TextBox21.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.ForeColor = System.Drawing.Color.Black
        Me.TextBox21.Location = New System.Drawing.Point(181, 564)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 20
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(120, 18)
        Me.TextBox21.TabIndex = 435
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox20.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.ForeColor = System.Drawing.Color.Black
        Me.TextBox20.Location = New System.Drawing.Point(681, 354)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(120, 18)
        Me.TextBox20.TabIndex = 434
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox3.Location = New System.Drawing.Point(315, 402)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 433
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox2.Location = New System.Drawing.Point(170, 402)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 432
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'C1PictureBox2
        '
        Me.C1PictureBox2.BackgroundImage = My.Resources.Resources._23_f943_2
        Me.C1PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox2.Name = "C1PictureBox2"
        Me.C1PictureBox2.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox2.TabIndex = 329
        Me.C1PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(860, 660)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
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
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(854, 654)
        Me.Panel3.TabIndex = 0
        '
        'TextBox472
        '
        Me.TextBox472.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox472.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox472.ForeColor = System.Drawing.Color.Black
        Me.TextBox472.Location = New System.Drawing.Point(679, 227)
        Me.TextBox472.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox472.MaxLength = 20
        Me.TextBox472.Name = "TextBox472"
        Me.TextBox472.Size = New System.Drawing.Size(120, 18)
        Me.TextBox472.TabIndex = 461
        Me.TextBox472.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox471
        '
        Me.TextBox471.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox471.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox471.ForeColor = System.Drawing.Color.Black
        Me.TextBox471.Location = New System.Drawing.Point(679, 201)
        Me.TextBox471.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox471.MaxLength = 20
        Me.TextBox471.Name = "TextBox471"
        Me.TextBox471.Size = New System.Drawing.Size(120, 18)
        Me.TextBox471.TabIndex = 460
        Me.TextBox471.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox470
        '
        Me.TextBox470.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox470.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox470.ForeColor = System.Drawing.Color.Black
        Me.TextBox470.Location = New System.Drawing.Point(679, 175)
        Me.TextBox470.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox470.MaxLength = 20
        Me.TextBox470.Name = "TextBox470"
        Me.TextBox470.Size = New System.Drawing.Size(120, 18)
        Me.TextBox470.TabIndex = 459
        Me.TextBox470.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox469
        '
        Me.TextBox469.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox469.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox469.ForeColor = System.Drawing.Color.Black
        Me.TextBox469.Location = New System.Drawing.Point(679, 140)
        Me.TextBox469.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox469.MaxLength = 20
        Me.TextBox469.Name = "TextBox469"
        Me.TextBox469.Size = New System.Drawing.Size(120, 18)
        Me.TextBox469.TabIndex = 458
        Me.TextBox469.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox468
        '
        Me.TextBox468.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox468.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox468.ForeColor = System.Drawing.Color.Black
        Me.TextBox468.Location = New System.Drawing.Point(679, 114)
        Me.TextBox468.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox468.MaxLength = 20
        Me.TextBox468.Name = "TextBox468"
        Me.TextBox468.Size = New System.Drawing.Size(120, 18)
        Me.TextBox468.TabIndex = 457
        Me.TextBox468.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox450
        '
        Me.TextBox450.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox450.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox450.ForeColor = System.Drawing.Color.Black
        Me.TextBox450.Location = New System.Drawing.Point(679, 88)
        Me.TextBox450.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox450.MaxLength = 20
        Me.TextBox450.Name = "TextBox450"
        Me.TextBox450.Size = New System.Drawing.Size(120, 18)
        Me.TextBox450.TabIndex = 456
        Me.TextBox450.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox443
        '
        Me.TextBox443.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox443.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox443.ForeColor = System.Drawing.Color.Black
        Me.TextBox443.Location = New System.Drawing.Point(131, 487)
        Me.TextBox443.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox443.MaxLength = 20
        Me.TextBox443.Name = "TextBox443"
        Me.TextBox443.Size = New System.Drawing.Size(198, 18)
        Me.TextBox443.TabIndex = 445
        '
        'TextBox442
        '
        Me.TextBox442.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox442.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox442.ForeColor = System.Drawing.Color.Black
        Me.TextBox442.Location = New System.Drawing.Point(715, 487)
        Me.TextBox442.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox442.MaxLength = 20
        Me.TextBox442.Name = "TextBox442"
        Me.TextBox442.Size = New System.Drawing.Size(101, 18)
        Me.TextBox442.TabIndex = 444
        '
        'TextBox441
        '
        Me.TextBox441.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox441.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox441.ForeColor = System.Drawing.Color.Black
        Me.TextBox441.Location = New System.Drawing.Point(394, 426)
        Me.TextBox441.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox441.MaxLength = 20
        Me.TextBox441.Name = "TextBox441"
        Me.TextBox441.Size = New System.Drawing.Size(188, 18)
        Me.TextBox441.TabIndex = 443
        Me.TextBox441.Visible = False
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox46.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.ForeColor = System.Drawing.Color.Black
        Me.TextBox46.Location = New System.Drawing.Point(672, 524)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.MaxLength = 20
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(144, 18)
        Me.TextBox46.TabIndex = 442
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox45.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.ForeColor = System.Drawing.Color.Black
        Me.TextBox45.Location = New System.Drawing.Point(688, 507)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.MaxLength = 20
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(128, 18)
        Me.TextBox45.TabIndex = 441
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox44.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.Color.Black
        Me.TextBox44.Location = New System.Drawing.Point(219, 524)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.MaxLength = 20
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(375, 18)
        Me.TextBox44.TabIndex = 440
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox43.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.Color.Black
        Me.TextBox43.Location = New System.Drawing.Point(219, 507)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.MaxLength = 20
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(375, 18)
        Me.TextBox43.TabIndex = 439
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox42.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.Color.Black
        Me.TextBox42.Location = New System.Drawing.Point(630, 426)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.MaxLength = 20
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(87, 18)
        Me.TextBox42.TabIndex = 438
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox41.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.Black
        Me.TextBox41.Location = New System.Drawing.Point(270, 452)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.MaxLength = 20
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(546, 18)
        Me.TextBox41.TabIndex = 437
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox40.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.ForeColor = System.Drawing.Color.Black
        Me.TextBox40.Location = New System.Drawing.Point(768, 348)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.MaxLength = 20
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(18, 18)
        Me.TextBox40.TabIndex = 436
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox39.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.ForeColor = System.Drawing.Color.Black
        Me.TextBox39.Location = New System.Drawing.Point(748, 348)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.MaxLength = 20
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(18, 18)
        Me.TextBox39.TabIndex = 435
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox38.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.ForeColor = System.Drawing.Color.Black
        Me.TextBox38.Location = New System.Drawing.Point(728, 348)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.MaxLength = 20
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(18, 18)
        Me.TextBox38.TabIndex = 434
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox37.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.ForeColor = System.Drawing.Color.Black
        Me.TextBox37.Location = New System.Drawing.Point(708, 348)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.MaxLength = 20
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(18, 18)
        Me.TextBox37.TabIndex = 433
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox36.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.ForeColor = System.Drawing.Color.Black
        Me.TextBox36.Location = New System.Drawing.Point(688, 348)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.MaxLength = 20
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(18, 18)
        Me.TextBox36.TabIndex = 432
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox35.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.ForeColor = System.Drawing.Color.Black
        Me.TextBox35.Location = New System.Drawing.Point(438, 348)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.MaxLength = 20
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(144, 18)
        Me.TextBox35.TabIndex = 431
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox34.Font = New System.Drawing.Font("Times New"& _ 
                        " Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(198, 348)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.MaxLength = 20
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(200, 18)
        Me.TextBox34.TabIndex = 430
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox8.Location = New System.Drawing.Point(654, 477)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 429
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox7.Location = New System.Drawing.Point(764, 301)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
    End Sub

#End Region

End Class
