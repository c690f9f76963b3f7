Partial Class PR_940_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox15.Enabled = False
        Me.TextBox15.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457420), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.ForeColor = System.Drawing.Color.Black
        Me.TextBox15.Location = New System.Drawing.Point(444, 94)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox15.MaxLength = 1
        Me.TextBox15.Name = StringProtection.StringTable.GetString(457464)
        Me.TextBox15.Size = New System.Drawing.Size(24, 21)
        Me.TextBox15.TabIndex = 392
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox14.Enabled = False
        Me.TextBox14.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457486), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.ForeColor = System.Drawing.Color.Black
        Me.TextBox14.Location = New System.Drawing.Point(409, 94)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox14.MaxLength = 1
        Me.TextBox14.Name = StringProtection.StringTable.GetString(457530)
        Me.TextBox14.Size = New System.Drawing.Size(24, 21)
        Me.TextBox14.TabIndex = 391
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox13.Enabled = False
        Me.TextBox13.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457552), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.ForeColor = System.Drawing.Color.Black
        Me.TextBox13.Location = New System.Drawing.Point(374, 94)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox13.MaxLength = 1
        Me.TextBox13.Name = StringProtection.StringTable.GetString(457596)
        Me.TextBox13.Size = New System.Drawing.Size(24, 21)
        Me.TextBox13.TabIndex = 390
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox12.Enabled = False
        Me.TextBox12.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457618), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.ForeColor = System.Drawing.Color.Black
        Me.TextBox12.Location = New System.Drawing.Point(339, 94)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.MaxLength = 1
        Me.TextBox12.Name = StringProtection.StringTable.GetString(457662)
        Me.TextBox12.Size = New System.Drawing.Size(24, 21)
        Me.TextBox12.TabIndex = 389
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox11.Enabled = False
        Me.TextBox11.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457684), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(304, 94)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.MaxLength = 1
        Me.TextBox11.Name = StringProtection.StringTable.GetString(457728)
        Me.TextBox11.Size = New System.Drawing.Size(24, 21)
        Me.TextBox11.TabIndex = 388
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.Enabled = False
        Me.TextBox10.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457750), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(250, 94)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 1
        Me.TextBox10.Name = StringProtection.StringTable.GetString(457794)
        Me.TextBox10.Size = New System.Drawing.Size(24, 21)
        Me.TextBox10.TabIndex = 387
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox9.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457816), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(674, 370)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Name = StringProtection.StringTable.GetString(457860)
        Me.TextBox9.Size = New System.Drawing.Size(25, 21)
        Me.TextBox9.TabIndex = 386
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox8.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457880), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(628, 370)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = StringProtection.StringTable.GetString(457924)
        Me.TextBox8.Size = New System.Drawing.Size(25, 21)
        Me.TextBox8.TabIndex = 385
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(457944), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(436, 246)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = StringProtection.StringTable.GetString(457988)
        Me.TextBox7.Size = New System.Drawing.Size(99, 21)
        Me.TextBox7.TabIndex = 384
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458008), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(374, 246)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 0
        Me.TextBox6.Name = StringProtection.StringTable.GetString(458052)
        Me.TextBox6.Size = New System.Drawing.Size(53, 21)
        Me.TextBox6.TabIndex = 383
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458072), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(112, 246)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 0
        Me.TextBox5.Name = StringProtection.StringTable.GetString(458116)
        Me.TextBox5.Size = New System.Drawing.Size(251, 21)
        Me.TextBox5.TabIndex = 382
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458136), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(112, 194)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = StringProtection.StringTable.GetString(458180)
        Me.TextBox4.Size = New System.Drawing.Size(423, 21)
        Me.TextBox4.TabIndex = 381
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458200), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(162, 161)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = StringProtection.StringTable.GetString(458244)
        Me.TextBox3.Size = New System.Drawing.Size(373, 21)
        Me.TextBox3.TabIndex = 380
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458264), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(190, 128)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = StringProtection.StringTable.GetString(458308)
        Me.TextBox2.Size = New System.Drawing.Size(346, 21)
        Me.TextBox2.TabIndex = 379
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458328), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(212, 94)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 1
        Me.TextBox1.Name = StringProtection.StringTable.GetString(458372)
        Me.TextBox1.Size = New System.Drawing.Size(24, 21)
        Me.TextBox1.TabIndex = 378
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Location = New System.Drawing.Point(618, 407)
        Me.CheckBox1.Name = StringProtection.StringTable.GetString(458392)
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 377
        Me.CheckBox1.UseVisualStyleBackColor = False
        Me.C1PictureBox1.BackgroundImage = My.Resources.Resources._25_f940_1
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = StringProtection.StringTable.GetString(458414)
        Me.C1PictureBox1.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox1.TabIndex = 324
        Me.C1PictureBox1.TabStop = False
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = StringProtection.StringTable.GetString(458444)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(860, 660)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = StringProtection.StringTable.GetString(458464)
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.TextBox48)
        Me.Panel2.Controls.Add(Me.TextBox47)
        Me.Panel2.Controls.Add(Me.TextBox46)
        Me.Panel2.Controls.Add(Me.TextBox45)
        Me.Panel2.Controls.Add(Me.TextBox49)
        Me.Panel2.Controls.Add(Me.TextBox30)
        Me.Panel2.Controls.Add(Me.TextBox29)
        Me.Panel2.Controls.Add(Me.TextBox56)
        Me.Panel2.Controls.Add(Me.TextBox55)
        Me.Panel2.Controls.Add(Me.TextBox54)
        Me.Panel2.Controls.Add(Me.TextBox53)
        Me.Panel2.Controls.Add(Me.TextBox52)
        Me.Panel2.Controls.Add(Me.TextBox51)
        Me.Panel2.Controls.Add(Me.TextBox50)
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
        Me.Panel2.Controls.Add(Me.TextBox34)
        Me.Panel2.Controls.Add(Me.TextBox33)
        Me.Panel2.Controls.Add(Me.TextBox32)
        Me.Panel2.Controls.Add(Me.TextBox31)
        Me.Panel2.Controls.Add(Me.CheckBox11)
        Me.Panel2.Controls.Add(Me.CheckBox5)
        Me.Panel2.Controls.Add(Me.CheckBox4)
        Me.Panel2.Controls.Add(Me.C1PictureBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = StringProtection.StringTable.GetString(458480)
        Me.Panel2.Size = New System.Drawing.Size(854, 654)
        Me.Panel2.TabIndex = 0
        Me.TextBox48.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox48.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458496), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.ForeColor = System.Drawing.Color.Black
        Me.TextBox48.Location = New System.Drawing.Point(615, 911)
        Me.TextBox48.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox48.MaxLength = 0
        Me.TextBox48.Name = StringProtection.StringTable.GetString(458540)
        Me.TextBox48.Size = New System.Drawing.Size(163, 21)
        Me.TextBox48.TabIndex = 395
        Me.TextBox47.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox47.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458562), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.ForeColor = System.Drawing.Color.Black
        Me.TextBox47.Location = New System.Drawing.Point(417, 911)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox47.MaxLength = 0
        Me.TextBox47.Name = StringProtection.StringTable.GetString(458606)
        Me.TextBox47.Size = New System.Drawing.Size(131, 21)
        Me.TextBox47.TabIndex = 394
        Me.TextBox46.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox46.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458628), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.ForeColor = System.Drawing.Color.Black
        Me.TextBox46.Location = New System.Drawing.Point(199, 911)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.MaxLength = 0
        Me.TextBox46.Name = StringProtection.StringTable.GetString(458672)
        Me.TextBox46.Size = New System.Drawing.Size(160, 21)
        Me.TextBox46.TabIndex = 393
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox45.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458694), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.ForeColor = System.Drawing.Color.Black
        Me.TextBox45.Location = New System.Drawing.Point(199, 879)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.MaxLength = 0
        Me.TextBox45.Name = StringProtection.StringTable.GetString(458738)
        Me.TextBox45.Size = New System.Drawing.Size(349, 21)
        Me.TextBox45.TabIndex = 392
        Me.TextBox49.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox49.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458760), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.ForeColor = System.Drawing.Color.Black
        Me.TextBox49.Location = New System.Drawing.Point(615, 879)
        Me.TextBox49.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox49.MaxLength = 0
        Me.TextBox49.Name = StringProtection.StringTable.GetString(458804)
        Me.TextBox49.Size = New System.Drawing.Size(163, 21)
        Me.TextBox49.TabIndex = 391
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox30.Enabled = False
        Me.TextBox30.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458826), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.ForeColor = System.Drawing.Color.Black
        Me.TextBox30.Location = New System.Drawing.Point(560, 79)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.MaxLength = 0
        Me.TextBox30.Name = StringProtection.StringTable.GetString(458870)
        Me.TextBox30.Size = New System.Drawing.Size(187, 21)
        Me.TextBox30.TabIndex = 389
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox29.Enabled = False
        Me.TextBox29.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458892), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.ForeColor = System.Drawing.Color.Black
        Me.TextBox29.Location = New System.Drawing.Point(54, 79)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.MaxLength = 0
        Me.TextBox29.Name = StringProtection.StringTable.GetString(458936)
        Me.TextBox29.Size = New System.Drawing.Size(484, 21)
        Me.TextBox29.TabIndex = 388
        Me.TextBox56.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox56.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(458958), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.ForeColor = System.Drawing.Color.Black
        Me.TextBox56.Location = New System.Drawing.Point(741, 432)
        Me.TextBox56.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox56.MaxLength = 1
        Me.TextBox56.Name = StringProtection.StringTable.GetString(459002)
        Me.TextBox56.Size = New System.Drawing.Size(28, 21)
        Me.TextBox56.TabIndex = 387
        Me.TextBox55.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox55.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459024), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox55.ForeColor = System.Drawing.Color.Black
        Me.TextBox55.Location = New System.Drawing.Point(701, 432)
        Me.TextBox55.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox55.MaxLength = 1
        Me.TextBox55.Name = StringProtection.StringTable.GetString(459068)
        Me.TextBox55.Size = New System.Drawing.Size(28, 21)
        Me.TextBox55.TabIndex = 386
        Me.TextBox54.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox54.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459090), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox54.ForeColor = System.Drawing.Color.Black
        Me.TextBox54.Location = New System.Drawing.Point(661, 432)
        Me.TextBox54.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox54.MaxLength = 1
        Me.TextBox54.Name = StringProtection.StringTable.GetString(459134)
        Me.TextBox54.Size = New System.Drawing.Size(28, 21)
        Me.TextBox54.TabIndex = 385
        Me.TextBox53.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox53.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459156), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox53.ForeColor = System.Drawing.Color.Black
        Me.TextBox53.Location = New System.Drawing.Point(621, 432)
        Me.TextBox53.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox53.MaxLength = 1
        Me.TextBox53.Name = StringProtection.StringTable.GetString(459200)
        Me.TextBox53.Size = New System.Drawing.Size(28, 21)
        Me.TextBox53.TabIndex = 384
        Me.TextBox52.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox52.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459222), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.ForeColor = System.Drawing.Color.Black
        Me.TextBox52.Location = New System.Drawing.Point(612, 762)
        Me.TextBox52.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox52.MaxLength = 0
        Me.TextBox52.Name = StringProtection.StringTable.GetString(459266)
        Me.TextBox52.Size = New System.Drawing.Size(166, 21)
        Me.TextBox52.TabIndex = 383
        Me.TextBox51.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox51.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459288), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox51.ForeColor = System.Drawing.Color.Black
        Me.TextBox51.Location = New System.Drawing.Point(612, 804)
        Me.TextBox51.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox51.MaxLength = 0
        Me.TextBox51.Name = StringProtection.StringTable.GetString(459332)
        Me.TextBox51.Size = New System.Drawing.Size(108, 21)
        Me.TextBox51.TabIndex = 382
        Me.TextBox50.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox50.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459354), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox50.ForeColor = System.Drawing.Color.Black
        Me.TextBox50.Location = New System.Drawing.Point(615, 844)
        Me.TextBox50.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox50.MaxLength = 0
        Me.TextBox50.Name = StringProtection.StringTable.GetString(459398)
        Me.TextBox50.Size = New System.Drawing.Size(163, 21)
        Me.TextBox50.TabIndex = 381
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox44.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459420), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.Color.Black
        Me.TextBox44.Location = New System.Drawing.Point(199, 844)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.MaxLength = 0
        Me.TextBox44.Name = StringProtection.StringTable.GetString(459464)
        Me.TextBox44.Size = New System.Drawing.Size(349, 21)
        Me.TextBox44.TabIndex = 380
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox43.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459486), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.Color.Black
        Me.TextBox43.Location = New System.Drawing.Point(201, 762)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.MaxLength = 0
        Me.TextBox43.Name = StringProtection.StringTable.GetString(459530)
        Me.TextBox43.Size = New System.Drawing.Size(347, 21)
        Me.TextBox43.TabIndex = 379
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox42.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459552), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.Color.Black
        Me.TextBox42.Location = New System.Drawing.Point(161, 655)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.MaxLength = 0
        Me.TextBox42.Name = StringProtection.StringTable.GetString(459596)
        Me.TextBox42.Size = New System.Drawing.Size(103, 21)
        Me.TextBox42.TabIndex = 378
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox41.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459618), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.Black
        Me.TextBox41.Location = New System.Drawing.Point(593, 645)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.MaxLength = 0
        Me.TextBox41.Name = StringProtection.StringTable.GetString(459662)
        Me.TextBox41.Size = New System.Drawing.Size(176, 21)
        Me.TextBox41.TabIndex = 377
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox40.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459684), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.ForeColor = System.Drawing.Color.Black
        Me.TextBox40.Location = New System.Drawing.Point(532, 611)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.MaxLength = 0
        Me.TextBox40.Name = StringProtection.StringTable.GetString(459728)
        Me.TextBox40.Size = New System.Drawing.Size(237, 21)
        Me.TextBox40.TabIndex = 376
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox39.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459750), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.ForeColor = System.Drawing.Color.Black
        Me.TextBox39.Location = New System.Drawing.Point(532, 577)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.MaxLength = 0
        Me.TextBox39.Name = StringProtection.StringTable.GetString(459794)
        Me.TextBox39.Size = New System.Drawing.Size(237, 21)
        Me.TextBox39.TabIndex = 375
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox38.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459816), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.ForeColor = System.Drawing.Color.Black
        Me.TextBox38.Location = New System.Drawing.Point(581, 432)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.MaxLength = 1
        Me.TextBox38.Name = StringProtection.StringTable.GetString(459860)
        Me.TextBox38.Size = New System.Drawing.Size(28, 21)
        Me.TextBox38.TabIndex = 374
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox37.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459882), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.ForeColor = System.Drawing.Color.Black
        Me.TextBox37.Location = New System.Drawing.Point(586, 394)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.MaxLength = 0
        Me.TextBox37.Name = StringProtection.StringTable.GetString(459926)
        Me.TextBox37.Size = New System.Drawing.Size(183, 21)
        Me.TextBox37.TabIndex = 373
        Me.TextBox36.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox36.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(459948), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.ForeColor = System.Drawing.Color.Black
        Me.TextBox36.Location = New System.Drawing.Point(362, 394)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.MaxLength = 0
        Me.TextBox36.Name = StringProtection.StringTable.GetString(459992)
        Me.TextBox36.Size = New System.Drawing.Size(199, 21)
        Me.TextBox36.TabIndex = 372
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox35.Enabled = False
        Me.TextBox35.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(460014), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.ForeColor = System.Drawing.Color.Black
        Me.TextBox35.Location = New System.Drawing.Point(481, 301)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.MaxLength = 0
        Me.TextBox35.Name = StringProtection.StringTable.GetString(460058)
        Me.TextBox35.Size = New System.Drawing.Size(158, 21)
        Me.TextBox35.TabIndex = 371
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox34.Enabled = False
        Me.TextBox34.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(460080), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(481, 268)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.MaxLength = 0
        Me.TextBox34.Name = StringProtection.StringTable.GetString(460124)
        Me.TextBox34.Size = New System.Drawing.Size(158, 21)
        Me.TextBox34.TabIndex = 370
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox33.Enabled = False
        Me.TextBox33.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(460146), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(481, 235)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.MaxLength = 0
        Me.TextBox33.Name = StringProtection.StringTable.GetString(460190)
        Me.TextBox33.Size = New System.Drawing.Size(158, 21)
        Me.TextBox33.TabIndex = 369
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox32.Enabled = False
        Me.TextBox32.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(460212), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(481, 202)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.MaxLength = 0
        Me.TextBox32.Name = StringProtection.StringTable.GetString(460256)
        Me.TextBox32.Size = New System.Drawing.Size(158, 21)
        Me.TextBox32.TabIndex = 368
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox31.Enabled = False
        Me.TextBox31.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(460278), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(481, 169)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 0
        Me.TextBox31.Name = StringProtection.StringTable.GetString(460322)
        Me.TextBox31.Size = New System.Drawing.Size(158, 21)
        Me.TextBox31.TabIndex = 367
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox11.Location = New System.Drawing.Point(763, 716)
        Me.CheckBox11.Name = StringProtection.StringTable.GetString(460344)
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 366
        Me.CheckBox11.UseVisualStyleBackColor = False
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox5.Location = New System.Drawing.Point(79, 456)
        Me.CheckBox5.Name = StringProtection.StringTable.GetString(460368)
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 365
        Me.CheckBox5.UseVisualStyleBackColor = False
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox4.Location = New System.Drawing.Point(79, 401)
        Me.CheckBox4.Name = StringProtection.StringTable.GetString(460390)
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 364
        Me.CheckBox4.UseVisualStyleBackColor = False
        Me.C1PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox2.Name = StringProtection.StringTable.GetString(460412)
        Me.C1PictureBox2.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox2.TabIndex = 329
        Me.C1PictureBox2.TabStop = False
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = StringProtection.StringTable.GetString(460442)
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(860, 660)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = StringProtection.StringTable.GetString(460462)
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.TextBox247)
        Me.Panel3.Controls.Add(Me.TextBox246)
        Me.Panel3.Controls.Add(Me.TextBox236)
        Me.Panel3.Controls.Add(Me.TextBox235)
        Me.Panel3.Controls.Add(Me.TextBox234)
        Me.Panel3.Controls.Add(Me.TextBox233)
        Me.Panel3.Controls.Add(Me.TextBox232)
        Me.Panel3.Controls.Add(Me.TextBox231)
        Me.Panel3.Controls.Add(Me.TextBox230)
        Me.Panel3.Controls.Add(Me.TextBox229)
        Me.Panel3.Controls.Add(Me.TextBox228)
        Me.Panel3.Controls.Add(Me.TextBox227)
        Me.Panel3.Controls.Add(Me.TextBox226)
        Me.Panel3.Controls.Add(Me.TextBox225)
        Me.Panel3.Controls.Add(Me.TextBox224)
        Me.Panel3.Controls.Add(Me.TextBox223)
        Me.Panel3.Controls.Add(Me.TextBox222)
        Me.Panel3.Controls.Add(Me.TextBox221)
        Me.Panel3.Controls.Add(Me.TextBox220)
        Me.Panel3.Controls.Add(Me.TextBox219)
        Me.Panel3.Controls.Add(Me.TextBox218)
        Me.Panel3.Controls.Add(Me.TextBox217)
        Me.Panel3.Controls.Add(Me.TextBox216)
        Me.Panel3.Controls.Add(Me.TextBox215)
        Me.Panel3.Controls.Add(Me.TextBox214)
        Me.Panel3.Controls.Add(Me.TextBox213)
        Me.Panel3.Controls.Add(Me.TextBox212)
        Me.Panel3.Controls.Add(Me.TextBox211)
        Me.Panel3.Controls.Add(Me.TextBox210)
        Me.Panel3.Controls.Add(Me.TextBox209)
        Me.Panel3.Controls.Add(Me.TextBox208)
        Me.Panel3.Controls.Add(Me.TextBox207)
        Me.Panel3.Controls.Add(Me.TextBox206)
        Me.Panel3.Controls.Add(Me.TextBox205)
        Me.Panel3.Controls.Add(Me.TextBox204)
        Me.Panel3.Controls.Add(Me.TextBox203)
        Me.Panel3.Controls.Add(Me.TextBox202)
        Me.Panel3.Controls.Add(Me.TextBox201)
        Me.Panel3.Controls.Add(Me.TextBox200)
        Me.Panel3.Controls.Add(Me.TextBox199)
        Me.Panel3.Controls.Add(Me.TextBox198)
        Me.Panel3.Controls.Add(Me.TextBox197)
        Me.Panel3.Controls.Add(Me.TextBox196)
        Me.Panel3.Controls.Add(Me.TextBox195)
        Me.Panel3.Controls.Add(Me.TextBox194)
        Me.Panel3.Controls.Add(Me.TextBox193)
        Me.Panel3.Controls.Add(Me.TextBox192)
        Me.Panel3.Controls.Add(Me.TextBox191)
        Me.Panel3.Controls.Add(Me.TextBox190)
        Me.Panel3.Controls.Add(Me.TextBox189)
        Me.Panel3.Controls.Add(Me.TextBox188)
        Me.Panel3.Controls.Add(Me.TextBox187)
        Me.Panel3.Controls.Add(Me.TextBox186)
        Me.Panel3.Controls.Add(Me.TextBox185)
        Me.Panel3.Controls.Add(Me.TextBox184)
        Me.Panel3.Controls.Add(Me.TextBox183)
        Me.Panel3.Controls.Add(Me.TextBox182)
        Me.Panel3.Controls.Add(Me.TextBox181)
        Me.Panel3.Controls.Add(Me.TextBox180)
        Me.Panel3.Controls.Add(Me.TextBox179)
        Me.Panel3.Controls.Add(Me.TextBox178)
        Me.Panel3.Controls.Add(Me.TextBox177)
        Me.Panel3.Controls.Add(Me.TextBox176)
        Me.Panel3.Controls.Add(Me.TextBox175)
        Me.Panel3.Controls.Add(Me.TextBox174)
        Me.Panel3.Controls.Add(Me.TextBox173)
        Me.Panel3.Controls.Add(Me.TextBox172)
        Me.Panel3.Controls.Add(Me.TextBox171)
        Me.Panel3.Controls.Add(Me.TextBox170)
        Me.Panel3.Controls.Add(Me.TextBox169)
        Me.Panel3.Controls.Add(Me.TextBox168)
        Me.Panel3.Controls.Add(Me.TextBox167)
        Me.Panel3.Controls.Add(Me.TextBox166)
        Me.Panel3.Controls.Add(Me.TextBox165)
        Me.Panel3.Controls.Add(Me.TextBox164)
        Me.Panel3.Controls.Add(Me.TextBox163)
        Me.Panel3.Controls.Add(Me.TextBox162)
        Me.Panel3.Controls.Add(Me.TextBox161)
        Me.Panel3.Controls.Add(Me.TextBox160)
        Me.Panel3.Controls.Add(Me.TextBox159)
        Me.Panel3.Controls.Add(Me.TextBox158)
        Me.Panel3.Controls.Add(Me.TextBox157)
        Me.Panel3.Controls.Add(Me.TextBox156)
        Me.Panel3.Controls.Add(Me.TextBox155)
        Me.Panel3.Controls.Add(Me.TextBox154)
        Me.Panel3.Controls.Add(Me.TextBox153)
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
    End Sub
End Class
