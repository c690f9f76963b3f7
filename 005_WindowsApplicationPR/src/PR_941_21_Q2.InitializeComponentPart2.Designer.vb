Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        '
        'TextBox9
        '
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox8.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(617, 375)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E76 & LibraryCode.E62
        Me.TextBox8.Size = New System.Drawing.Size(185, 21)
        Me.TextBox8.TabIndex = 339
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(444, 234)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E67 & LibraryCode.E79
        Me.TextBox7.Size = New System.Drawing.Size(95, 21)
        Me.TextBox7.TabIndex = 338
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(390, 234)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 2
        Me.TextBox6.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E76 & LibraryCode.E81
        Me.TextBox6.Size = New System.Drawing.Size(40, 21)
        Me.TextBox6.TabIndex = 337
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(108, 234)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 0
        Me.TextBox5.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E76 & LibraryCode.E83
        Me.TextBox5.Size = New System.Drawing.Size(260, 21)
        Me.TextBox5.TabIndex = 336
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(108, 192)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E76 & LibraryCode.E84
        Me.TextBox4.Size = New System.Drawing.Size(431, 21)
        Me.TextBox4.TabIndex = 335
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(159, 159)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E77 & LibraryCode.E64
        Me.TextBox3.Size = New System.Drawing.Size(380, 21)
        Me.TextBox3.TabIndex = 334
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(189, 126)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E67 & LibraryCode.E84
        Me.TextBox2.Size = New System.Drawing.Size(350, 21)
        Me.TextBox2.TabIndex = 333
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(216, 92)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 1
        Me.TextBox1.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E76 & LibraryCode.E65
        Me.TextBox1.Size = New System.Drawing.Size(22, 21)
        Me.TextBox1.TabIndex = 332
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton4.Enabled = False
        Me.RadioButton4.Location = New System.Drawing.Point(588, 202)
        Me.RadioButton4.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E82 & LibraryCode.E77 & LibraryCode.E84
        Me.RadioButton4.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton4.TabIndex = 331
        Me.RadioButton4.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton3.Enabled = False
        Me.RadioButton3.Location = New System.Drawing.Point(588, 178)
        Me.RadioButton3.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E82 & LibraryCode.E77 & LibraryCode.E68
        Me.RadioButton3.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton3.TabIndex = 330
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton2.Enabled = False
        Me.RadioButton2.Location = New System.Drawing.Point(588, 154)
        Me.RadioButton2.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E82 & LibraryCode.E77 & LibraryCode.E67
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
        Me.RadioButton1.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E82 & LibraryCode.E77 & LibraryCode.E66
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 328
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Location = New System.Drawing.Point(620, 479)
        Me.CheckBox1.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E76 & LibraryCode.E79
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 326
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1PictureBox1
        '
        Me.C1PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.C1PictureBox1.BackgroundImage = Global.WindowsApplication_PR.My.Resources.Resources.f941_1_21_q2
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E78 & LibraryCode.E84 & LibraryCode.E77 & LibraryCode.E74 & LibraryCode.E83 & LibraryCode.E81 & LibraryCode.E83 & LibraryCode.E64 & LibraryCode.E77 & LibraryCode.E77
        Me.C1PictureBox1.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox1.TabIndex = 324
        Me.C1PictureBox1.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E67 & LibraryCode.E76 & LibraryCode.E80
        Me.TabPage5.Size = New System.Drawing.Size(860, 660)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E77 & LibraryCode.E85 & LibraryCode.E65
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.Controls.Add(Me.TextBox218)
        Me.Panel5.Controls.Add(Me.TextBox217)
        Me.Panel5.Controls.Add(Me.TextBox216)
        Me.Panel5.Controls.Add(Me.TextBox215)
        Me.Panel5.Controls.Add(Me.TextBox214)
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
        Me.Panel5.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E67 & LibraryCode.E76
        Me.Panel5.Size = New System.Drawing.Size(860, 660)
        Me.Panel5.TabIndex = 0
        '
        'TextBox218
        '
        Me.TextBox218.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox218.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(450, 208)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E76 & LibraryCode.E62 & LibraryCode.E82 & LibraryCode.E67 & LibraryCode.E73
        Me.TextBox218.Size = New System.Drawing.Size(123, 21)
        Me.TextBox218.TabIndex = 400
        '
        'TextBox217
        '
        Me.TextBox217.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(620, 608)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E76 & LibraryCode.E62 & LibraryCode.E82 & LibraryCode.E67 & LibraryCode.E74
        Me.TextBox217.Size = New System.Drawing.Size(179, 21)
        Me.TextBox217.TabIndex = 399
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox216
        '
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox216.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(620, 577)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E76 & LibraryCode.E62 & LibraryCode.E82 & LibraryCode.E78 & LibraryCode.E79
        Me.TextBox216.Size = New System.Drawing.Size(179, 21)
        Me.TextBox216.TabIndex = 398
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox215
        '
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox215.Enabled = False
        Me.TextBox215.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(620, 544)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E76 & LibraryCode.E62 & LibraryCode.E82 & LibraryCode.E79 & LibraryCode.E69
        Me.TextBox215.Size = New System.Drawing.Size(179, 21)
        Me.TextBox215.TabIndex = 397
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox214
        '
        Me.TextBox214.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox214.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(620, 510)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E75 & LibraryCode.E69 & LibraryCode.E74 & LibraryCode.E76 & LibraryCode.E68
        Me.TextBox214.Size = New System.Drawing.Size(179, 21)
        Me.TextBox214.TabIndex = 396
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox34.Enabled = False
        Me.TextBox34.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(320, 957)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.MaxLength = 0
        Me.TextBox34.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E76
        Me.TextBox34.Size = New System.Drawing.Size(184, 21)
        Me.TextBox34.TabIndex = 395
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox33.Enabled = False
        Me.TextBox33.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(320, 926)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.MaxLength = 0
        Me.TextBox33.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E82
        Me.TextBox33.Size = New System.Drawing.Size(184, 21)
        Me.TextBox33.TabIndex = 394
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox32.Enabled = False
        Me.TextBox32.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(320, 896)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.MaxLength = 0
        Me.TextBox32.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E83
        Me.TextBox32.Size = New System.Drawing.Size(184, 21)
        Me.TextBox32.TabIndex = 393
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox31.Enabled = False
        Me.TextBox31.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(320, 865)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 0
        Me.TextBox31.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E80
        Me.TextBox31.Size = New System.Drawing.Size(184, 21)
        Me.TextBox31.TabIndex = 392
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox6.Enabled = False
        Me.CheckBox6.Location = New System.Drawing.Point(152, 985)
        Me.CheckBox6.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E64 & LibraryCode.E68 & LibraryCode.E76
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 391
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox5.Enabled = False
        Me.CheckBox5.Location = New System.Drawing.Point(152, 827)
        Me.CheckBox5.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E64 & LibraryCode.E68 & LibraryCode.E77
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 390
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox4.Enabled = False
        Me.CheckBox4.Location = New System.Drawing.Point(152, 760)
        Me.CheckBox4.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E64 & LibraryCode.E68 & LibraryCode.E78
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 389
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'TextBox202
        '
        Me.TextBox202.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox202.Enabled = False
        Me.TextBox202.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(557, 76)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox202.MaxLength = 0
        Me.TextBox202.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E67 & LibraryCode.E77 & LibraryCode.E76
        Me.TextBox202.Size = New System.Drawing.Size(177, 21)
        Me.TextBox202.TabIndex = 388
        '
        'TextBox203
        '
        Me.TextBox203.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox203.Enabled = False
        Me.TextBox203.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(55, 76)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox203.MaxLength = 0
        Me.TextBox203.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E67 & LibraryCode.E64 & LibraryCode.E79
        Me.TextBox203.Size = New System.Drawing.Size(354, 21)
        Me.TextBox203.TabIndex = 387
        '
        'TextBox201
        '
        Me.TextBox201.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox201.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(620, 424)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox201.MaxLength = 20
        Me.TextBox201.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E75 & LibraryCode.E69 & LibraryCode.E74
        Me.TextBox201.Size = New System.Drawing.Size(179, 21)
        Me.TextBox201.TabIndex = 386
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox200
        '
        Me.TextBox200.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox200.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(620, 392)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox200.MaxLength = 20
        Me.TextBox200.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E75 & LibraryCode.E79 & LibraryCode.E81
        Me.TextBox200.Size = New System.Drawing.Size(179, 21)
        Me.TextBox200.TabIndex = 385
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox199
        '
        Me.TextBox199.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox199.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(620, 316)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox199.MaxLength = 20
        Me.TextBox199.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E75 & LibraryCode.E66 & LibraryCode.E69
        Me.TextBox199.Size = New System.Drawing.Size(179, 21)
        Me.TextBox199.TabIndex = 384
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox198
        '
        Me.TextBox198.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox198.Enabled = False
        Me.TextBox198.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(620, 276)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox198.MaxLength = 20
        Me.TextBox198.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E75 & LibraryCode.E79 & LibraryCode.E83
        Me.TextBox198.Size = New System.Drawing.Size(179, 21)
        Me.TextBox198.TabIndex = 383
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox197
        '
        Me.TextBox197.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.TextBox197.Enabled = False
        Me.TextBox197.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox197.ForeColor = System.Drawing.Color.Black
        Me.TextBox197.Location = New System.Drawing.Point(620, 350)
        Me.TextBox197.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox197.MaxLength = 20
        Me.TextBox197.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E75 & LibraryCode.E66 & LibraryCode.E76
        Me.TextBox197.Size = New System.Drawing.Size(179, 21)
        Me.TextBox197.TabIndex = 382
        Me.TextBox197.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox196
        '
        Me.TextBox196.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox196.Enabled = False
        Me.TextBox196.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox196.ForeColor = System.Drawing.Color.Black
        Me.TextBox196.Location = New System.Drawing.Point(620, 242)
        Me.TextBox196.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox196.MaxLength = 20
        Me.TextBox196.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E75 & LibraryCode.E74 & LibraryCode.E81
        Me.TextBox196.Size = New System.Drawing.Size(179, 21)
        Me.TextBox196.TabIndex = 381
        Me.TextBox196.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox195
        '
        Me.TextBox195.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox195.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox195.ForeColor = System.Drawing.Color.Black
        Me.TextBox195.Location = New System.Drawing.Point(620, 134)
        Me.TextBox195.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox195.MaxLength = 20
        Me.TextBox195.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E75 & LibraryCode.E66 & LibraryCode.E73
        Me.TextBox195.Size = New System.Drawing.Size(179, 21)
        Me.TextBox195.TabIndex = 380
        Me.TextBox195.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox187
        '
        Me.TextBox187.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox187.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox187.ForeColor = System.Drawing.Color.Black
        Me.TextBox187.Location = New System.Drawing.Point(620, 175)
        Me.TextBox187.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox187.MaxLength = 20
        Me.TextBox187.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E76 & LibraryCode.E69 & LibraryCode.E67
        Me.TextBox187.Size = New System.Drawing.Size(179, 21)
        Me.TextBox187.TabIndex = 379
        Me.TextBox187.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox28.Enabled = False
        Me.TextBox28.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.Location = New System.Drawing.Point(420, 674)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.MaxLength = 20
        Me.TextBox28.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E69 & LibraryCode.E76 & LibraryCode.E73 & LibraryCode.E77 & LibraryCode.E68 & LibraryCode.E76
        Me.TextBox28.Size = New System.Drawing.Size(131, 21)
        Me.TextBox28.TabIndex = 378
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox27.Enabled = False
        Me.TextBox27.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.ForeColor = System.Drawing.Color.Black
        Me.TextBox27.Location = New System.Drawing.Point(620, 640)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.MaxLength = 20
        Me.TextBox27.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E69 & LibraryCode.E76 & LibraryCode.E73 & LibraryCode.E70 & LibraryCode.E68 & LibraryCode.E72
        Me.TextBox27.Size = New System.Drawing.Size(179, 21)
        Me.TextBox27.TabIndex = 377
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox26.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ForeColor = System.Drawing.Color.Black
        Me.TextBox26.Location = New System.Drawing.Point(620, 466)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.MaxLength = 20
        Me.TextBox26.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E69 & LibraryCode.E76 & LibraryCode.E73 & LibraryCode.E70 & LibraryCode.E79 & LibraryCode.E83
        Me.TextBox26.Size = New System.Drawing.Size(179, 21)
        Me.TextBox26.TabIndex = 376
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox3.Location = New System.Drawing.Point(720, 680)
        Me.CheckBox3.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E69 & LibraryCode.E76 & LibraryCode.E73 & LibraryCode.E70 & LibraryCode.E68 & LibraryCode.E67
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 375
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox2.Location = New System.Drawing.Point(620, 680)
        Me.CheckBox2.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E69 & LibraryCode.E76 & LibraryCode.E73 & LibraryCode.E70 & LibraryCode.E83 & LibraryCode.E76
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 374
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'C1PictureBox5
        '
        Me.C1PictureBox5.BackgroundImage = Global.WindowsApplication_PR.My.Resources.Resources.f941_2_21_q2
        Me.C1PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox5.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E78 & LibraryCode.E84 & LibraryCode.E77 & LibraryCode.E74 & LibraryCode.E83 & LibraryCode.E81 & LibraryCode.E83 & LibraryCode.E64 & LibraryCode.E77 & LibraryCode.E77
        Me.C1PictureBox5.Size = New System.Drawing.Size(843, 1100)
        Me.C1PictureBox5.TabIndex = 6
        Me.C1PictureBox5.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E67 & LibraryCode.E76 & LibraryCode.E77 & LibraryCode.E66
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(860, 660)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E82 & LibraryCode.E72 & LibraryCode.E83 & LibraryCode.E67 & LibraryCode.E69
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.TextBox211)
        Me.Panel2.Controls.Add(Me.TextBox212)
        Me.Panel2.Controls.Add(Me.TextBox213)
        Me.Panel2.Controls.Add(Me.CheckBox12)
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
        Me.Panel2.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E85 & LibraryCode.E67 & LibraryCode.E76 & LibraryCode.E82 & LibraryCode.E80
        Me.Panel2.Size = New System.Drawing.Size(854, 654)
        Me.Panel2.TabIndex = 0
        '
        'TextBox211
        '
        Me.TextBox211.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox211.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox211.ForeColor = System.Drawing.Color.Black
        Me.TextBox211.Location = New System.Drawing.Point(620, 424)
        Me.TextBox211.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox211.MaxLength = 20
        Me.TextBox211.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E79 & LibraryCode.E64 & LibraryCode.E74 & LibraryCode.E80 & LibraryCode.E74
        Me.TextBox211.Size = New System.Drawing.Size(183, 21)
        Me.TextBox211.TabIndex = 394
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox212
        '
        Me.TextBox212.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox212.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox212.ForeColor = System.Drawing.Color.Black
        Me.TextBox212.Location = New System.Drawing.Point(620, 449)
        Me.TextBox212.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox212.MaxLength = 20
        Me.TextBox212.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E79 & LibraryCode.E64 & LibraryCode.E74 & LibraryCode.E80 & LibraryCode.E66
        Me.TextBox212.Size = New System.Drawing.Size(183, 21)
        Me.TextBox212.TabIndex = 393
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox213
        '
        Me.TextBox213.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox213.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox213.ForeColor = System.Drawing.Color.Black
        Me.TextBox213.Location = New System.Drawing.Point(620, 484)
        Me.TextBox213.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox213.MaxLength = 20
        Me.TextBox213.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E79 & LibraryCode.E64 & LibraryCode.E74 & LibraryCode.E80 & LibraryCode.E79
        Me.TextBox213.Size = New System.Drawing.Size(183, 21)
        Me.TextBox213.TabIndex = 392
        Me.TextBox213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox12.Location = New System.Drawing.Point(670, 210)
        Me.CheckBox12.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E83 & LibraryCode.E74 & LibraryCode.E65 & LibraryCode.E82
        Me.CheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox12.TabIndex = 391
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'TextBox210
        '
        Me.TextBox210.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox210.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox210.ForeColor = System.Drawing.Color.Black
        Me.TextBox210.Location = New System.Drawing.Point(620, 392)
        Me.TextBox210.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox210.MaxLength = 20
        Me.TextBox210.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E80 & LibraryCode.E75 & LibraryCode.E64 & LibraryCode.E66 & LibraryCode.E73
        Me.TextBox210.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox210.Size = New System.Drawing.Size(183, 21)
        Me.TextBox210.TabIndex = 390
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox209
        '
        Me.TextBox209.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox209.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox209.ForeColor = System.Drawing.Color.Black
        Me.TextBox209.Location = New System.Drawing.Point(620, 358)
        Me.TextBox209.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox209.MaxLength = 20
        Me.TextBox209.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E80 & LibraryCode.E75 & LibraryCode.E64 & LibraryCode.E80 & LibraryCode.E76
        Me.TextBox209.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox209.Size = New System.Drawing.Size(183, 21)
        Me.TextBox209.TabIndex = 389
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox208
        '
        Me.TextBox208.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox208.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox208.ForeColor = System.Drawing.Color.Black
        Me.TextBox208.Location = New System.Drawing.Point(620, 334)
        Me.TextBox208.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox208.MaxLength = 20
        Me.TextBox208.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E80 & LibraryCode.E75 & LibraryCode.E64 & LibraryCode.E68 & LibraryCode.E66
        Me.TextBox208.Size = New System.Drawing.Size(183, 21)
        Me.TextBox208.TabIndex = 388
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox207
        '
        Me.TextBox207.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox207.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox207.ForeColor = System.Drawing.Color.Black
        Me.TextBox207.Location = New System.Drawing.Point(620, 309)
        Me.TextBox207.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox207.MaxLength = 20
        Me.TextBox207.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E80 & LibraryCode.E75 & LibraryCode.E64 & LibraryCode.E76 & LibraryCode.E69
        Me.TextBox207.Size = New System.Drawing.Size(183, 21)
        Me.TextBox207.TabIndex = 387
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox206
        '
        Me.TextBox206.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox206.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox206.ForeColor = System.Drawing.Color.Black
        Me.TextBox206.Location = New System.Drawing.Point(620, 284)
        Me.TextBox206.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox206.MaxLength = 20
        Me.TextBox206.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E80 & LibraryCode.E75 & LibraryCode.E64 & LibraryCode.E82 & LibraryCode.E65
        Me.TextBox206.Size = New System.Drawing.Size(183, 21)
        Me.TextBox206.TabIndex = 386
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox205
        '
        Me.TextBox205.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox205.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox205.ForeColor = System.Drawing.Color.Black
        Me.TextBox205.Location = New System.Drawing.Point(620, 259)
        Me.TextBox205.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox205.MaxLength = 20
        Me.TextBox205.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E80 & LibraryCode.E75 & LibraryCode.E64 & LibraryCode.E74 & LibraryCode.E81
        Me.TextBox205.Size = New System.Drawing.Size(183, 21)
        Me.TextBox205.TabIndex = 385
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox204
        '
        Me.TextBox204.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox204.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox204.ForeColor = System.Drawing.Color.Black
        Me.TextBox204.Location = New System.Drawing.Point(620, 234)
        Me.TextBox204.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox204.MaxLength = 20
        Me.TextBox204.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E84 & LibraryCode.E80 & LibraryCode.E75 & LibraryCode.E64 & LibraryCode.E67 & LibraryCode.E66
        Me.TextBox204.Size = New System.Drawing.Size(183, 21)
        Me.TextBox204.TabIndex = 384
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox183
        '
        Me.TextBox183.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox183.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox183.ForeColor = System.Drawing.Color.Black
        Me.TextBox183.Location = New System.Drawing.Point(721, 599)
        Me.TextBox183.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox183.MaxLength = 1
        Me.TextBox183.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E83 & LibraryCode.E79 & LibraryCode.E68 & LibraryCode.E66
        Me.TextBox183.Size = New System.Drawing.Size(22, 21)
        Me.TextBox183.TabIndex = 365
        '
        'TextBox182
        '
        Me.TextBox182.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox182.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox182.ForeColor = System.Drawing.Color.Black
        Me.TextBox182.Location = New System.Drawing.Point(692, 599)
        Me.TextBox182.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox182.MaxLength = 1
        Me.TextBox182.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E77 & LibraryCode.E79 & LibraryCode.E68 & LibraryCode.E80
        Me.TextBox182.Size = New System.Drawing.Size(22, 21)
        Me.TextBox182.TabIndex = 364
        '
        'TextBox181
        '
        Me.TextBox181.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox181.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox181.ForeColor = System.Drawing.Color.Black
        Me.TextBox181.Location = New System.Drawing.Point(663, 599)
        Me.TextBox181.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox181.MaxLength = 1
        Me.TextBox181.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E67 & LibraryCode.E79 & LibraryCode.E68 & LibraryCode.E79
        Me.TextBox181.Size = New System.Drawing.Size(22, 21)
        Me.TextBox181.TabIndex = 363
        '
        'TextBox180
        '
        Me.TextBox180.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox180.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox180.ForeColor = System.Drawing.Color.Black
        Me.TextBox180.Location = New System.Drawing.Point(634, 599)
        Me.TextBox180.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox180.MaxLength = 1
        Me.TextBox180.Name = LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E76 & LibraryCode.E79 & LibraryCode.E77 & LibraryCode.E76 & LibraryCode.E68 & LibraryCode.E80
        Me.TextBox180.Size = New System.Drawing.Size(22, 21)
        Me.TextBox180.TabIndex = 362
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox52.Font = New System.Drawing.Font(LibraryCode.E1 & LibraryCode.E5 & LibraryCode.E25 & LibraryCode.E20 & LibraryCode.E67 & LibraryCode.E73 & LibraryCode.E58, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.ForeColor = System.Drawing.Color.Black
    End Sub


End Class
