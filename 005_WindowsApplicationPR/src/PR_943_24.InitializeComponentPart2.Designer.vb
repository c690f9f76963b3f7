Imports eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv

Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox40.Font = New System.Drawing.Font(eHJNYN113(725496), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.ForeColor = System.Drawing.Color.Black
        Me.TextBox40.Location = New System.Drawing.Point(777, 805)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.MaxLength = 20
        Me.TextBox40.Name = eHJNYN113(725540)
        Me.TextBox40.Size = New System.Drawing.Size(18, 18)
        Me.TextBox40.TabIndex = 465
        Me.TextBox40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox39.Font = New System.Drawing.Font(eHJNYN113(725562), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.ForeColor = System.Drawing.Color.Black
        Me.TextBox39.Location = New System.Drawing.Point(757, 805)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.MaxLength = 20
        Me.TextBox39.Name = eHJNYN113(725606)
        Me.TextBox39.Size = New System.Drawing.Size(18, 18)
        Me.TextBox39.TabIndex = 464
        Me.TextBox39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox38.Font = New System.Drawing.Font(eHJNYN113(725628), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.ForeColor = System.Drawing.Color.Black
        Me.TextBox38.Location = New System.Drawing.Point(737, 805)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.MaxLength = 20
        Me.TextBox38.Name = eHJNYN113(725672)
        Me.TextBox38.Size = New System.Drawing.Size(18, 18)
        Me.TextBox38.TabIndex = 463
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox37.Font = New System.Drawing.Font(eHJNYN113(725694), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.ForeColor = System.Drawing.Color.Black
        Me.TextBox37.Location = New System.Drawing.Point(717, 805)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.MaxLength = 20
        Me.TextBox37.Name = eHJNYN113(725738)
        Me.TextBox37.Size = New System.Drawing.Size(18, 18)
        Me.TextBox37.TabIndex = 462
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox36.Font = New System.Drawing.Font(eHJNYN113(725760), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.ForeColor = System.Drawing.Color.Black
        Me.TextBox36.Location = New System.Drawing.Point(697, 805)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.MaxLength = 20
        Me.TextBox36.Name = eHJNYN113(725804)
        Me.TextBox36.Size = New System.Drawing.Size(18, 18)
        Me.TextBox36.TabIndex = 461
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox35.Font = New System.Drawing.Font(eHJNYN113(725826), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.ForeColor = System.Drawing.Color.Black
        Me.TextBox35.Location = New System.Drawing.Point(442, 805)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.MaxLength = 20
        Me.TextBox35.Name = eHJNYN113(725870)
        Me.TextBox35.Size = New System.Drawing.Size(127, 18)
        Me.TextBox35.TabIndex = 460
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox34.Font = New System.Drawing.Font(eHJNYN113(725892), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(190, 805)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.MaxLength = 20
        Me.TextBox34.Name = eHJNYN113(725936)
        Me.TextBox34.Size = New System.Drawing.Size(200, 18)
        Me.TextBox34.TabIndex = 459
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox8.Location = New System.Drawing.Point(653, 934)
        Me.CheckBox8.Name = eHJNYN113(725958)
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 458
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'TextBox460
        '
        Me.TextBox460.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox460.Font = New System.Drawing.Font(eHJNYN113(725980), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox460.ForeColor = System.Drawing.Color.Black
        Me.TextBox460.Location = New System.Drawing.Point(673, 508)
        Me.TextBox460.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox460.MaxLength = 20
        Me.TextBox460.Name = eHJNYN113(726024)
        Me.TextBox460.Size = New System.Drawing.Size(120, 18)
        Me.TextBox460.TabIndex = 457
        Me.TextBox460.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox47
        '
        Me.TextBox47.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox47.Font = New System.Drawing.Font(eHJNYN113(726048), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox47.ForeColor = System.Drawing.Color.Black
        Me.TextBox47.Location = New System.Drawing.Point(413, 542)
        Me.TextBox47.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox47.MaxLength = 20
        Me.TextBox47.Name = eHJNYN113(726092)
        Me.TextBox47.Size = New System.Drawing.Size(90, 18)
        Me.TextBox47.TabIndex = 454
        Me.TextBox47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox20.Font = New System.Drawing.Font(eHJNYN113(726114), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.ForeColor = System.Drawing.Color.Black
        Me.TextBox20.Location = New System.Drawing.Point(673, 526)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = eHJNYN113(726158)
        Me.TextBox20.Size = New System.Drawing.Size(120, 18)
        Me.TextBox20.TabIndex = 453
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox3.Location = New System.Drawing.Point(700, 544)
        Me.CheckBox3.Name = eHJNYN113(726180)
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 452
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox2.Location = New System.Drawing.Point(571, 544)
        Me.CheckBox2.Name = eHJNYN113(726202)
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 451
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'TextBox455
        '
        Me.TextBox455.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox455.Font = New System.Drawing.Font(eHJNYN113(726224), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox455.ForeColor = System.Drawing.Color.Black
        Me.TextBox455.Location = New System.Drawing.Point(673, 490)
        Me.TextBox455.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox455.MaxLength = 20
        Me.TextBox455.Name = eHJNYN113(726268)
        Me.TextBox455.Size = New System.Drawing.Size(120, 18)
        Me.TextBox455.TabIndex = 428
        Me.TextBox455.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox444
        '
        Me.TextBox444.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox444.Font = New System.Drawing.Font(eHJNYN113(726292), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox444.ForeColor = System.Drawing.Color.Black
        Me.TextBox444.Location = New System.Drawing.Point(673, 472)
        Me.TextBox444.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox444.MaxLength = 20
        Me.TextBox444.Name = eHJNYN113(726336)
        Me.TextBox444.Size = New System.Drawing.Size(120, 18)
        Me.TextBox444.TabIndex = 422
        Me.TextBox444.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox9.Font = New System.Drawing.Font(eHJNYN113(726360), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(774, 214)
        Me.CheckBox9.Name = eHJNYN113(726404)
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 421
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(572, 4)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = eHJNYN113(726426)
        Me.ComboBox1.Size = New System.Drawing.Size(228, 23)
        Me.ComboBox1.TabIndex = 400
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox18.Font = New System.Drawing.Font(eHJNYN113(726448), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.ForeColor = System.Drawing.Color.Black
        Me.TextBox18.Location = New System.Drawing.Point(673, 454)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox18.MaxLength = 20
        Me.TextBox18.Name = eHJNYN113(726492)
        Me.TextBox18.Size = New System.Drawing.Size(120, 18)
        Me.TextBox18.TabIndex = 419
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox17.Font = New System.Drawing.Font(eHJNYN113(726514), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.ForeColor = System.Drawing.Color.Black
        Me.TextBox17.Location = New System.Drawing.Point(673, 436)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox17.MaxLength = 20
        Me.TextBox17.Name = eHJNYN113(726558)
        Me.TextBox17.Size = New System.Drawing.Size(120, 18)
        Me.TextBox17.TabIndex = 418
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox16.Font = New System.Drawing.Font(eHJNYN113(726580), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.ForeColor = System.Drawing.Color.Black
        Me.TextBox16.Location = New System.Drawing.Point(673, 418)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox16.MaxLength = 20
        Me.TextBox16.Name = eHJNYN113(726624)
        Me.TextBox16.Size = New System.Drawing.Size(120, 18)
        Me.TextBox16.TabIndex = 417
        Me.TextBox16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox15.Font = New System.Drawing.Font(eHJNYN113(726646), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.ForeColor = System.Drawing.Color.Black
        Me.TextBox15.Location = New System.Drawing.Point(673, 400)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox15.MaxLength = 20
        Me.TextBox15.Name = eHJNYN113(726690)
        Me.TextBox15.Size = New System.Drawing.Size(120, 18)
        Me.TextBox15.TabIndex = 416
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox14.Font = New System.Drawing.Font(eHJNYN113(726712), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.ForeColor = System.Drawing.Color.Black
        Me.TextBox14.Location = New System.Drawing.Point(673, 382)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox14.MaxLength = 20
        Me.TextBox14.Name = eHJNYN113(726756)
        Me.TextBox14.Size = New System.Drawing.Size(120, 18)
        Me.TextBox14.TabIndex = 415
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox13.Font = New System.Drawing.Font(eHJNYN113(726778), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.ForeColor = System.Drawing.Color.Black
        Me.TextBox13.Location = New System.Drawing.Point(526, 370)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox13.MaxLength = 20
        Me.TextBox13.Name = eHJNYN113(726822)
        Me.TextBox13.Size = New System.Drawing.Size(110, 18)
        Me.TextBox13.TabIndex = 414
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox12.Font = New System.Drawing.Font(eHJNYN113(726844), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.ForeColor = System.Drawing.Color.Black
        Me.TextBox12.Location = New System.Drawing.Point(673, 354)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.MaxLength = 20
        Me.TextBox12.Name = eHJNYN113(726888)
        Me.TextBox12.Size = New System.Drawing.Size(116, 18)
        Me.TextBox12.TabIndex = 413
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox11.Font = New System.Drawing.Font(eHJNYN113(726910), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(526, 336)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.MaxLength = 20
        Me.TextBox11.Name = eHJNYN113(726954)
        Me.TextBox11.Size = New System.Drawing.Size(110, 18)
        Me.TextBox11.TabIndex = 412
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox10.Font = New System.Drawing.Font(eHJNYN113(726976), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(673, 320)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Name = eHJNYN113(727020)
        Me.TextBox10.Size = New System.Drawing.Size(116, 18)
        Me.TextBox10.TabIndex = 411
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox9.Font = New System.Drawing.Font(eHJNYN113(727042), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(526, 304)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Name = eHJNYN113(727086)
        Me.TextBox9.Size = New System.Drawing.Size(110, 18)
        Me.TextBox9.TabIndex = 410
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox8.Font = New System.Drawing.Font(eHJNYN113(727106), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(690, 288)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = eHJNYN113(727150)
        Me.TextBox8.Size = New System.Drawing.Size(99, 18)
        Me.TextBox8.TabIndex = 409
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font(eHJNYN113(727170), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(498, 242)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = eHJNYN113(727214)
        Me.TextBox7.Size = New System.Drawing.Size(102, 21)
        Me.TextBox7.TabIndex = 408
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font(eHJNYN113(727234), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(436, 242)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 2
        Me.TextBox6.Name = eHJNYN113(727278)
        Me.TextBox6.Size = New System.Drawing.Size(54, 21)
        Me.TextBox6.TabIndex = 407
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font(eHJNYN113(727298), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(182, 242)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 0
        Me.TextBox5.Name = eHJNYN113(727342)
        Me.TextBox5.Size = New System.Drawing.Size(246, 21)
        Me.TextBox5.TabIndex = 406
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font(eHJNYN113(727362), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(182, 207)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = eHJNYN113(727406)
        Me.TextBox4.Size = New System.Drawing.Size(494, 21)
        Me.TextBox4.TabIndex = 405
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font(eHJNYN113(727426), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(182, 175)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = eHJNYN113(727470)
        Me.TextBox3.Size = New System.Drawing.Size(494, 21)
        Me.TextBox3.TabIndex = 404
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font(eHJNYN113(727490), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(182, 143)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = eHJNYN113(727534)
        Me.TextBox2.Size = New System.Drawing.Size(288, 21)
        Me.TextBox2.TabIndex = 403
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font(eHJNYN113(727554), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(498, 143)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = eHJNYN113(727598)
        Me.TextBox1.Size = New System.Drawing.Size(178, 21)
        Me.TextBox1.TabIndex = 402
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Location = New System.Drawing.Point(774, 275)
        Me.CheckBox1.Name = eHJNYN113(727618)
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 401
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1PictureBox1
        '
        Me.C1PictureBox1.BackColor = System.Drawing.SystemColors.Window
        Me.C1PictureBox1.BackgroundImage = My.Resources.Resources._24_f943_1
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = eHJNYN113(727640)
        Me.C1PictureBox1.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox1.TabIndex = 324
        Me.C1PictureBox1.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = eHJNYN113(727670)
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(860, 660)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = eHJNYN113(727690)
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
        Me.Panel4.Name = eHJNYN113(727708)
        Me.Panel4.Size = New System.Drawing.Size(854, 654)
        Me.Panel4.TabIndex = 0
        '
        'TextBox154
        '
        Me.TextBox154.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox154.Enabled = False
        Me.TextBox154.Font = New System.Drawing.Font(eHJNYN113(727724), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox154.ForeColor = System.Drawing.Color.Black
        Me.TextBox154.Location = New System.Drawing.Point(677, 982)
        Me.TextBox154.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox154.MaxLength = 0
        Me.TextBox154.Name = eHJNYN113(727768)
        Me.TextBox154.Size = New System.Drawing.Size(102, 21)
        Me.TextBox154.TabIndex = 410
        '
        'TextBox155
        '
        Me.TextBox155.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox155.Enabled = False
        Me.TextBox155.Font = New System.Drawing.Font(eHJNYN113(727792), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox155.ForeColor = System.Drawing.Color.Black
        Me.TextBox155.Location = New System.Drawing.Point(615, 981)
        Me.TextBox155.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox155.MaxLength = 2
        Me.TextBox155.Name = eHJNYN113(727836)
        Me.TextBox155.Size = New System.Drawing.Size(54, 21)
        Me.TextBox155.TabIndex = 409
        '
        'TextBox156
        '
        Me.TextBox156.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox156.Enabled = False
        Me.TextBox156.Font = New System.Drawing.Font(eHJNYN113(727860), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox156.ForeColor = System.Drawing.Color.Black
        Me.TextBox156.Location = New System.Drawing.Point(385, 981)
        Me.TextBox156.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox156.MaxLength = 0
        Me.TextBox156.Name = eHJNYN113(727904)
        Me.TextBox156.Size = New System.Drawing.Size(222, 21)
        Me.TextBox156.TabIndex = 408
        '
        'TextBox157
        '
        Me.TextBox157.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox157.Enabled = False
        Me.TextBox157.Font = New System.Drawing.Font(eHJNYN113(727928), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox157.ForeColor = System.Drawing.Color.Black
        Me.TextBox157.Location = New System.Drawing.Point(385, 960)
        Me.TextBox157.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox157.MaxLength = 0
        Me.TextBox157.Name = eHJNYN113(727972)
        Me.TextBox157.Size = New System.Drawing.Size(394, 21)
        Me.TextBox157.TabIndex = 407
        '
        'TextBox158
        '
        Me.TextBox158.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox158.Enabled = False
        Me.TextBox158.Font = New System.Drawing.Font(eHJNYN113(727996), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox158.ForeColor = System.Drawing.Color.Black
        Me.TextBox158.Location = New System.Drawing.Point(385, 939)
        Me.TextBox158.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox158.MaxLength = 0
        Me.TextBox158.Name = eHJNYN113(728040)
        Me.TextBox158.Size = New System.Drawing.Size(394, 21)
        Me.TextBox158.TabIndex = 406
        '
        'TextBox159
        '
        Me.TextBox159.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox159.Enabled = False
        Me.TextBox159.Font = New System.Drawing.Font(eHJNYN113(728064), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox159.ForeColor = System.Drawing.Color.Black
        Me.TextBox159.Location = New System.Drawing.Point(385, 918)
        Me.TextBox159.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox159.MaxLength = 0
        Me.TextBox159.Name = eHJNYN113(728108)
        Me.TextBox159.Size = New System.Drawing.Size(394, 21)
        Me.TextBox159.TabIndex = 405
        '
        'TextBox160
        '
        Me.TextBox160.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox160.Enabled = False
        Me.TextBox160.Font = New System.Drawing.Font(eHJNYN113(728132), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox160.ForeColor = System.Drawing.Color.Black
        Me.TextBox160.Location = New System.Drawing.Point(50, 871)
        Me.TextBox160.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox160.MaxLength = 0
        Me.TextBox160.Name = eHJNYN113(728176)
        Me.TextBox160.Size = New System.Drawing.Size(211, 21)
        Me.TextBox160.TabIndex = 404
        '
        'TextBox153
        '
        Me.TextBox153.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox153.Enabled = False
        Me.TextBox153.Font = New System.Drawing.Font(eHJNYN113(728200), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox153.ForeColor = System.Drawing.Color.Black
        Me.TextBox153.Location = New System.Drawing.Point(618, 871)
        Me.TextBox153.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox153.MaxLength = 0
        Me.TextBox153.Name = eHJNYN113(728244)
        Me.TextBox153.Size = New System.Drawing.Size(176, 21)
        Me.TextBox153.TabIndex = 403
        Me.TextBox153.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1PictureBox4
        '
        Me.C1PictureBox4.BackgroundImage = My.Resources.Resources._24_f943_v
        Me.C1PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox4.Name = eHJNYN113(728268)
        Me.C1PictureBox4.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox4.TabIndex = 4
        Me.C1PictureBox4.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = eHJNYN113(728298)
        Me.TabPage5.Size = New System.Drawing.Size(860, 660)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = eHJNYN113(728318)
        '
        'Panel5
        '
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
        Me.Panel5.Name = eHJNYN113(728350)
        Me.Panel5.Size = New System.Drawing.Size(860, 660)
        Me.Panel5.TabIndex = 0
        '
        'TextBox433
        '
        Me.TextBox433.BackColor = System.Drawing.SystemColors.Info
    End Sub

End Class
