Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.RadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton2.TabIndex = 329
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Enabled = False
        Me.RadioButton1.Location = New System.Drawing.Point(588, 130)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 328
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Location = New System.Drawing.Point(617, 479)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 326
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1PictureBox1
        '
        Me.C1PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.C1PictureBox1.BackgroundImage = My.Resources.Resources.f941_1_21
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = "C1PictureBox1"
        Me.C1PictureBox1.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox1.TabIndex = 324
        Me.C1PictureBox1.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(860, 660)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Form 941-Page 1"
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.Controls.Add(Me.TextBox34)
        Me.Panel5.Controls.Add(Me.TextBox33)
        Me.Panel5.Controls.Add(Me.TextBox32)
        Me.Panel5.Controls.Add(Me.TextBox31)
        Me.Panel5.Controls.Add(Me.CheckBox6)
        Me.Panel5.Controls.Add(Me.CheckBox5)
        Me.Panel5.Controls.Add(Me.CheckBox4)
        Me.Panel5.Controls.Add(Me.TextBox202)
        Me.Panel5.Controls.Add(Me.TextBox203)
        Me.Panel5.Controls.Add(Me.TextBox201)
        Me.Panel5.Controls.Add(Me.TextBox200)
        Me.Panel5.Controls.Add(Me.TextBox199)
        Me.Panel5.Controls.Add(Me.TextBox198)
        Me.Panel5.Controls.Add(Me.TextBox197)
        Me.Panel5.Controls.Add(Me.TextBox196)
        Me.Panel5.Controls.Add(Me.TextBox195)
        Me.Panel5.Controls.Add(Me.TextBox187)
        Me.Panel5.Controls.Add(Me.TextBox28)
        Me.Panel5.Controls.Add(Me.TextBox27)
        Me.Panel5.Controls.Add(Me.TextBox26)
        Me.Panel5.Controls.Add(Me.CheckBox3)
        Me.Panel5.Controls.Add(Me.CheckBox2)
        Me.Panel5.Controls.Add(Me.C1PictureBox5)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(860, 660)
        Me.Panel5.TabIndex = 0
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox34.Enabled = False
        Me.TextBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(320, 750)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.MaxLength = 0
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(184, 21)
        Me.TextBox34.TabIndex = 395
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox33.Enabled = False
        Me.TextBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(320, 719)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.MaxLength = 0
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(184, 21)
        Me.TextBox33.TabIndex = 394
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox32.Enabled = False
        Me.TextBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(320, 689)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.MaxLength = 0
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(184, 21)
        Me.TextBox32.TabIndex = 393
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox31.Enabled = False
        Me.TextBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(320, 658)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 0
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(184, 21)
        Me.TextBox31.TabIndex = 392
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox6.Enabled = False
        Me.CheckBox6.Location = New System.Drawing.Point(152, 776)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 391
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox5.Enabled = False
        Me.CheckBox5.Location = New System.Drawing.Point(152, 620)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 390
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox4.Enabled = False
        Me.CheckBox4.Location = New System.Drawing.Point(152, 553)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 389
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'TextBox202
        '
        Me.TextBox202.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox202.Enabled = False
        Me.TextBox202.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(557, 76)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox202.MaxLength = 0
        Me.TextBox202.Name = "TextBox202"
        Me.TextBox202.Size = New System.Drawing.Size(177, 21)
        Me.TextBox202.TabIndex = 388
        '
        'TextBox203
        '
        Me.TextBox203.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox203.Enabled = False
        Me.TextBox203.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(55, 76)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox203.MaxLength = 0
        Me.TextBox203.Name = "TextBox203"
        Me.TextBox203.Size = New System.Drawing.Size(354, 21)
        Me.TextBox203.TabIndex = 387
        '
        'TextBox201
        '
        Me.TextBox201.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox201.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(620, 365)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox201.MaxLength = 20
        Me.TextBox201.Name = "TextBox201"
        Me.TextBox201.Size = New System.Drawing.Size(179, 21)
        Me.TextBox201.TabIndex = 386
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox200
        '
        Me.TextBox200.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox200.Enabled = False
        Me.TextBox200.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(620, 332)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox200.MaxLength = 20
        Me.TextBox200.Name = "TextBox200"
        Me.TextBox200.Size = New System.Drawing.Size(179, 21)
        Me.TextBox200.TabIndex = 385
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox199
        '
        Me.TextBox199.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox199.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(620, 299)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox199.MaxLength = 20
        Me.TextBox199.Name = "TextBox199"
        Me.TextBox199.Size = New System.Drawing.Size(179, 21)
        Me.TextBox199.TabIndex = 384
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox198
        '
        Me.TextBox198.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox198.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(620, 266)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox198.MaxLength = 20
        Me.TextBox198.Name = "TextBox198"
        Me.TextBox198.Size = New System.Drawing.Size(179, 21)
        Me.TextBox198.TabIndex = 383
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox197
        '
        Me.TextBox197.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.TextBox197.Enabled = False
        Me.TextBox197.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox197.ForeColor = System.Drawing.Color.Black
        Me.TextBox197.Location = New System.Drawing.Point(620, 233)
        Me.TextBox197.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox197.MaxLength = 20
        Me.TextBox197.Name = "TextBox197"
        Me.TextBox197.Size = New System.Drawing.Size(179, 21)
        Me.TextBox197.TabIndex = 382
        Me.TextBox197.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox196
        '
        Me.TextBox196.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox196.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox196.ForeColor = System.Drawing.Color.Black
        Me.TextBox196.Location = New System.Drawing.Point(620, 200)
        Me.TextBox196.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox196.MaxLength = 20
        Me.TextBox196.Name = "TextBox196"
        Me.TextBox196.Size = New System.Drawing.Size(179, 21)
        Me.TextBox196.TabIndex = 381
        Me.TextBox196.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox195
        '
        Me.TextBox195.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox195.Enabled = False
        Me.TextBox195.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox195.ForeColor = System.Drawing.Color.Black
        Me.TextBox195.Location = New System.Drawing.Point(620, 124)
        Me.TextBox195.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox195.MaxLength = 20
        Me.TextBox195.Name = "TextBox195"
        Me.TextBox195.Size = New System.Drawing.Size(179, 21)
        Me.TextBox195.TabIndex = 380
        Me.TextBox195.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox187
        '
        Me.TextBox187.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox187.Enabled = False
        Me.TextBox187.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox187.ForeColor = System.Drawing.Color.Black
        Me.TextBox187.Location = New System.Drawing.Point(620, 157)
        Me.TextBox187.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox187.MaxLength = 20
        Me.TextBox187.Name = "TextBox187"
        Me.TextBox187.Size = New System.Drawing.Size(179, 21)
        Me.TextBox187.TabIndex = 379
        Me.TextBox187.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox28.Enabled = False
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.Location = New System.Drawing.Point(420, 467)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.MaxLength = 20
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(131, 21)
        Me.TextBox28.TabIndex = 378
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox27.Enabled = False
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.ForeColor = System.Drawing.Color.Black
        Me.TextBox27.Location = New System.Drawing.Point(620, 431)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.MaxLength = 20
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(179, 21)
        Me.TextBox27.TabIndex = 377
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox26.Enabled = False
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ForeColor = System.Drawing.Color.Black
        Me.TextBox26.Location = New System.Drawing.Point(620, 398)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.MaxLength = 20
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(179, 21)
        Me.TextBox26.TabIndex = 376
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox3.Location = New System.Drawing.Point(720, 471)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 375
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox2.Location = New System.Drawing.Point(620, 471)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 374
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'C1PictureBox5
        '
        Me.C1PictureBox5.BackgroundImage = My.Resources.Resources.f941_2_21
        Me.C1PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox5.Name = "C1PictureBox5"
        Me.C1PictureBox5.Size = New System.Drawing.Size(843, 1100)
        Me.C1PictureBox5.TabIndex = 6
        Me.C1PictureBox5.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(860, 660)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Form 941-Page 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.TextBox210)
        Me.Panel2.Controls.Add(Me.TextBox209)
        Me.Panel2.Controls.Add(Me.TextBox208)
        Me.Panel2.Controls.Add(Me.TextBox207)
        Me.Panel2.Controls.Add(Me.TextBox206)
        Me.Panel2.Controls.Add(Me.TextBox205)
        Me.Panel2.Controls.Add(Me.TextBox204)
        Me.Panel2.Controls.Add(Me.TextBox183)
        Me.Panel2.Controls.Add(Me.TextBox182)
        Me.Panel2.Controls.Add(Me.TextBox181)
        Me.Panel2.Controls.Add(Me.TextBox180)
        Me.Panel2.Controls.Add(Me.TextBox52)
        Me.Panel2.Controls.Add(Me.TextBox51)
        Me.Panel2.Controls.Add(Me.TextBox50)
        Me.Panel2.Controls.Add(Me.TextBox49)
        Me.Panel2.Controls.Add(Me.TextBox48)
        Me.Panel2.Controls.Add(Me.TextBox47)
        Me.Panel2.Controls.Add(Me.TextBox46)
        Me.Panel2.Controls.Add(Me.TextBox45)
        Me.Panel2.Controls.Add(Me.TextBox44)
        Me.Panel2.Controls.Add(Me.TextBox43)
        Me.Panel2.Controls.Add(Me.TextBox42)
        Me.Panel2.Controls.Add(Me.TextBox41)
        Me.Panel2.Controls.Add(Me.TextBox40)
        Me.Panel2.Controls.Add(Me.TextBox39)
        Me.Panel2.Controls.Add(Me.TextBox38)
        Me.Panel2.Controls.Add(Me.TextBox37)
        Me.Panel2.Controls.Add(Me.TextBox36)
        Me.Panel2.Controls.Add(Me.TextBox35)
        Me.Panel2.Controls.Add(Me.CheckBox11)
        Me.Panel2.Controls.Add(Me.CheckBox10)
        Me.Panel2.Controls.Add(Me.CheckBox9)
        Me.Panel2.Controls.Add(Me.CheckBox8)
        Me.Panel2.Controls.Add(Me.CheckBox7)
        Me.Panel2.Controls.Add(Me.TextBox30)
        Me.Panel2.Controls.Add(Me.TextBox29)
        Me.Panel2.Controls.Add(Me.C1PictureBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(854, 654)
        Me.Panel2.TabIndex = 0
        '
        'TextBox210
        '
        Me.TextBox210.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.TextBox210.Enabled = False
        Me.TextBox210.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox210.ForeColor = System.Drawing.Color.Black
        Me.TextBox210.Location = New System.Drawing.Point(620, 426)
        Me.TextBox210.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox210.MaxLength = 20
        Me.TextBox210.Name = "TextBox210"
        Me.TextBox210.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox210.Size = New System.Drawing.Size(183, 21)
        Me.TextBox210.TabIndex = 390
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox209
        '
        Me.TextBox209.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.TextBox209.Enabled = False
        Me.TextBox209.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox209.ForeColor = System.Drawing.Color.Black
        Me.TextBox209.Location = New System.Drawing.Point(620, 383)
        Me.TextBox209.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox209.MaxLength = 20
        Me.TextBox209.Name = "TextBox209"
        Me.TextBox209.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox209.Size = New System.Drawing.Size(183, 21)
        Me.TextBox209.TabIndex = 389
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox208
        '
        Me.TextBox208.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox208.Enabled = False
        Me.TextBox208.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox208.ForeColor = System.Drawing.Color.Black
        Me.TextBox208.Location = New System.Drawing.Point(620, 341)
        Me.TextBox208.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox208.MaxLength = 20
        Me.TextBox208.Name = "TextBox208"
        Me.TextBox208.Size = New System.Drawing.Size(183, 21)
        Me.TextBox208.TabIndex = 388
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox207
        '
        Me.TextBox207.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox207.Enabled = False
        Me.TextBox207.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox207.ForeColor = System.Drawing.Color.Black
        Me.TextBox207.Location = New System.Drawing.Point(620, 307)
        Me.TextBox207.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox207.MaxLength = 20
        Me.TextBox207.Name = "TextBox207"
        Me.TextBox207.Size = New System.Drawing.Size(183, 21)
        Me.TextBox207.TabIndex = 387
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox206
        '
        Me.TextBox206.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox206.Enabled = False
        Me.TextBox206.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox206.ForeColor = System.Drawing.Color.Black
        Me.TextBox206.Location = New System.Drawing.Point(620, 273)
        Me.TextBox206.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox206.MaxLength = 20
        Me.TextBox206.Name = "TextBox206"
        Me.TextBox206.Size = New System.Drawing.Size(183, 21)
        Me.TextBox206.TabIndex = 386
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox205
        '
        Me.TextBox205.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox205.Enabled = False
        Me.TextBox205.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox205.ForeColor = System.Drawing.Color.Black
        Me.TextBox205.Location = New System.Drawing.Point(620, 239)
        Me.TextBox205.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox205.MaxLength = 20
        Me.TextBox205.Name = "TextBox205"
        Me.TextBox205.Size = New System.Drawing.Size(183, 21)
        Me.TextBox205.TabIndex = 385
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox204
        '
        Me.TextBox204.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox204.Enabled = False
        Me.TextBox204.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox204.ForeColor = System.Drawing.Color.Black
        Me.TextBox204.Location = New System.Drawing.Point(620, 205)
        Me.TextBox204.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox204.MaxLength = 20
        Me.TextBox204.Name = "TextBox204"
        Me.TextBox204.Size = New System.Drawing.Size(179, 21)
        Me.TextBox204.TabIndex = 384
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox183
        '
        Me.TextBox183.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox183.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox183.ForeColor = System.Drawing.Color.Black
        Me.TextBox183.Location = New System.Drawing.Point(721, 550)
        Me.TextBox183.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox183.MaxLength = 1
        Me.TextBox183.Name = "TextBox183"
        Me.TextBox183.Size = New System.Drawing.Size(22, 21)
        Me.TextBox183.TabIndex = 365
        '
        'TextBox182
        '
        Me.TextBox182.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox182.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox182.ForeColor = System.Drawing.Color.Black
        Me.TextBox182.Location = New System.Drawing.Point(692, 550)
        Me.TextBox182.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox182.MaxLength = 1
        Me.TextBox182.Name = "TextBox182"
        Me.TextBox182.Size = New System.Drawing.Size(22, 21)
        Me.TextBox182.TabIndex = 364
        '
        'TextBox181
        '
        Me.TextBox181.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox181.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox181.ForeColor = System.Drawing.Color.Black
        Me.TextBox181.Location = New System.Drawing.Point(663, 550)
        Me.TextBox181.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox181.MaxLength = 1
        Me.TextBox181.Name = "TextBox181"
        Me.TextBox181.Size = New System.Drawing.Size(22, 21)
        Me.TextBox181.TabIndex = 363
        '
        'TextBox180
        '
        Me.TextBox180.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox180.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox180.ForeColor = System.Drawing.Color.Black
        Me.TextBox180.Location = New System.Drawing.Point(634, 550)
        Me.TextBox180.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox180.MaxLength = 1
        Me.TextBox180.Name = "TextBox180"
        Me.TextBox180.Size = New System.Drawing.Size(22, 21)
        Me.TextBox180.TabIndex = 362
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.ForeColor = System.Drawing.Color.Black
        Me.TextBox52.Location = New System.Drawing.Point(617, 799)
        Me.TextBox52.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox52.MaxLength = 0
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(173, 21)
        Me.TextBox52.TabIndex = 361
        '
        'TextBox51
        '
        Me.TextBox51.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox51.ForeColor = System.Drawing.Color.Black
        Me.TextBox51.Location = New System.Drawing.Point(617, 832)
        Me.TextBox51.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox51.MaxLength = 0
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(126, 21)
        Me.TextBox51.TabIndex = 360
        '
        'TextBox50
        '
        Me.TextBox50.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox50.ForeColor = System.Drawing.Color.Black
        Me.TextBox50.Location = New System.Drawing.Point(617, 867)
        Me.TextBox50.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox50.MaxLength = 0
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(173, 21)
        Me.TextBox50.TabIndex = 359
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.ForeColor = System.Drawing.Color.Black
        Me.TextBox49.Location = New System.Drawing.Point(617, 900)
        Me.TextBox49.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox49.MaxLength = 0
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(173, 21)
        Me.TextBox49.TabIndex = 358
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.ForeColor = System.Drawing.Color.Black
        Me.TextBox48.Location = New System.Drawing.Point(617, 931)
        Me.TextBox48.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox48.MaxLength = 0
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(173, 21)
        Me.TextBox48.TabIndex = 357
        '
        'TextBox47
        '
        Me.TextBox47.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.ForeColor = System.Drawing.Color.Black
        Me.TextBox47.Location = New System.Drawing.Point(479, 931)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox47.MaxLength = 2
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(52, 21)
        Me.TextBox47.TabIndex = 356
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.ForeColor = System.Drawing.Color.Black
        Me.TextBox46.Location = New System.Drawing.Point(169, 931)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.MaxLength = 0
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(250, 21)
        Me.TextBox46.TabIndex = 355
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.ForeColor = System.Drawing.Color.Black
        Me.TextBox45.Location = New System.Drawing.Point(169, 898)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.MaxLength = 0
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(362, 21)
        Me.TextBox45.TabIndex = 354
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.Color.Black
        Me.TextBox44.Location = New System.Drawing.Point(169, 865)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.MaxLength = 0
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(362, 21)
        Me.TextBox44.TabIndex = 353
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.Color.Black
        Me.TextBox43.Location = New System.Drawing.Point(168, 799)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.MaxLength = 0
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(362, 21)
        Me.TextBox43.TabIndex = 352
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.Color.Black
        Me.TextBox42.Location = New System.Drawing.Point(207, 733)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.MaxLength = 0
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(112, 21)
        Me.TextBox42.TabIndex = 351
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.Black
        Me.TextBox41.Location = New System.Drawing.Point(638, 734)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.MaxLength = 0
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(152, 21)
        Me.TextBox41.TabIndex = 350
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.ForeColor = System.Drawing.Color.Black
        Me.TextBox40.Location = New System.Drawing.Point(598, 692)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.MaxLength = 0
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(192, 21)
        Me.TextBox40.TabIndex = 349
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.ForeColor = System.Drawing.Color.Black
        Me.TextBox39.Location = New System.Drawing.Point(598, 660)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.MaxLength = 0
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(192, 21)
        Me.TextBox39.TabIndex = 348
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.ForeColor = System.Drawing.Color.Black
        Me.TextBox38.Location = New System.Drawing.Point(605, 550)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.MaxLength = 1
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(22, 21)
        Me.TextBox38.TabIndex = 347
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.ForeColor = System.Drawing.Color.Black
        Me.TextBox37.Location = New System.Drawing.Point(638, 516)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.MaxLength = 0
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(152, 21)
        Me.TextBox37.TabIndex = 346
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.ForeColor = System.Drawing.Color.Black
        Me.TextBox36.Location = New System.Drawing.Point(357, 516)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.MaxLength = 0
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(244, 21)
        Me.TextBox36.TabIndex = 345
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.ForeColor = System.Drawing.Color.Black
        Me.TextBox35.Location = New System.Drawing.Point(287, 152)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.MaxLength = 0
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(115, 21)
        Me.TextBox35.TabIndex = 344
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox11.Location = New System.Drawing.Point(766, 778)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 339
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox10.Location = New System.Drawing.Point(90, 578)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 338
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox9.Location = New System.Drawing.Point(90, 520)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 337
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox8.Location = New System.Drawing.Point(670, 184)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 336
        Me.CheckBox8.UseVisualStyleBackColor = False

    End Sub

End Class
