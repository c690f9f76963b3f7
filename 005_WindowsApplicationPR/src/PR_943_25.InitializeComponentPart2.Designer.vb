Partial Friend Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(612, 537)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.MaxLength = 20
        Me.TextBox12.Name = Global.StringsFromCode.Strings.GetString(759298)
        Me.TextBox12.Size = New System.Drawing.Size(172, 21)
        Me.TextBox12.TabIndex = 413
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox11.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759320), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(451, 502)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.MaxLength = 20
        Me.TextBox11.Name = Global.StringsFromCode.Strings.GetString(759364)
        Me.TextBox11.Size = New System.Drawing.Size(136, 21)
        Me.TextBox11.TabIndex = 412
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox10.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759386), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(612, 471)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Name = Global.StringsFromCode.Strings.GetString(759430)
        Me.TextBox10.Size = New System.Drawing.Size(172, 21)
        Me.TextBox10.TabIndex = 411
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox9.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759452), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(451, 436)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Name = Global.StringsFromCode.Strings.GetString(759496)
        Me.TextBox9.Size = New System.Drawing.Size(136, 21)
        Me.TextBox9.TabIndex = 410
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox8.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759516), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(667, 405)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = Global.StringsFromCode.Strings.GetString(759560)
        Me.TextBox8.Size = New System.Drawing.Size(117, 21)
        Me.TextBox8.TabIndex = 409
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759580), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(443, 294)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = Global.StringsFromCode.Strings.GetString(759624)
        Me.TextBox7.Size = New System.Drawing.Size(87, 21)
        Me.TextBox7.TabIndex = 408
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759644), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(383, 294)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 2
        Me.TextBox6.Name = Global.StringsFromCode.Strings.GetString(759688)
        Me.TextBox6.Size = New System.Drawing.Size(38, 21)
        Me.TextBox6.TabIndex = 407
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759708), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(120, 294)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 0
        Me.TextBox5.Name = Global.StringsFromCode.Strings.GetString(759752)
        Me.TextBox5.Size = New System.Drawing.Size(246, 21)
        Me.TextBox5.TabIndex = 406
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759772), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(120, 252)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = Global.StringsFromCode.Strings.GetString(759816)
        Me.TextBox4.Size = New System.Drawing.Size(410, 21)
        Me.TextBox4.TabIndex = 405
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759836), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(165, 218)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = Global.StringsFromCode.Strings.GetString(759880)
        Me.TextBox3.Size = New System.Drawing.Size(365, 21)
        Me.TextBox3.TabIndex = 404
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(759900), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(191, 185)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = Global.StringsFromCode.Strings.GetString(759944)
        Me.TextBox2.Size = New System.Drawing.Size(339, 21)
        Me.TextBox2.TabIndex = 403
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Location = New System.Drawing.Point(765, 223)
        Me.CheckBox1.Name = Global.StringsFromCode.Strings.GetString(759964)
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 401
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1PictureBox1
        '
        Me.C1PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.C1PictureBox1.BackgroundImage = My.Resources.Resources._25_f943_1
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = Global.StringsFromCode.Strings.GetString(759986)
        Me.C1PictureBox1.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox1.TabIndex = 324
        Me.C1PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = Global.StringsFromCode.Strings.GetString(760016)
        Me.TabPage2.Size = New System.Drawing.Size(860, 660)
        Me.TabPage2.TabIndex = 5
        Me.TabPage2.Text = Global.StringsFromCode.Strings.GetString(760036)
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.TextBox456)
        Me.Panel2.Controls.Add(Me.TextBox454)
        Me.Panel2.Controls.Add(Me.TextBox453)
        Me.Panel2.Controls.Add(Me.TextBox441)
        Me.Panel2.Controls.Add(Me.TextBox19)
        Me.Panel2.Controls.Add(Me.TextBox33)
        Me.Panel2.Controls.Add(Me.TextBox32)
        Me.Panel2.Controls.Add(Me.TextBox31)
        Me.Panel2.Controls.Add(Me.TextBox30)
        Me.Panel2.Controls.Add(Me.TextBox29)
        Me.Panel2.Controls.Add(Me.TextBox28)
        Me.Panel2.Controls.Add(Me.TextBox27)
        Me.Panel2.Controls.Add(Me.TextBox26)
        Me.Panel2.Controls.Add(Me.TextBox25)
        Me.Panel2.Controls.Add(Me.TextBox24)
        Me.Panel2.Controls.Add(Me.TextBox23)
        Me.Panel2.Controls.Add(Me.TextBox22)
        Me.Panel2.Controls.Add(Me.TextBox21)
        Me.Panel2.Controls.Add(Me.CheckBox5)
        Me.Panel2.Controls.Add(Me.CheckBox4)
        Me.Panel2.Controls.Add(Me.CheckBox7)
        Me.Panel2.Controls.Add(Me.CheckBox6)
        Me.Panel2.Controls.Add(Me.TextBox443)
        Me.Panel2.Controls.Add(Me.TextBox442)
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
        Me.Panel2.Controls.Add(Me.TextBox34)
        Me.Panel2.Controls.Add(Me.CheckBox8)
        Me.Panel2.Controls.Add(Me.C1PictureBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = Global.StringsFromCode.Strings.GetString(760052)
        Me.Panel2.Size = New System.Drawing.Size(860, 660)
        Me.Panel2.TabIndex = 0
        '
        'TextBox456
        '
        Me.TextBox456.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox456.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760068), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox456.ForeColor = System.Drawing.Color.Black
        Me.TextBox456.Location = New System.Drawing.Point(567, 78)
        Me.TextBox456.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox456.MaxLength = 20
        Me.TextBox456.Name = Global.StringsFromCode.Strings.GetString(760112)
        Me.TextBox456.Size = New System.Drawing.Size(211, 21)
        Me.TextBox456.TabIndex = 514
        '
        'TextBox454
        '
        Me.TextBox454.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox454.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760136), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox454.ForeColor = System.Drawing.Color.Black
        Me.TextBox454.Location = New System.Drawing.Point(58, 78)
        Me.TextBox454.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox454.MaxLength = 20
        Me.TextBox454.Name = Global.StringsFromCode.Strings.GetString(760180)
        Me.TextBox454.Size = New System.Drawing.Size(482, 21)
        Me.TextBox454.TabIndex = 513
        '
        'TextBox453
        '
        Me.TextBox453.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox453.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760204), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox453.ForeColor = System.Drawing.Color.Black
        Me.TextBox453.Location = New System.Drawing.Point(625, 868)
        Me.TextBox453.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox453.MaxLength = 20
        Me.TextBox453.Name = Global.StringsFromCode.Strings.GetString(760248)
        Me.TextBox453.Size = New System.Drawing.Size(153, 21)
        Me.TextBox453.TabIndex = 512
        '
        'TextBox441
        '
        Me.TextBox441.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox441.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760272), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox441.ForeColor = System.Drawing.Color.Black
        Me.TextBox441.Location = New System.Drawing.Point(480, 868)
        Me.TextBox441.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox441.MaxLength = 20
        Me.TextBox441.Name = Global.StringsFromCode.Strings.GetString(760316)
        Me.TextBox441.Size = New System.Drawing.Size(42, 21)
        Me.TextBox441.TabIndex = 511
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox19.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760340), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox19.ForeColor = System.Drawing.Color.Black
        Me.TextBox19.Location = New System.Drawing.Point(179, 868)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19.MaxLength = 20
        Me.TextBox19.Name = Global.StringsFromCode.Strings.GetString(760384)
        Me.TextBox19.Size = New System.Drawing.Size(234, 21)
        Me.TextBox19.TabIndex = 510
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox33.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760406), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(609, 325)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.MaxLength = 20
        Me.TextBox33.Name = Global.StringsFromCode.Strings.GetString(760450)
        Me.TextBox33.Size = New System.Drawing.Size(120, 21)
        Me.TextBox33.TabIndex = 509
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox32.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760472), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(609, 296)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.MaxLength = 20
        Me.TextBox32.Name = Global.StringsFromCode.Strings.GetString(760516)
        Me.TextBox32.Size = New System.Drawing.Size(120, 21)
        Me.TextBox32.TabIndex = 508
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox31.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760538), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(609, 253)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 20
        Me.TextBox31.Name = Global.StringsFromCode.Strings.GetString(760582)
        Me.TextBox31.Size = New System.Drawing.Size(120, 21)
        Me.TextBox31.TabIndex = 507
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox30.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760604), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.ForeColor = System.Drawing.Color.Black
        Me.TextBox30.Location = New System.Drawing.Point(609, 211)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.MaxLength = 20
        Me.TextBox30.Name = Global.StringsFromCode.Strings.GetString(760648)
        Me.TextBox30.Size = New System.Drawing.Size(120, 21)
        Me.TextBox30.TabIndex = 506
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox29.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760670), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.ForeColor = System.Drawing.Color.Black
        Me.TextBox29.Location = New System.Drawing.Point(454, 296)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.MaxLength = 20
        Me.TextBox29.Name = Global.StringsFromCode.Strings.GetString(760714)
        Me.TextBox29.Size = New System.Drawing.Size(120, 21)
        Me.TextBox29.TabIndex = 505
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox28.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760736), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.Location = New System.Drawing.Point(454, 253)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.MaxLength = 20
        Me.TextBox28.Name = Global.StringsFromCode.Strings.GetString(760780)
        Me.TextBox28.Size = New System.Drawing.Size(120, 21)
        Me.TextBox28.TabIndex = 504
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox27.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760802), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.ForeColor = System.Drawing.Color.Black
        Me.TextBox27.Location = New System.Drawing.Point(454, 211)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.MaxLength = 20
        Me.TextBox27.Name = Global.StringsFromCode.Strings.GetString(760846)
        Me.TextBox27.Size = New System.Drawing.Size(120, 21)
        Me.TextBox27.TabIndex = 503
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox26.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760868), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ForeColor = System.Drawing.Color.Black
        Me.TextBox26.Location = New System.Drawing.Point(288, 296)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.MaxLength = 20
        Me.TextBox26.Name = Global.StringsFromCode.Strings.GetString(760912)
        Me.TextBox26.Size = New System.Drawing.Size(120, 21)
        Me.TextBox26.TabIndex = 502
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox25.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(760934), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.ForeColor = System.Drawing.Color.Black
        Me.TextBox25.Location = New System.Drawing.Point(288, 253)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox25.MaxLength = 20
        Me.TextBox25.Name = Global.StringsFromCode.Strings.GetString(760978)
        Me.TextBox25.Size = New System.Drawing.Size(120, 21)
        Me.TextBox25.TabIndex = 501
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox24.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761000), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.ForeColor = System.Drawing.Color.Black
        Me.TextBox24.Location = New System.Drawing.Point(288, 211)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.MaxLength = 20
        Me.TextBox24.Name = Global.StringsFromCode.Strings.GetString(761044)
        Me.TextBox24.Size = New System.Drawing.Size(120, 21)
        Me.TextBox24.TabIndex = 500
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox23.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761066), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.ForeColor = System.Drawing.Color.Black
        Me.TextBox23.Location = New System.Drawing.Point(121, 296)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.MaxLength = 20
        Me.TextBox23.Name = Global.StringsFromCode.Strings.GetString(761110)
        Me.TextBox23.Size = New System.Drawing.Size(120, 21)
        Me.TextBox23.TabIndex = 499
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox22.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761132), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.Color.Black
        Me.TextBox22.Location = New System.Drawing.Point(121, 253)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.MaxLength = 20
        Me.TextBox22.Name = Global.StringsFromCode.Strings.GetString(761176)
        Me.TextBox22.Size = New System.Drawing.Size(120, 21)
        Me.TextBox22.TabIndex = 498
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox21.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761198), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.ForeColor = System.Drawing.Color.Black
        Me.TextBox21.Location = New System.Drawing.Point(121, 211)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 20
        Me.TextBox21.Name = Global.StringsFromCode.Strings.GetString(761242)
        Me.TextBox21.Size = New System.Drawing.Size(120, 21)
        Me.TextBox21.TabIndex = 497
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox5.Location = New System.Drawing.Point(775, 141)
        Me.CheckBox5.Name = Global.StringsFromCode.Strings.GetString(761264)
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 496
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox4.Location = New System.Drawing.Point(775, 121)
        Me.CheckBox4.Name = Global.StringsFromCode.Strings.GetString(761286)
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 495
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox7.Location = New System.Drawing.Point(58, 500)
        Me.CheckBox7.Name = Global.StringsFromCode.Strings.GetString(761308)
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 494
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox6.Location = New System.Drawing.Point(58, 442)
        Me.CheckBox6.Name = Global.StringsFromCode.Strings.GetString(761330)
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 493
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'TextBox443
        '
        Me.TextBox443.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox443.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761352), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox443.ForeColor = System.Drawing.Color.Black
        Me.TextBox443.Location = New System.Drawing.Point(179, 730)
        Me.TextBox443.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox443.MaxLength = 20
        Me.TextBox443.Name = Global.StringsFromCode.Strings.GetString(761396)
        Me.TextBox443.Size = New System.Drawing.Size(343, 21)
        Me.TextBox443.TabIndex = 492
        '
        'TextBox442
        '
        Me.TextBox442.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox442.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761420), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox442.ForeColor = System.Drawing.Color.Black
        Me.TextBox442.Location = New System.Drawing.Point(625, 730)
        Me.TextBox442.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox442.MaxLength = 20
        Me.TextBox442.Name = Global.StringsFromCode.Strings.GetString(761464)
        Me.TextBox442.Size = New System.Drawing.Size(153, 21)
        Me.TextBox442.TabIndex = 491
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox46.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761488), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.ForeColor = System.Drawing.Color.Black
        Me.TextBox46.Location = New System.Drawing.Point(625, 839)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.MaxLength = 20
        Me.TextBox46.Name = Global.StringsFromCode.Strings.GetString(761532)
        Me.TextBox46.Size = New System.Drawing.Size(153, 21)
        Me.TextBox46.TabIndex = 490
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox45.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761554), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.ForeColor = System.Drawing.Color.Black
        Me.TextBox45.Location = New System.Drawing.Point(625, 804)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.MaxLength = 20
        Me.TextBox45.Name = Global.StringsFromCode.Strings.GetString(761598)
        Me.TextBox45.Size = New System.Drawing.Size(153, 21)
        Me.TextBox45.TabIndex = 489
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox44.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761620), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.Color.Black
        Me.TextBox44.Location = New System.Drawing.Point(179, 839)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.MaxLength = 20
        Me.TextBox44.Name = Global.StringsFromCode.Strings.GetString(761664)
        Me.TextBox44.Size = New System.Drawing.Size(343, 21)
        Me.TextBox44.TabIndex = 488
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox43.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761686), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.Color.Black
        Me.TextBox43.Location = New System.Drawing.Point(179, 804)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.MaxLength = 20
        Me.TextBox43.Name = Global.StringsFromCode.Strings.GetString(761730)
        Me.TextBox43.Size = New System.Drawing.Size(343, 21)
        Me.TextBox43.TabIndex = 487
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox42.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761752), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.Color.Black
        Me.TextBox42.Location = New System.Drawing.Point(539, 611)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.MaxLength = 20
        Me.TextBox42.Name = Global.StringsFromCode.Strings.GetString(761796)
        Me.TextBox42.Size = New System.Drawing.Size(239, 21)
        Me.TextBox42.TabIndex = 486
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox41.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761818), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.Black
        Me.TextBox41.Location = New System.Drawing.Point(539, 575)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.MaxLength = 20
        Me.TextBox41.Name = Global.StringsFromCode.Strings.GetString(761862)
        Me.TextBox41.Size = New System.Drawing.Size(239, 21)
        Me.TextBox41.TabIndex = 485
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox40.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761884), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.ForeColor = System.Drawing.Color.Black
        Me.TextBox40.Location = New System.Drawing.Point(683, 468)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.MaxLength = 20
        Me.TextBox40.Name = Global.StringsFromCode.Strings.GetString(761928)
        Me.TextBox40.Size = New System.Drawing.Size(18, 21)
        Me.TextBox40.TabIndex = 484
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox39.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(761950), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.ForeColor = System.Drawing.Color.Black
        Me.TextBox39.Location = New System.Drawing.Point(654, 468)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.MaxLength = 20
        Me.TextBox39.Name = Global.StringsFromCode.Strings.GetString(761994)
        Me.TextBox39.Size = New System.Drawing.Size(18, 21)
        Me.TextBox39.TabIndex = 483
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox38.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762016), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.ForeColor = System.Drawing.Color.Black
        Me.TextBox38.Location = New System.Drawing.Point(625, 468)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.MaxLength = 20
        Me.TextBox38.Name = Global.StringsFromCode.Strings.GetString(762060)
        Me.TextBox38.Size = New System.Drawing.Size(18, 21)
        Me.TextBox38.TabIndex = 482
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox37.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762082), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.ForeColor = System.Drawing.Color.Black
        Me.TextBox37.Location = New System.Drawing.Point(596, 468)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.MaxLength = 20
        Me.TextBox37.Name = Global.StringsFromCode.Strings.GetString(762126)
        Me.TextBox37.Size = New System.Drawing.Size(18, 21)
        Me.TextBox37.TabIndex = 481
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox36.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762148), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.ForeColor = System.Drawing.Color.Black
        Me.TextBox36.Location = New System.Drawing.Point(567, 468)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.MaxLength = 20
        Me.TextBox36.Name = Global.StringsFromCode.Strings.GetString(762192)
        Me.TextBox36.Size = New System.Drawing.Size(18, 21)
        Me.TextBox36.TabIndex = 480
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox35.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762214), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.ForeColor = System.Drawing.Color.Black
        Me.TextBox35.Location = New System.Drawing.Point(596, 435)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.MaxLength = 20
        Me.TextBox35.Name = Global.StringsFromCode.Strings.GetString(762258)
        Me.TextBox35.Size = New System.Drawing.Size(142, 21)
        Me.TextBox35.TabIndex = 479
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox34.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762280), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(325, 435)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.MaxLength = 20
        Me.TextBox34.Name = Global.StringsFromCode.Strings.GetString(762324)
        Me.TextBox34.Size = New System.Drawing.Size(239, 21)
        Me.TextBox34.TabIndex = 478
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox8.Location = New System.Drawing.Point(772, 699)
        Me.CheckBox8.Name = Global.StringsFromCode.Strings.GetString(762346)
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 477
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'C1PictureBox2
        '
        Me.C1PictureBox2.BackgroundImage = My.Resources.Resources._25_f943_2
        Me.C1PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox2.Name = Global.StringsFromCode.Strings.GetString(762368)
        Me.C1PictureBox2.Size = New System.Drawing.Size(843, 1100)
        Me.C1PictureBox2.TabIndex = 5
        Me.C1PictureBox2.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = Global.StringsFromCode.Strings.GetString(762398)
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(860, 660)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = Global.StringsFromCode.Strings.GetString(762418)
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
        Me.Panel4.Name = Global.StringsFromCode.Strings.GetString(762436)
        Me.Panel4.Size = New System.Drawing.Size(854, 654)
        Me.Panel4.TabIndex = 0
        '
        'TextBox154
        '
        Me.TextBox154.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox154.Enabled = False
        Me.TextBox154.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762452), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox154.ForeColor = System.Drawing.Color.Black
        Me.TextBox154.Location = New System.Drawing.Point(677, 982)
        Me.TextBox154.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox154.MaxLength = 0
        Me.TextBox154.Name = Global.StringsFromCode.Strings.GetString(762496)
        Me.TextBox154.Size = New System.Drawing.Size(102, 21)
        Me.TextBox154.TabIndex = 410
        '
        'TextBox155
        '
        Me.TextBox155.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox155.Enabled = False
        Me.TextBox155.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762520), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox155.ForeColor = System.Drawing.Color.Black
        Me.TextBox155.Location = New System.Drawing.Point(615, 981)
        Me.TextBox155.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox155.MaxLength = 2
        Me.TextBox155.Name = Global.StringsFromCode.Strings.GetString(762564)
        Me.TextBox155.Size = New System.Drawing.Size(54, 21)
        Me.TextBox155.TabIndex = 409
        '
        'TextBox156
        '
        Me.TextBox156.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox156.Enabled = False
        Me.TextBox156.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762588), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox156.ForeColor = System.Drawing.Color.Black
        Me.TextBox156.Location = New System.Drawing.Point(385, 981)
        Me.TextBox156.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox156.MaxLength = 0
        Me.TextBox156.Name = Global.StringsFromCode.Strings.GetString(762632)
        Me.TextBox156.Size = New System.Drawing.Size(222, 21)
        Me.TextBox156.TabIndex = 408
        '
        'TextBox157
        '
        Me.TextBox157.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox157.Enabled = False
        Me.TextBox157.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762656), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox157.ForeColor = System.Drawing.Color.Black
        Me.TextBox157.Location = New System.Drawing.Point(385, 960)
        Me.TextBox157.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox157.MaxLength = 0
        Me.TextBox157.Name = Global.StringsFromCode.Strings.GetString(762700)
        Me.TextBox157.Size = New System.Drawing.Size(394, 21)
        Me.TextBox157.TabIndex = 407
        '
        'TextBox158
        '
        Me.TextBox158.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox158.Enabled = False
        Me.TextBox158.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762724), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox158.ForeColor = System.Drawing.Color.Black
        Me.TextBox158.Location = New System.Drawing.Point(385, 939)
        Me.TextBox158.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox158.MaxLength = 0
        Me.TextBox158.Name = Global.StringsFromCode.Strings.GetString(762768)
        Me.TextBox158.Size = New System.Drawing.Size(394, 21)
        Me.TextBox158.TabIndex = 406
        '
        'TextBox159
        '
        Me.TextBox159.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox159.Enabled = False
        Me.TextBox159.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762792), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox159.ForeColor = System.Drawing.Color.Black
        Me.TextBox159.Location = New System.Drawing.Point(385, 918)
        Me.TextBox159.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox159.MaxLength = 0
        Me.TextBox159.Name = Global.StringsFromCode.Strings.GetString(762836)
        Me.TextBox159.Size = New System.Drawing.Size(394, 21)
        Me.TextBox159.TabIndex = 405
        '
        'TextBox160
        '
        Me.TextBox160.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox160.Enabled = False
        Me.TextBox160.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762860), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox160.ForeColor = System.Drawing.Color.Black
        Me.TextBox160.Location = New System.Drawing.Point(50, 871)
        Me.TextBox160.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox160.MaxLength = 0
        Me.TextBox160.Name = Global.StringsFromCode.Strings.GetString(762904)
        Me.TextBox160.Size = New System.Drawing.Size(211, 21)
        Me.TextBox160.TabIndex = 404
        '
        'TextBox153
        '
        Me.TextBox153.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox153.Enabled = False
        Me.TextBox153.Font = New System.Drawing.Font(Global.StringsFromCode.Strings.GetString(762928), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox153.ForeColor = System.Drawing.Color.Black
        Me.TextBox153.Location = New System.Drawing.Point(618, 871)
        Me.TextBox153.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox153.MaxLength = 0
        Me.TextBox153.Name = Global.StringsFromCode.Strings.GetString(762972)
    End Sub

End Class
