Partial Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox8.BackColor = System.Drawing.SystemColors.Info
        TextBox8.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544572), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(617, 375)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        TextBox8.MaxLength = 20
        Me.TextBox8.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544616)
        Me.TextBox8.Size = New System.Drawing.Size(185, 21)
        Me.TextBox8.TabIndex = 339
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox7.BackColor = System.Drawing.SystemColors.Window
        TextBox7.Enabled = False
        TextBox7.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544636), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(444, 234)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        TextBox7.MaxLength = 0
        Me.TextBox7.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544680)
        Me.TextBox7.Size = New System.Drawing.Size(95, 21)
        Me.TextBox7.TabIndex = 338
        TextBox6.BackColor = System.Drawing.SystemColors.Window
        TextBox6.Enabled = False
        TextBox6.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544700), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(390, 234)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        TextBox6.MaxLength = 2
        Me.TextBox6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544744)
        Me.TextBox6.Size = New System.Drawing.Size(40, 21)
        Me.TextBox6.TabIndex = 337
        TextBox5.BackColor = System.Drawing.SystemColors.Window
        TextBox5.Enabled = False
        TextBox5.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544764), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(108, 234)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        TextBox5.MaxLength = 0
        Me.TextBox5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544808)
        Me.TextBox5.Size = New System.Drawing.Size(260, 21)
        Me.TextBox5.TabIndex = 336
        TextBox4.BackColor = System.Drawing.SystemColors.Window
        TextBox4.Enabled = False
        TextBox4.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544828), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(108, 192)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        TextBox4.MaxLength = 0
        Me.TextBox4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544872)
        Me.TextBox4.Size = New System.Drawing.Size(431, 21)
        Me.TextBox4.TabIndex = 335
        TextBox3.BackColor = System.Drawing.SystemColors.Window
        TextBox3.Enabled = False
        TextBox3.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544892), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(159, 159)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        TextBox3.MaxLength = 0
        Me.TextBox3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544936)
        Me.TextBox3.Size = New System.Drawing.Size(380, 21)
        Me.TextBox3.TabIndex = 334
        TextBox2.BackColor = System.Drawing.SystemColors.Window
        TextBox2.Enabled = False
        TextBox2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(544956), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(189, 126)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        TextBox2.MaxLength = 0
        Me.TextBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545000)
        Me.TextBox2.Size = New System.Drawing.Size(350, 21)
        Me.TextBox2.TabIndex = 333
        TextBox1.BackColor = System.Drawing.SystemColors.Window
        TextBox1.Enabled = False
        TextBox1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545020), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(216, 92)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        TextBox1.MaxLength = 1
        Me.TextBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545064)
        Me.TextBox1.Size = New System.Drawing.Size(22, 21)
        Me.TextBox1.TabIndex = 332
        RadioButton4.AutoSize = True
        RadioButton4.BackColor = System.Drawing.SystemColors.Info
        RadioButton4.Enabled = False
        Me.RadioButton4.Location = New System.Drawing.Point(588, 202)
        Me.RadioButton4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545084)
        Me.RadioButton4.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton4.TabIndex = 331
        RadioButton4.UseVisualStyleBackColor = False
        RadioButton3.AutoSize = True
        RadioButton3.BackColor = System.Drawing.SystemColors.Info
        RadioButton3.Enabled = False
        Me.RadioButton3.Location = New System.Drawing.Point(588, 178)
        Me.RadioButton3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545112)
        Me.RadioButton3.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton3.TabIndex = 330
        RadioButton3.UseVisualStyleBackColor = False
        RadioButton2.AutoSize = True
        RadioButton2.BackColor = System.Drawing.SystemColors.Info
        RadioButton2.Enabled = False
        Me.RadioButton2.Location = New System.Drawing.Point(588, 154)
        Me.RadioButton2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545140)
        Me.RadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton2.TabIndex = 329
        RadioButton2.UseVisualStyleBackColor = False
        RadioButton1.AutoSize = True
        RadioButton1.BackColor = System.Drawing.SystemColors.Info
        RadioButton1.Checked = True
        RadioButton1.Enabled = False
        Me.RadioButton1.Location = New System.Drawing.Point(588, 130)
        Me.RadioButton1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545168)
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 328
        Me.RadioButton1.TabStop = True
        RadioButton1.UseVisualStyleBackColor = False
        CheckBox1.AutoSize = True
        CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Location = New System.Drawing.Point(620, 479)
        Me.CheckBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545196)
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 326
        CheckBox1.UseVisualStyleBackColor = False
        Me.C1PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.C1PictureBox1.BackgroundImage = My.Resources.Resources.f941_1_22
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545218)
        Me.C1PictureBox1.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox1.TabIndex = 324
        Me.C1PictureBox1.TabStop = False
        TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545248)
        Me.TabPage5.Size = New System.Drawing.Size(860, 660)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545268)
        Panel5.AutoScroll = True
        Panel5.Controls.Add(Me.TextBox218)
        Panel5.Controls.Add(Me.TextBox217)
        Panel5.Controls.Add(Me.TextBox216)
        Panel5.Controls.Add(Me.TextBox215)
        Panel5.Controls.Add(Me.TextBox214)
        Panel5.Controls.Add(Me.TextBox34)
        Panel5.Controls.Add(Me.TextBox33)
        Panel5.Controls.Add(Me.TextBox32)
        Panel5.Controls.Add(Me.TextBox31)
        Panel5.Controls.Add(Me.CheckBox6)
        Panel5.Controls.Add(Me.CheckBox5)
        Panel5.Controls.Add(Me.CheckBox4)
        Panel5.Controls.Add(Me.TextBox202)
        Panel5.Controls.Add(Me.TextBox203)
        Panel5.Controls.Add(Me.TextBox201)
        Panel5.Controls.Add(Me.TextBox200)
        Panel5.Controls.Add(Me.TextBox199)
        Panel5.Controls.Add(Me.TextBox198)
        Panel5.Controls.Add(Me.TextBox197)
        Panel5.Controls.Add(Me.TextBox196)
        Panel5.Controls.Add(Me.TextBox195)
        Panel5.Controls.Add(Me.TextBox187)
        Panel5.Controls.Add(Me.TextBox28)
        Panel5.Controls.Add(Me.TextBox27)
        Panel5.Controls.Add(Me.TextBox26)
        Panel5.Controls.Add(Me.CheckBox3)
        Panel5.Controls.Add(Me.CheckBox2)
        Panel5.Controls.Add(Me.C1PictureBox5)
        Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545284)
        Me.Panel5.Size = New System.Drawing.Size(860, 660)
        Me.Panel5.TabIndex = 0
        TextBox218.BackColor = System.Drawing.SystemColors.Info
        TextBox218.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545300), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(450, 208)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        TextBox218.MaxLength = 20
        Me.TextBox218.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545344)
        Me.TextBox218.Size = New System.Drawing.Size(123, 21)
        Me.TextBox218.TabIndex = 400
        TextBox217.BackColor = System.Drawing.Color.LightGray
        TextBox217.Enabled = False
        TextBox217.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545368), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(620, 608)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        TextBox217.MaxLength = 20
        Me.TextBox217.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545412)
        Me.TextBox217.Size = New System.Drawing.Size(179, 21)
        Me.TextBox217.TabIndex = 399
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox216.BackColor = System.Drawing.Color.LightGray
        TextBox216.Enabled = False
        TextBox216.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545436), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(620, 577)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        TextBox216.MaxLength = 20
        Me.TextBox216.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545480)
        Me.TextBox216.Size = New System.Drawing.Size(179, 21)
        Me.TextBox216.TabIndex = 398
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox215.BackColor = System.Drawing.SystemColors.Window
        TextBox215.Enabled = False
        TextBox215.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545504), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(620, 544)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        TextBox215.MaxLength = 20
        Me.TextBox215.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545548)
        Me.TextBox215.Size = New System.Drawing.Size(179, 21)
        Me.TextBox215.TabIndex = 397
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox214.BackColor = System.Drawing.SystemColors.Info
        TextBox214.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545572), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(620, 510)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        TextBox214.MaxLength = 20
        Me.TextBox214.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545616)
        Me.TextBox214.Size = New System.Drawing.Size(179, 21)
        Me.TextBox214.TabIndex = 396
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox34.BackColor = System.Drawing.SystemColors.Window
        TextBox34.Enabled = False
        TextBox34.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545640), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(320, 957)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        TextBox34.MaxLength = 0
        Me.TextBox34.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545684)
        Me.TextBox34.Size = New System.Drawing.Size(184, 21)
        Me.TextBox34.TabIndex = 395
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox33.BackColor = System.Drawing.SystemColors.Window
        TextBox33.Enabled = False
        TextBox33.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545706), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(320, 926)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        TextBox33.MaxLength = 0
        Me.TextBox33.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545750)
        Me.TextBox33.Size = New System.Drawing.Size(184, 21)
        Me.TextBox33.TabIndex = 394
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox32.BackColor = System.Drawing.SystemColors.Window
        TextBox32.Enabled = False
        TextBox32.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545772), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(320, 896)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        TextBox32.MaxLength = 0
        Me.TextBox32.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545816)
        Me.TextBox32.Size = New System.Drawing.Size(184, 21)
        Me.TextBox32.TabIndex = 393
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox31.BackColor = System.Drawing.SystemColors.Window
        TextBox31.Enabled = False
        TextBox31.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545838), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(320, 865)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        TextBox31.MaxLength = 0
        Me.TextBox31.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545882)
        Me.TextBox31.Size = New System.Drawing.Size(184, 21)
        Me.TextBox31.TabIndex = 392
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        CheckBox6.AutoSize = True
        CheckBox6.BackColor = System.Drawing.SystemColors.Window
        CheckBox6.Enabled = False
        Me.CheckBox6.Location = New System.Drawing.Point(152, 985)
        Me.CheckBox6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545904)
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 391
        CheckBox6.UseVisualStyleBackColor = False
        CheckBox5.AutoSize = True
        CheckBox5.BackColor = System.Drawing.SystemColors.Window
        CheckBox5.Enabled = False
        Me.CheckBox5.Location = New System.Drawing.Point(152, 827)
        Me.CheckBox5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545926)
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 390
        CheckBox5.UseVisualStyleBackColor = False
        CheckBox4.AutoSize = True
        CheckBox4.BackColor = System.Drawing.SystemColors.Window
        CheckBox4.Enabled = False
        Me.CheckBox4.Location = New System.Drawing.Point(152, 760)
        Me.CheckBox4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545948)
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 389
        CheckBox4.UseVisualStyleBackColor = False
        TextBox202.BackColor = System.Drawing.SystemColors.Window
        TextBox202.Enabled = False
        TextBox202.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(545970), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(557, 76)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        TextBox202.MaxLength = 0
        Me.TextBox202.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546014)
        Me.TextBox202.Size = New System.Drawing.Size(177, 21)
        Me.TextBox202.TabIndex = 388
        TextBox203.BackColor = System.Drawing.SystemColors.Window
        TextBox203.Enabled = False
        TextBox203.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546038), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(55, 76)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        TextBox203.MaxLength = 0
        Me.TextBox203.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546082)
        Me.TextBox203.Size = New System.Drawing.Size(354, 21)
        Me.TextBox203.TabIndex = 387
        TextBox201.BackColor = System.Drawing.Color.LightGray
        TextBox201.Enabled = False
        TextBox201.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546106), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(620, 424)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        TextBox201.MaxLength = 20
        Me.TextBox201.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546150)
        Me.TextBox201.Size = New System.Drawing.Size(179, 21)
        Me.TextBox201.TabIndex = 386
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox200.BackColor = System.Drawing.SystemColors.Info
        TextBox200.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546174), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(620, 392)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        TextBox200.MaxLength = 20
        Me.TextBox200.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546218)
        Me.TextBox200.Size = New System.Drawing.Size(179, 21)
        Me.TextBox200.TabIndex = 385
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox199.BackColor = System.Drawing.SystemColors.Info
        TextBox199.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546242), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(620, 316)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        TextBox199.MaxLength = 20
        Me.TextBox199.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546286)
        Me.TextBox199.Size = New System.Drawing.Size(179, 21)
        Me.TextBox199.TabIndex = 384
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox198.BackColor = System.Drawing.SystemColors.Window
        TextBox198.Enabled = False
        TextBox198.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546310), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(620, 276)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        TextBox198.MaxLength = 20
        Me.TextBox198.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546354)
        Me.TextBox198.Size = New System.Drawing.Size(179, 21)
        Me.TextBox198.TabIndex = 383
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox197.BackColor = System.Drawing.Color.LightGray
        TextBox197.Enabled = False
        TextBox197.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546378), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox197.ForeColor = System.Drawing.Color.Black
        Me.TextBox197.Location = New System.Drawing.Point(620, 350)
        Me.TextBox197.Margin = New System.Windows.Forms.Padding(4)
        TextBox197.MaxLength = 20
        Me.TextBox197.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546422)
        Me.TextBox197.Size = New System.Drawing.Size(179, 21)
        Me.TextBox197.TabIndex = 382
        Me.TextBox197.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox196.BackColor = System.Drawing.SystemColors.Window
        TextBox196.Enabled = False
        TextBox196.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546446), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox196.ForeColor = System.Drawing.Color.Black
        Me.TextBox196.Location = New System.Drawing.Point(620, 242)
        Me.TextBox196.Margin = New System.Windows.Forms.Padding(4)
        TextBox196.MaxLength = 20
        Me.TextBox196.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546490)
        Me.TextBox196.Size = New System.Drawing.Size(179, 21)
        Me.TextBox196.TabIndex = 381
        Me.TextBox196.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox195.BackColor = System.Drawing.SystemColors.Info
        TextBox195.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546514), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox195.ForeColor = System.Drawing.Color.Black
        Me.TextBox195.Location = New System.Drawing.Point(620, 134)
        Me.TextBox195.Margin = New System.Windows.Forms.Padding(4)
        TextBox195.MaxLength = 20
        Me.TextBox195.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546558)
        Me.TextBox195.Size = New System.Drawing.Size(179, 21)
        Me.TextBox195.TabIndex = 380
        Me.TextBox195.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox187.BackColor = System.Drawing.SystemColors.Info
        TextBox187.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546582), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox187.ForeColor = System.Drawing.Color.Black
        Me.TextBox187.Location = New System.Drawing.Point(620, 175)
        Me.TextBox187.Margin = New System.Windows.Forms.Padding(4)
        TextBox187.MaxLength = 20
        Me.TextBox187.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546626)
        Me.TextBox187.Size = New System.Drawing.Size(179, 21)
        Me.TextBox187.TabIndex = 379
        Me.TextBox187.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox28.BackColor = System.Drawing.SystemColors.Window
        TextBox28.Enabled = False
        TextBox28.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546650), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.Location = New System.Drawing.Point(420, 674)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        TextBox28.MaxLength = 20
        Me.TextBox28.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546694)
        Me.TextBox28.Size = New System.Drawing.Size(131, 21)
        Me.TextBox28.TabIndex = 378
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox27.BackColor = System.Drawing.SystemColors.Window
        TextBox27.Enabled = False
        TextBox27.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546716), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox27.ForeColor = System.Drawing.Color.Black
        Me.TextBox27.Location = New System.Drawing.Point(620, 640)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        TextBox27.MaxLength = 20
        Me.TextBox27.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546760)
        Me.TextBox27.Size = New System.Drawing.Size(179, 21)
        Me.TextBox27.TabIndex = 377
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox26.BackColor = System.Drawing.SystemColors.Info
        TextBox26.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546782), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox26.ForeColor = System.Drawing.Color.Black
        Me.TextBox26.Location = New System.Drawing.Point(620, 466)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        TextBox26.MaxLength = 20
        Me.TextBox26.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546826)
        Me.TextBox26.Size = New System.Drawing.Size(179, 21)
        Me.TextBox26.TabIndex = 376
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        CheckBox3.AutoSize = True
        CheckBox3.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox3.Location = New System.Drawing.Point(720, 680)
        Me.CheckBox3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546848)
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 375
        CheckBox3.UseVisualStyleBackColor = False
        CheckBox2.AutoSize = True
        CheckBox2.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox2.Location = New System.Drawing.Point(620, 680)
        Me.CheckBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546870)
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 374
        CheckBox2.UseVisualStyleBackColor = False
        Me.C1PictureBox5.BackgroundImage = My.Resources.Resources.f941_2_22
        Me.C1PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546892)
        Me.C1PictureBox5.Size = New System.Drawing.Size(843, 1100)
        Me.C1PictureBox5.TabIndex = 6
        Me.C1PictureBox5.TabStop = False
        TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546922)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(860, 660)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546942)
        Me.TabPage2.UseVisualStyleBackColor = True
        Panel2.AutoScroll = True
        Panel2.Controls.Add(Me.TextBox211)
        Panel2.Controls.Add(Me.TextBox212)
        Panel2.Controls.Add(Me.TextBox213)
        Panel2.Controls.Add(Me.TextBox210)
        Panel2.Controls.Add(Me.TextBox209)
        Panel2.Controls.Add(Me.TextBox208)
        Panel2.Controls.Add(Me.TextBox207)
        Panel2.Controls.Add(Me.TextBox206)
        Panel2.Controls.Add(Me.TextBox205)
        Panel2.Controls.Add(Me.TextBox204)
        Panel2.Controls.Add(Me.TextBox183)
        Panel2.Controls.Add(Me.TextBox182)
        Panel2.Controls.Add(Me.TextBox181)
        Panel2.Controls.Add(Me.TextBox180)
        Panel2.Controls.Add(Me.TextBox52)
        Panel2.Controls.Add(Me.TextBox51)
        Panel2.Controls.Add(Me.TextBox50)
        Panel2.Controls.Add(Me.TextBox49)
        Panel2.Controls.Add(Me.TextBox48)
        Panel2.Controls.Add(Me.TextBox47)
        Panel2.Controls.Add(Me.TextBox46)
        Panel2.Controls.Add(Me.TextBox45)
        Panel2.Controls.Add(Me.TextBox44)
        Panel2.Controls.Add(Me.TextBox43)
        Panel2.Controls.Add(Me.TextBox42)
        Panel2.Controls.Add(Me.TextBox41)
        Panel2.Controls.Add(Me.TextBox40)
        Panel2.Controls.Add(Me.TextBox39)
        Panel2.Controls.Add(Me.TextBox38)
        Panel2.Controls.Add(Me.TextBox37)
        Panel2.Controls.Add(Me.TextBox36)
        Panel2.Controls.Add(Me.TextBox35)
        Panel2.Controls.Add(Me.CheckBox11)
        Panel2.Controls.Add(Me.CheckBox10)
        Panel2.Controls.Add(Me.CheckBox9)
        Panel2.Controls.Add(Me.CheckBox8)
        Panel2.Controls.Add(Me.CheckBox7)
        Panel2.Controls.Add(Me.TextBox30)
        Panel2.Controls.Add(Me.TextBox29)
        Panel2.Controls.Add(Me.C1PictureBox2)
        Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546958)
        Me.Panel2.Size = New System.Drawing.Size(854, 654)
        Me.Panel2.TabIndex = 0
        TextBox211.BackColor = System.Drawing.SystemColors.Info
        TextBox211.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(546974), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox211.ForeColor = System.Drawing.Color.Black
        Me.TextBox211.Location = New System.Drawing.Point(620, 397)
        Me.TextBox211.Margin = New System.Windows.Forms.Padding(4)
        TextBox211.MaxLength = 20
        Me.TextBox211.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547018)
        Me.TextBox211.Size = New System.Drawing.Size(183, 21)
        Me.TextBox211.TabIndex = 394
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox212.BackColor = System.Drawing.SystemColors.Info
        TextBox212.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547042), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox212.ForeColor = System.Drawing.Color.Black
        Me.TextBox212.Location = New System.Drawing.Point(620, 424)
        Me.TextBox212.Margin = New System.Windows.Forms.Padding(4)
        TextBox212.MaxLength = 20
        Me.TextBox212.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547086)
        Me.TextBox212.Size = New System.Drawing.Size(183, 21)
        Me.TextBox212.TabIndex = 393
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox213.BackColor = System.Drawing.SystemColors.Info
        TextBox213.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547110), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox213.ForeColor = System.Drawing.Color.Black
        Me.TextBox213.Location = New System.Drawing.Point(620, 457)
        Me.TextBox213.Margin = New System.Windows.Forms.Padding(4)
        TextBox213.MaxLength = 20
        Me.TextBox213.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547154)
        Me.TextBox213.Size = New System.Drawing.Size(183, 21)
        Me.TextBox213.TabIndex = 392
        Me.TextBox213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox210.BackColor = System.Drawing.SystemColors.Info
        TextBox210.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547178), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox210.ForeColor = System.Drawing.Color.Black
        Me.TextBox210.Location = New System.Drawing.Point(620, 365)
        Me.TextBox210.Margin = New System.Windows.Forms.Padding(4)
        TextBox210.MaxLength = 20
        Me.TextBox210.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547222)
        TextBox210.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox210.Size = New System.Drawing.Size(183, 21)
        Me.TextBox210.TabIndex = 390
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox209.BackColor = System.Drawing.SystemColors.Info
        TextBox209.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547246), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox209.ForeColor = System.Drawing.Color.Black
        Me.TextBox209.Location = New System.Drawing.Point(620, 332)
        Me.TextBox209.Margin = New System.Windows.Forms.Padding(4)
        TextBox209.MaxLength = 20
        Me.TextBox209.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547290)
        TextBox209.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox209.Size = New System.Drawing.Size(183, 21)
        Me.TextBox209.TabIndex = 389
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox208.BackColor = System.Drawing.SystemColors.Info
        TextBox208.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547314), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox208.ForeColor = System.Drawing.Color.Black
        Me.TextBox208.Location = New System.Drawing.Point(620, 307)
        Me.TextBox208.Margin = New System.Windows.Forms.Padding(4)
        TextBox208.MaxLength = 20
        Me.TextBox208.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547358)
        Me.TextBox208.Size = New System.Drawing.Size(183, 21)
        Me.TextBox208.TabIndex = 388
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox207.BackColor = System.Drawing.Color.LightGray
        TextBox207.Enabled = False
        TextBox207.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547382), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox207.ForeColor = System.Drawing.Color.Black
        Me.TextBox207.Location = New System.Drawing.Point(620, 280)
        Me.TextBox207.Margin = New System.Windows.Forms.Padding(4)
        TextBox207.MaxLength = 20
        Me.TextBox207.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547426)
        Me.TextBox207.Size = New System.Drawing.Size(183, 21)
        Me.TextBox207.TabIndex = 387
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox206.BackColor = System.Drawing.Color.LightGray
        TextBox206.Enabled = False
        TextBox206.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547450), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox206.ForeColor = System.Drawing.Color.Black
        Me.TextBox206.Location = New System.Drawing.Point(620, 255)
        Me.TextBox206.Margin = New System.Windows.Forms.Padding(4)
        TextBox206.MaxLength = 20
        Me.TextBox206.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547494)
        Me.TextBox206.Size = New System.Drawing.Size(183, 21)
        Me.TextBox206.TabIndex = 386
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox205.BackColor = System.Drawing.SystemColors.Info
        TextBox205.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547518), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox205.ForeColor = System.Drawing.Color.Black
        Me.TextBox205.Location = New System.Drawing.Point(620, 232)
        Me.TextBox205.Margin = New System.Windows.Forms.Padding(4)
        TextBox205.MaxLength = 20
        Me.TextBox205.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547562)
        Me.TextBox205.Size = New System.Drawing.Size(183, 21)
        Me.TextBox205.TabIndex = 385
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox204.BackColor = System.Drawing.SystemColors.Info
        TextBox204.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547586), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox204.ForeColor = System.Drawing.Color.Black
        Me.TextBox204.Location = New System.Drawing.Point(620, 207)
        Me.TextBox204.Margin = New System.Windows.Forms.Padding(4)
        TextBox204.MaxLength = 20
        Me.TextBox204.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547630)
        Me.TextBox204.Size = New System.Drawing.Size(183, 21)
        Me.TextBox204.TabIndex = 384
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox183.BackColor = System.Drawing.SystemColors.Info
        TextBox183.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547654), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox183.ForeColor = System.Drawing.Color.Black
        Me.TextBox183.Location = New System.Drawing.Point(721, 576)
        Me.TextBox183.Margin = New System.Windows.Forms.Padding(4)
        TextBox183.MaxLength = 1
        Me.TextBox183.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547698)
        Me.TextBox183.Size = New System.Drawing.Size(22, 21)
        Me.TextBox183.TabIndex = 365
        TextBox182.BackColor = System.Drawing.SystemColors.Info
        TextBox182.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547722), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox182.ForeColor = System.Drawing.Color.Black
        Me.TextBox182.Location = New System.Drawing.Point(692, 576)
        Me.TextBox182.Margin = New System.Windows.Forms.Padding(4)
        TextBox182.MaxLength = 1
        Me.TextBox182.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547766)
        Me.TextBox182.Size = New System.Drawing.Size(22, 21)
        Me.TextBox182.TabIndex = 364
        TextBox181.BackColor = System.Drawing.SystemColors.Info
        TextBox181.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547790), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox181.ForeColor = System.Drawing.Color.Black
        Me.TextBox181.Location = New System.Drawing.Point(663, 576)
        Me.TextBox181.Margin = New System.Windows.Forms.Padding(4)
        TextBox181.MaxLength = 1
        Me.TextBox181.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547834)
        Me.TextBox181.Size = New System.Drawing.Size(22, 21)
        Me.TextBox181.TabIndex = 363
        TextBox180.BackColor = System.Drawing.SystemColors.Info
        TextBox180.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547858), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox180.ForeColor = System.Drawing.Color.Black
        Me.TextBox180.Location = New System.Drawing.Point(634, 576)
        Me.TextBox180.Margin = New System.Windows.Forms.Padding(4)
        TextBox180.MaxLength = 1
        Me.TextBox180.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547902)
        Me.TextBox180.Size = New System.Drawing.Size(22, 21)
        Me.TextBox180.TabIndex = 362
        TextBox52.BackColor = System.Drawing.SystemColors.Info
        TextBox52.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547926), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox52.ForeColor = System.Drawing.Color.Black
        Me.TextBox52.Location = New System.Drawing.Point(620, 824)
        Me.TextBox52.Margin = New System.Windows.Forms.Padding(4)
        TextBox52.MaxLength = 0
        Me.TextBox52.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(547970)
        Me.TextBox52.Size = New System.Drawing.Size(173, 21)
        Me.TextBox52.TabIndex = 361

    End Sub

End Class
