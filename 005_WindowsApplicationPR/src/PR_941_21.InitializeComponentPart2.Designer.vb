Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'TextBox219
        '
        Me.TextBox219.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(501782)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox219.ForeColor = System.Drawing.Color.Black
        Me.TextBox219.Location = New System.Drawing.Point(614, 424)
        Me.TextBox219.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox219.MaxLength = 20
        Me.TextBox219.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(501826))
        Me.TextBox219.Size = New System.Drawing.Size(82, 18)
        Me.TextBox219.TabIndex = 15
        Me.TextBox219.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox218
        '
        Me.TextBox218.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox218.Enabled = False
        Me.TextBox218.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(501850)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(704, 388)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(501894))
        Me.TextBox218.Size = New System.Drawing.Size(82, 18)
        Me.TextBox218.TabIndex = 14
        Me.TextBox218.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox217
        '
        Me.TextBox217.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(501918)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(704, 366)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(501962))
        Me.TextBox217.Size = New System.Drawing.Size(82, 18)
        Me.TextBox217.TabIndex = 13
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox216
        '
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox216.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(501986)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(614, 333)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502030))
        Me.TextBox216.Size = New System.Drawing.Size(82, 18)
        Me.TextBox216.TabIndex = 12
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox215
        '
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox215.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502054)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(614, 315)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502098))
        Me.TextBox215.Size = New System.Drawing.Size(82, 18)
        Me.TextBox215.TabIndex = 11
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox214
        '
        Me.TextBox214.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox214.Enabled = False
        Me.TextBox214.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502122)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(614, 223)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502166))
        Me.TextBox214.Size = New System.Drawing.Size(82, 18)
        Me.TextBox214.TabIndex = 6
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox212
        '
        Me.TextBox212.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox212.Enabled = False
        Me.TextBox212.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502190)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox212.ForeColor = System.Drawing.Color.Black
        Me.TextBox212.Location = New System.Drawing.Point(614, 183)
        Me.TextBox212.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox212.MaxLength = 20
        Me.TextBox212.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502234))
        Me.TextBox212.Size = New System.Drawing.Size(82, 18)
        Me.TextBox212.TabIndex = 4
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox211
        '
        Me.TextBox211.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox211.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502258)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox211.ForeColor = System.Drawing.Color.Black
        Me.TextBox211.Location = New System.Drawing.Point(614, 163)
        Me.TextBox211.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox211.MaxLength = 20
        Me.TextBox211.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502302))
        Me.TextBox211.Size = New System.Drawing.Size(82, 18)
        Me.TextBox211.TabIndex = 3
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox213
        '
        Me.TextBox213.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox213.Enabled = False
        Me.TextBox213.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502326)), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox213.ForeColor = System.Drawing.Color.Black
        Me.TextBox213.Location = New System.Drawing.Point(614, 203)
        Me.TextBox213.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox213.MaxLength = 20
        Me.TextBox213.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502370))
        Me.TextBox213.Size = New System.Drawing.Size(82, 18)
        Me.TextBox213.TabIndex = 5
        Me.TextBox213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1PictureBox6
        '
        Me.C1PictureBox6.BackgroundImage = Global.WindowsApplication_PR.My.Resources.Resources.Worksheet_1_21
        Me.C1PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox6.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502394))
        Me.C1PictureBox6.Size = New System.Drawing.Size(843, 1100)
        Me.C1PictureBox6.TabIndex = 7
        Me.C1PictureBox6.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502424))
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(860, 660)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502444))
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.TextBox188)
        Me.Panel1.Controls.Add(Me.TextBox193)
        Me.Panel1.Controls.Add(Me.TextBox194)
        Me.Panel1.Controls.Add(Me.TextBox190)
        Me.Panel1.Controls.Add(Me.TextBox189)
        Me.Panel1.Controls.Add(Me.TextBox191)
        Me.Panel1.Controls.Add(Me.TextBox192)
        Me.Panel1.Controls.Add(Me.TextBox184)
        Me.Panel1.Controls.Add(Me.TextBox185)
        Me.Panel1.Controls.Add(Me.TextBox186)
        Me.Panel1.Controls.Add(Me.TextBox168)
        Me.Panel1.Controls.Add(Me.TextBox166)
        Me.Panel1.Controls.Add(Me.TextBox167)
        Me.Panel1.Controls.Add(Me.TextBox164)
        Me.Panel1.Controls.Add(Me.TextBox165)
        Me.Panel1.Controls.Add(Me.TextBox162)
        Me.Panel1.Controls.Add(Me.TextBox163)
        Me.Panel1.Controls.Add(Me.TextBox161)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.TextBox25)
        Me.Panel1.Controls.Add(Me.TextBox24)
        Me.Panel1.Controls.Add(Me.TextBox23)
        Me.Panel1.Controls.Add(Me.TextBox22)
        Me.Panel1.Controls.Add(Me.TextBox21)
        Me.Panel1.Controls.Add(Me.TextBox20)
        Me.Panel1.Controls.Add(Me.TextBox19)
        Me.Panel1.Controls.Add(Me.TextBox18)
        Me.Panel1.Controls.Add(Me.TextBox17)
        Me.Panel1.Controls.Add(Me.TextBox16)
        Me.Panel1.Controls.Add(Me.TextBox15)
        Me.Panel1.Controls.Add(Me.TextBox14)
        Me.Panel1.Controls.Add(Me.TextBox13)
        Me.Panel1.Controls.Add(Me.TextBox12)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.RadioButton4)
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.C1PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502460))
        Me.Panel1.Size = New System.Drawing.Size(854, 654)
        Me.Panel1.TabIndex = 0
        '
        'TextBox188
        '
        Me.TextBox188.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox188.Enabled = False
        Me.TextBox188.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502476)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox188.ForeColor = System.Drawing.Color.Black
        Me.TextBox188.Location = New System.Drawing.Point(617, 914)
        Me.TextBox188.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox188.MaxLength = 20
        Me.TextBox188.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502520))
        Me.TextBox188.Size = New System.Drawing.Size(185, 21)
        Me.TextBox188.TabIndex = 385
        Me.TextBox188.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox193
        '
        Me.TextBox193.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox193.Enabled = False
        Me.TextBox193.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502544)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox193.ForeColor = System.Drawing.Color.Black
        Me.TextBox193.Location = New System.Drawing.Point(617, 947)
        Me.TextBox193.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox193.MaxLength = 20
        Me.TextBox193.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502588))
        Me.TextBox193.Size = New System.Drawing.Size(185, 21)
        Me.TextBox193.TabIndex = 384
        Me.TextBox193.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox194
        '
        Me.TextBox194.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox194.Enabled = False
        Me.TextBox194.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502612)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox194.ForeColor = System.Drawing.Color.Black
        Me.TextBox194.Location = New System.Drawing.Point(617, 980)
        Me.TextBox194.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox194.MaxLength = 20
        Me.TextBox194.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502656))
        Me.TextBox194.Size = New System.Drawing.Size(185, 21)
        Me.TextBox194.TabIndex = 383
        Me.TextBox194.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox190
        '
        Me.TextBox190.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox190.Enabled = False
        Me.TextBox190.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502680)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox190.ForeColor = System.Drawing.Color.Black
        Me.TextBox190.Location = New System.Drawing.Point(300, 566)
        Me.TextBox190.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox190.MaxLength = 20
        Me.TextBox190.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502724))
        Me.TextBox190.Size = New System.Drawing.Size(131, 21)
        Me.TextBox190.TabIndex = 382
        Me.TextBox190.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox189
        '
        Me.TextBox189.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox189.Enabled = False
        Me.TextBox189.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502748)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox189.ForeColor = System.Drawing.Color.Black
        Me.TextBox189.Location = New System.Drawing.Point(300, 541)
        Me.TextBox189.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox189.MaxLength = 20
        Me.TextBox189.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502792))
        Me.TextBox189.Size = New System.Drawing.Size(131, 21)
        Me.TextBox189.TabIndex = 381
        Me.TextBox189.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox191
        '
        Me.TextBox191.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox191.Enabled = False
        Me.TextBox191.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502816)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox191.ForeColor = System.Drawing.Color.Black
        Me.TextBox191.Location = New System.Drawing.Point(490, 541)
        Me.TextBox191.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox191.MaxLength = 20
        Me.TextBox191.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502860))
        Me.TextBox191.Size = New System.Drawing.Size(131, 21)
        Me.TextBox191.TabIndex = 377
        Me.TextBox191.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox192
        '
        Me.TextBox192.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox192.Enabled = False
        Me.TextBox192.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502884)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox192.ForeColor = System.Drawing.Color.Black
        Me.TextBox192.Location = New System.Drawing.Point(490, 566)
        Me.TextBox192.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox192.MaxLength = 20
        Me.TextBox192.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502928))
        Me.TextBox192.Size = New System.Drawing.Size(131, 21)
        Me.TextBox192.TabIndex = 376
        Me.TextBox192.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox184
        '
        Me.TextBox184.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox184.Enabled = False
        Me.TextBox184.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502952)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox184.ForeColor = System.Drawing.Color.Black
        Me.TextBox184.Location = New System.Drawing.Point(455, 278)
        Me.TextBox184.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox184.MaxLength = 0
        Me.TextBox184.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(502996))
        Me.TextBox184.Size = New System.Drawing.Size(84, 21)
        Me.TextBox184.TabIndex = 371
        '
        'TextBox185
        '
        Me.TextBox185.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox185.Enabled = False
        Me.TextBox185.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503020)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox185.ForeColor = System.Drawing.Color.Black
        Me.TextBox185.Location = New System.Drawing.Point(331, 278)
        Me.TextBox185.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox185.MaxLength = 0
        Me.TextBox185.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503064))
        Me.TextBox185.Size = New System.Drawing.Size(105, 21)
        Me.TextBox185.TabIndex = 370
        '
        'TextBox186
        '
        Me.TextBox186.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox186.Enabled = False
        Me.TextBox186.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503088)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox186.ForeColor = System.Drawing.Color.Black
        Me.TextBox186.Location = New System.Drawing.Point(108, 278)
        Me.TextBox186.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox186.MaxLength = 0
        Me.TextBox186.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503132))
        Me.TextBox186.Size = New System.Drawing.Size(201, 21)
        Me.TextBox186.TabIndex = 369
        '
        'TextBox168
        '
        Me.TextBox168.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox168.Enabled = False
        Me.TextBox168.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503156)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox168.ForeColor = System.Drawing.Color.Black
        Me.TextBox168.Location = New System.Drawing.Point(514, 92)
        Me.TextBox168.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox168.MaxLength = 1
        Me.TextBox168.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503200))
        Me.TextBox168.Size = New System.Drawing.Size(22, 21)
        Me.TextBox168.TabIndex = 368
        '
        'TextBox166
        '
        Me.TextBox166.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox166.Enabled = False
        Me.TextBox166.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503224)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox166.ForeColor = System.Drawing.Color.Black
        Me.TextBox166.Location = New System.Drawing.Point(444, 92)
        Me.TextBox166.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox166.MaxLength = 1
        Me.TextBox166.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503268))
        Me.TextBox166.Size = New System.Drawing.Size(22, 21)
        Me.TextBox166.TabIndex = 366
        '
        'TextBox167
        '
        Me.TextBox167.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox167.Enabled = False
        Me.TextBox167.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503292)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox167.ForeColor = System.Drawing.Color.Black
        Me.TextBox167.Location = New System.Drawing.Point(479, 92)
        Me.TextBox167.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox167.MaxLength = 1
        Me.TextBox167.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503336))
        Me.TextBox167.Size = New System.Drawing.Size(22, 21)
        Me.TextBox167.TabIndex = 365
        '
        'TextBox164
        '
        Me.TextBox164.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox164.Enabled = False
        Me.TextBox164.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503360)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox164.ForeColor = System.Drawing.Color.Black
        Me.TextBox164.Location = New System.Drawing.Point(374, 92)
        Me.TextBox164.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox164.MaxLength = 1
        Me.TextBox164.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503404))
        Me.TextBox164.Size = New System.Drawing.Size(22, 21)
        Me.TextBox164.TabIndex = 364
        '
        'TextBox165
        '
        Me.TextBox165.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox165.Enabled = False
        Me.TextBox165.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503428)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox165.ForeColor = System.Drawing.Color.Black
        Me.TextBox165.Location = New System.Drawing.Point(409, 92)
        Me.TextBox165.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox165.MaxLength = 1
        Me.TextBox165.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503472))
        Me.TextBox165.Size = New System.Drawing.Size(22, 21)
        Me.TextBox165.TabIndex = 363
        '
        'TextBox162
        '
        Me.TextBox162.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox162.Enabled = False
        Me.TextBox162.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503496)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox162.ForeColor = System.Drawing.Color.Black
        Me.TextBox162.Location = New System.Drawing.Point(304, 92)
        Me.TextBox162.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox162.MaxLength = 1
        Me.TextBox162.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503540))
        Me.TextBox162.Size = New System.Drawing.Size(22, 21)
        Me.TextBox162.TabIndex = 362
        '
        'TextBox163
        '
        Me.TextBox163.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox163.Enabled = False
        Me.TextBox163.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503564)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox163.ForeColor = System.Drawing.Color.Black
        Me.TextBox163.Location = New System.Drawing.Point(339, 92)
        Me.TextBox163.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox163.MaxLength = 1
        Me.TextBox163.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503608))
        Me.TextBox163.Size = New System.Drawing.Size(22, 21)
        Me.TextBox163.TabIndex = 361
        '
        'TextBox161
        '
        Me.TextBox161.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox161.Enabled = False
        Me.TextBox161.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503632)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox161.ForeColor = System.Drawing.Color.Black
        Me.TextBox161.Location = New System.Drawing.Point(249, 92)
        Me.TextBox161.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox161.MaxLength = 1
        Me.TextBox161.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503676))
        Me.TextBox161.Size = New System.Drawing.Size(22, 21)
        Me.TextBox161.TabIndex = 360
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(588, 4)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503700))
        Me.ComboBox1.Size = New System.Drawing.Size(228, 23)
        Me.ComboBox1.TabIndex = 273
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox25.Enabled = False
        Me.TextBox25.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503722)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.ForeColor = System.Drawing.Color.Black
        Me.TextBox25.Location = New System.Drawing.Point(617, 881)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox25.MaxLength = 20
        Me.TextBox25.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503766))
        Me.TextBox25.Size = New System.Drawing.Size(185, 21)
        Me.TextBox25.TabIndex = 356
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox24.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503788)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.ForeColor = System.Drawing.Color.Black
        Me.TextBox24.Location = New System.Drawing.Point(617, 848)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.MaxLength = 20
        Me.TextBox24.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503832))
        Me.TextBox24.Size = New System.Drawing.Size(185, 21)
        Me.TextBox24.TabIndex = 355
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox23.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503854)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.ForeColor = System.Drawing.Color.Black
        Me.TextBox23.Location = New System.Drawing.Point(617, 815)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.MaxLength = 20
        Me.TextBox23.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503898))
        Me.TextBox23.Size = New System.Drawing.Size(185, 21)
        Me.TextBox23.TabIndex = 354
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox22.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503920)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.Color.Black
        Me.TextBox22.Location = New System.Drawing.Point(617, 782)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.MaxLength = 20
        Me.TextBox22.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503964))
        Me.TextBox22.Size = New System.Drawing.Size(185, 21)
        Me.TextBox22.TabIndex = 353
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.Enabled = False
        Me.TextBox21.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(503986)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.ForeColor = System.Drawing.Color.Black
        Me.TextBox21.Location = New System.Drawing.Point(617, 748)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 20
        Me.TextBox21.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504030))
        Me.TextBox21.Size = New System.Drawing.Size(185, 21)
        Me.TextBox21.TabIndex = 352
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox20.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504052)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.ForeColor = System.Drawing.Color.Black
        Me.TextBox20.Location = New System.Drawing.Point(617, 715)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504096))
        Me.TextBox20.Size = New System.Drawing.Size(185, 21)
        Me.TextBox20.TabIndex = 351
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox19.Enabled = False
        Me.TextBox19.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504118)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox19.ForeColor = System.Drawing.Color.Black
        Me.TextBox19.Location = New System.Drawing.Point(617, 682)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19.MaxLength = 20
        Me.TextBox19.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504162))
        Me.TextBox19.Size = New System.Drawing.Size(185, 21)
        Me.TextBox19.TabIndex = 350
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox18.Enabled = False
        Me.TextBox18.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504184)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.ForeColor = System.Drawing.Color.Black
        Me.TextBox18.Location = New System.Drawing.Point(490, 650)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox18.MaxLength = 20
        Me.TextBox18.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504228))
        Me.TextBox18.Size = New System.Drawing.Size(131, 21)
        Me.TextBox18.TabIndex = 349
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox17.Enabled = False
        Me.TextBox17.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504250)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.ForeColor = System.Drawing.Color.Black
        Me.TextBox17.Location = New System.Drawing.Point(300, 650)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox17.MaxLength = 20
        Me.TextBox17.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504294))
        Me.TextBox17.Size = New System.Drawing.Size(131, 21)
        Me.TextBox17.TabIndex = 348
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox16.Enabled = False
        Me.TextBox16.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504316)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.ForeColor = System.Drawing.Color.Black
        Me.TextBox16.Location = New System.Drawing.Point(490, 616)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox16.MaxLength = 20
        Me.TextBox16.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504360))
        Me.TextBox16.Size = New System.Drawing.Size(131, 21)
        Me.TextBox16.TabIndex = 347
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox15.Enabled = False
        Me.TextBox15.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504382)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.ForeColor = System.Drawing.Color.Black
        Me.TextBox15.Location = New System.Drawing.Point(300, 616)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox15.MaxLength = 20
        Me.TextBox15.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504426))
        Me.TextBox15.Size = New System.Drawing.Size(131, 21)
        Me.TextBox15.TabIndex = 346
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox14.Enabled = False
        Me.TextBox14.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504448)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.ForeColor = System.Drawing.Color.Black
        Me.TextBox14.Location = New System.Drawing.Point(490, 591)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox14.MaxLength = 20
        Me.TextBox14.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504492))
        Me.TextBox14.Size = New System.Drawing.Size(131, 21)
        Me.TextBox14.TabIndex = 345
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox13.Enabled = False
        Me.TextBox13.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504514)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.ForeColor = System.Drawing.Color.Black
        Me.TextBox13.Location = New System.Drawing.Point(300, 591)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox13.MaxLength = 20
        Me.TextBox13.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504558))
        Me.TextBox13.Size = New System.Drawing.Size(131, 21)
        Me.TextBox13.TabIndex = 344
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox12.Enabled = False
        Me.TextBox12.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504580)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.ForeColor = System.Drawing.Color.Black
        Me.TextBox12.Location = New System.Drawing.Point(490, 516)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.MaxLength = 20
        Me.TextBox12.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504624))
        Me.TextBox12.Size = New System.Drawing.Size(131, 21)
        Me.TextBox12.TabIndex = 343
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextBox11.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504646)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(300, 516)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.MaxLength = 20
        Me.TextBox11.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504690))
        Me.TextBox11.Size = New System.Drawing.Size(131, 21)
        Me.TextBox11.TabIndex = 342
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.Enabled = False
        Me.TextBox10.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504712)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(617, 439)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504756))
        Me.TextBox10.Size = New System.Drawing.Size(185, 21)
        Me.TextBox10.TabIndex = 341
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox9.Enabled = False
        Me.TextBox9.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504778)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(617, 407)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504822))
        Me.TextBox9.Size = New System.Drawing.Size(185, 21)
        Me.TextBox9.TabIndex = 340
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox8.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504842)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(617, 375)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504886))
        Me.TextBox8.Size = New System.Drawing.Size(185, 21)
        Me.TextBox8.TabIndex = 339
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504906)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(444, 234)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504950))
        Me.TextBox7.Size = New System.Drawing.Size(95, 21)
        Me.TextBox7.TabIndex = 338
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(504970)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(390, 234)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 2
        Me.TextBox6.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505014))
        Me.TextBox6.Size = New System.Drawing.Size(40, 21)
        Me.TextBox6.TabIndex = 337
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505034)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(108, 234)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 0
        Me.TextBox5.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505078))
        Me.TextBox5.Size = New System.Drawing.Size(260, 21)
        Me.TextBox5.TabIndex = 336
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505098)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(108, 192)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505142))
        Me.TextBox4.Size = New System.Drawing.Size(431, 21)
        Me.TextBox4.TabIndex = 335
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505162)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(159, 159)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505206))
        Me.TextBox3.Size = New System.Drawing.Size(380, 21)
        Me.TextBox3.TabIndex = 334
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505226)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(189, 126)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505270))
        Me.TextBox2.Size = New System.Drawing.Size(350, 21)
        Me.TextBox2.TabIndex = 333
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font(CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505290)), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(216, 92)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 1
        Me.TextBox1.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505334))
        Me.TextBox1.Size = New System.Drawing.Size(22, 21)
        Me.TextBox1.TabIndex = 332
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton4.Enabled = False
        Me.RadioButton4.Location = New System.Drawing.Point(588, 202)
        Me.RadioButton4.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505354))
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
        Me.RadioButton3.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505382))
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
        Me.RadioButton2.Name = CStr(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(505410))
    End Sub
End Class
