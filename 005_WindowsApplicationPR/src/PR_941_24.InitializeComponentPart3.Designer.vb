Partial Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'TextBox172
        '
        Me.TextBox172.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(587796), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox172.ForeColor = System.Drawing.Color.Black
        Me.TextBox172.Location = New System.Drawing.Point(364, 126)
        Me.TextBox172.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox172.MaxLength = 1
        Me.TextBox172.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(587840)
        Me.TextBox172.Size = New System.Drawing.Size(23, 21)
        Me.TextBox172.TabIndex = 515
        '
        'TextBox173
        '
        Me.TextBox173.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox173.Enabled = False
        Me.TextBox173.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(587864), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox173.ForeColor = System.Drawing.Color.Black
        Me.TextBox173.Location = New System.Drawing.Point(399, 126)
        Me.TextBox173.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox173.MaxLength = 1
        Me.TextBox173.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(587908)
        Me.TextBox173.Size = New System.Drawing.Size(23, 21)
        Me.TextBox173.TabIndex = 514
        '
        'TextBox174
        '
        Me.TextBox174.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox174.Enabled = False
        Me.TextBox174.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(587932), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox174.ForeColor = System.Drawing.Color.Black
        Me.TextBox174.Location = New System.Drawing.Point(434, 126)
        Me.TextBox174.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox174.MaxLength = 1
        Me.TextBox174.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(587976)
        Me.TextBox174.Size = New System.Drawing.Size(23, 21)
        Me.TextBox174.TabIndex = 513
        '
        'TextBox175
        '
        Me.TextBox175.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox175.Enabled = False
        Me.TextBox175.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588000), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox175.ForeColor = System.Drawing.Color.Black
        Me.TextBox175.Location = New System.Drawing.Point(469, 126)
        Me.TextBox175.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox175.MaxLength = 1
        Me.TextBox175.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588044)
        Me.TextBox175.Size = New System.Drawing.Size(23, 21)
        Me.TextBox175.TabIndex = 512
        '
        'TextBox176
        '
        Me.TextBox176.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox176.Enabled = False
        Me.TextBox176.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588068), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox176.ForeColor = System.Drawing.Color.Black
        Me.TextBox176.Location = New System.Drawing.Point(504, 126)
        Me.TextBox176.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox176.MaxLength = 1
        Me.TextBox176.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588112)
        Me.TextBox176.Size = New System.Drawing.Size(23, 21)
        Me.TextBox176.TabIndex = 511
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton9.Enabled = False
        Me.RadioButton9.Location = New System.Drawing.Point(583, 225)
        Me.RadioButton9.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588136)
        Me.RadioButton9.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton9.TabIndex = 510
        Me.RadioButton9.UseVisualStyleBackColor = False
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton10.Enabled = False
        Me.RadioButton10.Location = New System.Drawing.Point(583, 201)
        Me.RadioButton10.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588164)
        Me.RadioButton10.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton10.TabIndex = 509
        Me.RadioButton10.UseVisualStyleBackColor = False
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton11.Enabled = False
        Me.RadioButton11.Location = New System.Drawing.Point(583, 177)
        Me.RadioButton11.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588194)
        Me.RadioButton11.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton11.TabIndex = 508
        Me.RadioButton11.UseVisualStyleBackColor = False
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.BackColor = System.Drawing.SystemColors.Info
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Enabled = False
        Me.RadioButton12.Location = New System.Drawing.Point(583, 153)
        Me.RadioButton12.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588224)
        Me.RadioButton12.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton12.TabIndex = 507
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.UseVisualStyleBackColor = False
        '
        'TextBox152
        '
        Me.TextBox152.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox152.Enabled = False
        Me.TextBox152.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588254), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox152.ForeColor = System.Drawing.Color.Black
        Me.TextBox152.Location = New System.Drawing.Point(633, 1008)
        Me.TextBox152.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox152.MaxLength = 20
        Me.TextBox152.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588298)
        Me.TextBox152.Size = New System.Drawing.Size(160, 21)
        Me.TextBox152.TabIndex = 505
        Me.TextBox152.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox151
        '
        Me.TextBox151.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox151.Enabled = False
        Me.TextBox151.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588322), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox151.ForeColor = System.Drawing.Color.Black
        Me.TextBox151.Location = New System.Drawing.Point(633, 820)
        Me.TextBox151.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox151.MaxLength = 20
        Me.TextBox151.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588366)
        Me.TextBox151.Size = New System.Drawing.Size(160, 21)
        Me.TextBox151.TabIndex = 504
        Me.TextBox151.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox150
        '
        Me.TextBox150.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox150.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588390), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox150.ForeColor = System.Drawing.Color.Black
        Me.TextBox150.Location = New System.Drawing.Point(490, 930)
        Me.TextBox150.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox150.MaxLength = 20
        Me.TextBox150.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588434)
        Me.TextBox150.Size = New System.Drawing.Size(121, 21)
        Me.TextBox150.TabIndex = 503
        Me.TextBox150.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox149
        '
        Me.TextBox149.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox149.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588458), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox149.ForeColor = System.Drawing.Color.Black
        Me.TextBox149.Location = New System.Drawing.Point(490, 905)
        Me.TextBox149.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox149.MaxLength = 20
        Me.TextBox149.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588502)
        Me.TextBox149.Size = New System.Drawing.Size(121, 21)
        Me.TextBox149.TabIndex = 502
        Me.TextBox149.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox148
        '
        Me.TextBox148.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox148.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588526), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox148.ForeColor = System.Drawing.Color.Black
        Me.TextBox148.Location = New System.Drawing.Point(490, 880)
        Me.TextBox148.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox148.MaxLength = 20
        Me.TextBox148.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588570)
        Me.TextBox148.Size = New System.Drawing.Size(121, 21)
        Me.TextBox148.TabIndex = 501
        Me.TextBox148.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox147
        '
        Me.TextBox147.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox147.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588594), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox147.ForeColor = System.Drawing.Color.Black
        Me.TextBox147.Location = New System.Drawing.Point(490, 855)
        Me.TextBox147.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox147.MaxLength = 20
        Me.TextBox147.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588638)
        Me.TextBox147.Size = New System.Drawing.Size(121, 21)
        Me.TextBox147.TabIndex = 500
        Me.TextBox147.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox146
        '
        Me.TextBox146.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox146.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588662), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox146.ForeColor = System.Drawing.Color.Black
        Me.TextBox146.Location = New System.Drawing.Point(490, 830)
        Me.TextBox146.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox146.MaxLength = 20
        Me.TextBox146.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588706)
        Me.TextBox146.Size = New System.Drawing.Size(121, 21)
        Me.TextBox146.TabIndex = 499
        Me.TextBox146.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox145
        '
        Me.TextBox145.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox145.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588730), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox145.ForeColor = System.Drawing.Color.Black
        Me.TextBox145.Location = New System.Drawing.Point(490, 805)
        Me.TextBox145.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox145.MaxLength = 20
        Me.TextBox145.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588774)
        Me.TextBox145.Size = New System.Drawing.Size(121, 21)
        Me.TextBox145.TabIndex = 498
        Me.TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox144
        '
        Me.TextBox144.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox144.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588798), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox144.ForeColor = System.Drawing.Color.Black
        Me.TextBox144.Location = New System.Drawing.Point(490, 780)
        Me.TextBox144.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox144.MaxLength = 20
        Me.TextBox144.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588842)
        Me.TextBox144.Size = New System.Drawing.Size(121, 21)
        Me.TextBox144.TabIndex = 497
        Me.TextBox144.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox143
        '
        Me.TextBox143.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox143.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588866), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox143.ForeColor = System.Drawing.Color.Black
        Me.TextBox143.Location = New System.Drawing.Point(350, 955)
        Me.TextBox143.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox143.MaxLength = 20
        Me.TextBox143.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588910)
        Me.TextBox143.Size = New System.Drawing.Size(121, 21)
        Me.TextBox143.TabIndex = 496
        Me.TextBox143.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox142
        '
        Me.TextBox142.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox142.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588934), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox142.ForeColor = System.Drawing.Color.Black
        Me.TextBox142.Location = New System.Drawing.Point(350, 930)
        Me.TextBox142.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox142.MaxLength = 20
        Me.TextBox142.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(588978)
        Me.TextBox142.Size = New System.Drawing.Size(121, 21)
        Me.TextBox142.TabIndex = 495
        Me.TextBox142.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox141
        '
        Me.TextBox141.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox141.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589002), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox141.ForeColor = System.Drawing.Color.Black
        Me.TextBox141.Location = New System.Drawing.Point(350, 905)
        Me.TextBox141.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox141.MaxLength = 20
        Me.TextBox141.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589046)
        Me.TextBox141.Size = New System.Drawing.Size(121, 21)
        Me.TextBox141.TabIndex = 494
        Me.TextBox141.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox140
        '
        Me.TextBox140.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox140.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589070), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox140.ForeColor = System.Drawing.Color.Black
        Me.TextBox140.Location = New System.Drawing.Point(350, 880)
        Me.TextBox140.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox140.MaxLength = 20
        Me.TextBox140.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589114)
        Me.TextBox140.Size = New System.Drawing.Size(121, 21)
        Me.TextBox140.TabIndex = 493
        Me.TextBox140.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox139
        '
        Me.TextBox139.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox139.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589138), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox139.ForeColor = System.Drawing.Color.Black
        Me.TextBox139.Location = New System.Drawing.Point(350, 855)
        Me.TextBox139.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox139.MaxLength = 20
        Me.TextBox139.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589182)
        Me.TextBox139.Size = New System.Drawing.Size(121, 21)
        Me.TextBox139.TabIndex = 492
        Me.TextBox139.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox138
        '
        Me.TextBox138.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox138.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589206), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox138.ForeColor = System.Drawing.Color.Black
        Me.TextBox138.Location = New System.Drawing.Point(350, 830)
        Me.TextBox138.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox138.MaxLength = 20
        Me.TextBox138.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589250)
        Me.TextBox138.Size = New System.Drawing.Size(121, 21)
        Me.TextBox138.TabIndex = 491
        Me.TextBox138.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox137
        '
        Me.TextBox137.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox137.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589274), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox137.ForeColor = System.Drawing.Color.Black
        Me.TextBox137.Location = New System.Drawing.Point(350, 805)
        Me.TextBox137.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox137.MaxLength = 20
        Me.TextBox137.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589318)
        Me.TextBox137.Size = New System.Drawing.Size(121, 21)
        Me.TextBox137.TabIndex = 490
        Me.TextBox137.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox136
        '
        Me.TextBox136.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox136.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589342), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox136.ForeColor = System.Drawing.Color.Black
        Me.TextBox136.Location = New System.Drawing.Point(350, 780)
        Me.TextBox136.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox136.MaxLength = 20
        Me.TextBox136.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589386)
        Me.TextBox136.Size = New System.Drawing.Size(121, 21)
        Me.TextBox136.TabIndex = 489
        Me.TextBox136.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox135
        '
        Me.TextBox135.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox135.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589410), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox135.ForeColor = System.Drawing.Color.Black
        Me.TextBox135.Location = New System.Drawing.Point(211, 955)
        Me.TextBox135.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox135.MaxLength = 20
        Me.TextBox135.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589454)
        Me.TextBox135.Size = New System.Drawing.Size(121, 21)
        Me.TextBox135.TabIndex = 488
        Me.TextBox135.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox134
        '
        Me.TextBox134.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox134.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589478), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox134.ForeColor = System.Drawing.Color.Black
        Me.TextBox134.Location = New System.Drawing.Point(211, 930)
        Me.TextBox134.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox134.MaxLength = 20
        Me.TextBox134.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589522)
        Me.TextBox134.Size = New System.Drawing.Size(121, 21)
        Me.TextBox134.TabIndex = 487
        Me.TextBox134.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox133
        '
        Me.TextBox133.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox133.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589546), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox133.ForeColor = System.Drawing.Color.Black
        Me.TextBox133.Location = New System.Drawing.Point(211, 905)
        Me.TextBox133.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox133.MaxLength = 20
        Me.TextBox133.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589590)
        Me.TextBox133.Size = New System.Drawing.Size(121, 21)
        Me.TextBox133.TabIndex = 486
        Me.TextBox133.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox132
        '
        Me.TextBox132.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox132.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589614), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox132.ForeColor = System.Drawing.Color.Black
        Me.TextBox132.Location = New System.Drawing.Point(211, 880)
        Me.TextBox132.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox132.MaxLength = 20
        Me.TextBox132.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589658)
        Me.TextBox132.Size = New System.Drawing.Size(121, 21)
        Me.TextBox132.TabIndex = 485
        Me.TextBox132.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox131
        '
        Me.TextBox131.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox131.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589682), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox131.ForeColor = System.Drawing.Color.Black
        Me.TextBox131.Location = New System.Drawing.Point(211, 855)
        Me.TextBox131.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox131.MaxLength = 20
        Me.TextBox131.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589726)
        Me.TextBox131.Size = New System.Drawing.Size(121, 21)
        Me.TextBox131.TabIndex = 484
        Me.TextBox131.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox130
        '
        Me.TextBox130.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox130.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589750), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox130.ForeColor = System.Drawing.Color.Black
        Me.TextBox130.Location = New System.Drawing.Point(211, 830)
        Me.TextBox130.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox130.MaxLength = 20
        Me.TextBox130.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589794)
        Me.TextBox130.Size = New System.Drawing.Size(121, 21)
        Me.TextBox130.TabIndex = 483
        Me.TextBox130.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox129
        '
        Me.TextBox129.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox129.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589818), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox129.ForeColor = System.Drawing.Color.Black
        Me.TextBox129.Location = New System.Drawing.Point(211, 805)
        Me.TextBox129.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox129.MaxLength = 20
        Me.TextBox129.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589862)
        Me.TextBox129.Size = New System.Drawing.Size(121, 21)
        Me.TextBox129.TabIndex = 482
        Me.TextBox129.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox128
        '
        Me.TextBox128.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox128.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589886), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox128.ForeColor = System.Drawing.Color.Black
        Me.TextBox128.Location = New System.Drawing.Point(211, 780)
        Me.TextBox128.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox128.MaxLength = 20
        Me.TextBox128.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589930)
        Me.TextBox128.Size = New System.Drawing.Size(121, 21)
        Me.TextBox128.TabIndex = 481
        Me.TextBox128.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox127
        '
        Me.TextBox127.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox127.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589954), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox127.ForeColor = System.Drawing.Color.Black
        Me.TextBox127.Location = New System.Drawing.Point(72, 955)
        Me.TextBox127.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox127.MaxLength = 20
        Me.TextBox127.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(589998)
        Me.TextBox127.Size = New System.Drawing.Size(121, 21)
        Me.TextBox127.TabIndex = 480
        Me.TextBox127.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox126
        '
        Me.TextBox126.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox126.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590022), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox126.ForeColor = System.Drawing.Color.Black
        Me.TextBox126.Location = New System.Drawing.Point(72, 930)
        Me.TextBox126.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox126.MaxLength = 20
        Me.TextBox126.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590066)
        Me.TextBox126.Size = New System.Drawing.Size(121, 21)
        Me.TextBox126.TabIndex = 479
        Me.TextBox126.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox125
        '
        Me.TextBox125.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox125.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590090), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox125.ForeColor = System.Drawing.Color.Black
        Me.TextBox125.Location = New System.Drawing.Point(72, 905)
        Me.TextBox125.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox125.MaxLength = 20
        Me.TextBox125.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590134)
        Me.TextBox125.Size = New System.Drawing.Size(121, 21)
        Me.TextBox125.TabIndex = 478
        Me.TextBox125.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox124
        '
        Me.TextBox124.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox124.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590158), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox124.ForeColor = System.Drawing.Color.Black
        Me.TextBox124.Location = New System.Drawing.Point(72, 880)
        Me.TextBox124.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox124.MaxLength = 20
        Me.TextBox124.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590202)
        Me.TextBox124.Size = New System.Drawing.Size(121, 21)
        Me.TextBox124.TabIndex = 477
        Me.TextBox124.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox123
        '
        Me.TextBox123.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox123.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590226), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox123.ForeColor = System.Drawing.Color.Black
        Me.TextBox123.Location = New System.Drawing.Point(72, 855)
        Me.TextBox123.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox123.MaxLength = 20
        Me.TextBox123.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590270)
        Me.TextBox123.Size = New System.Drawing.Size(121, 21)
        Me.TextBox123.TabIndex = 476
        Me.TextBox123.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox122
        '
        Me.TextBox122.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox122.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590294), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox122.ForeColor = System.Drawing.Color.Black
        Me.TextBox122.Location = New System.Drawing.Point(72, 830)
        Me.TextBox122.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox122.MaxLength = 20
        Me.TextBox122.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590338)
        Me.TextBox122.Size = New System.Drawing.Size(121, 21)
        Me.TextBox122.TabIndex = 475
        Me.TextBox122.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox121
        '
        Me.TextBox121.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox121.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590362), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox121.ForeColor = System.Drawing.Color.Black
        Me.TextBox121.Location = New System.Drawing.Point(72, 805)
        Me.TextBox121.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox121.MaxLength = 20
        Me.TextBox121.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590406)
        Me.TextBox121.Size = New System.Drawing.Size(121, 21)
        Me.TextBox121.TabIndex = 474
        Me.TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox120
        '
        Me.TextBox120.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox120.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590430), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox120.ForeColor = System.Drawing.Color.Black
        Me.TextBox120.Location = New System.Drawing.Point(72, 780)
        Me.TextBox120.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox120.MaxLength = 20
        Me.TextBox120.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590474)
        Me.TextBox120.Size = New System.Drawing.Size(121, 21)
        Me.TextBox120.TabIndex = 473
        Me.TextBox120.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox119
        '
        Me.TextBox119.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox119.Enabled = False
        Me.TextBox119.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590498), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox119.ForeColor = System.Drawing.Color.Black
        Me.TextBox119.Location = New System.Drawing.Point(633, 602)
        Me.TextBox119.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox119.MaxLength = 20
        Me.TextBox119.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590542)
        Me.TextBox119.Size = New System.Drawing.Size(160, 21)
        Me.TextBox119.TabIndex = 472
        Me.TextBox119.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox118
        '
        Me.TextBox118.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox118.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590566), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox118.ForeColor = System.Drawing.Color.Black
        Me.TextBox118.Location = New System.Drawing.Point(490, 718)
        Me.TextBox118.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox118.MaxLength = 20
        Me.TextBox118.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590610)
        Me.TextBox118.Size = New System.Drawing.Size(121, 21)
        Me.TextBox118.TabIndex = 471
        Me.TextBox118.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox117
        '
        Me.TextBox117.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox117.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590634), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox117.ForeColor = System.Drawing.Color.Black
        Me.TextBox117.Location = New System.Drawing.Point(490, 693)
        Me.TextBox117.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox117.MaxLength = 20
        Me.TextBox117.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590678)
        Me.TextBox117.Size = New System.Drawing.Size(121, 21)
        Me.TextBox117.TabIndex = 470
        Me.TextBox117.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox116
        '
        Me.TextBox116.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox116.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590702), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox116.ForeColor = System.Drawing.Color.Black
        Me.TextBox116.Location = New System.Drawing.Point(490, 668)
        Me.TextBox116.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox116.MaxLength = 20
        Me.TextBox116.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590746)
        Me.TextBox116.Size = New System.Drawing.Size(121, 21)
        Me.TextBox116.TabIndex = 469
        Me.TextBox116.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox115
        '
        Me.TextBox115.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox115.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590770), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox115.ForeColor = System.Drawing.Color.Black
        Me.TextBox115.Location = New System.Drawing.Point(490, 643)
        Me.TextBox115.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox115.MaxLength = 20
        Me.TextBox115.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590814)
        Me.TextBox115.Size = New System.Drawing.Size(121, 21)
        Me.TextBox115.TabIndex = 468
        Me.TextBox115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox114
        '
        Me.TextBox114.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox114.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590838), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox114.ForeColor = System.Drawing.Color.Black
        Me.TextBox114.Location = New System.Drawing.Point(490, 618)
        Me.TextBox114.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox114.MaxLength = 20
        Me.TextBox114.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590882)
        Me.TextBox114.Size = New System.Drawing.Size(121, 21)
        Me.TextBox114.TabIndex = 467
        Me.TextBox114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox113
        '
        Me.TextBox113.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox113.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590906), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox113.ForeColor = System.Drawing.Color.Black
        Me.TextBox113.Location = New System.Drawing.Point(490, 593)
        Me.TextBox113.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox113.MaxLength = 20
        Me.TextBox113.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590950)
        Me.TextBox113.Size = New System.Drawing.Size(121, 21)
        Me.TextBox113.TabIndex = 466
        Me.TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox112
        '
        Me.TextBox112.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox112.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(590974), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox112.ForeColor = System.Drawing.Color.Black
        Me.TextBox112.Location = New System.Drawing.Point(490, 568)
        Me.TextBox112.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox112.MaxLength = 20
        Me.TextBox112.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591018)
        Me.TextBox112.Size = New System.Drawing.Size(121, 21)
        Me.TextBox112.TabIndex = 465
        Me.TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox111
        '
        Me.TextBox111.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox111.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591042), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox111.ForeColor = System.Drawing.Color.Black
        Me.TextBox111.Location = New System.Drawing.Point(350, 743)
        Me.TextBox111.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox111.MaxLength = 20
        Me.TextBox111.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591086)
        Me.TextBox111.Size = New System.Drawing.Size(121, 21)
        Me.TextBox111.TabIndex = 464
        Me.TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox110
        '
        Me.TextBox110.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox110.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591110), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox110.ForeColor = System.Drawing.Color.Black
        Me.TextBox110.Location = New System.Drawing.Point(350, 718)
        Me.TextBox110.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox110.MaxLength = 20
        Me.TextBox110.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591154)
        Me.TextBox110.Size = New System.Drawing.Size(121, 21)
        Me.TextBox110.TabIndex = 463
        Me.TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox109
        '
        Me.TextBox109.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox109.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591178), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox109.ForeColor = System.Drawing.Color.Black
        Me.TextBox109.Location = New System.Drawing.Point(350, 693)
        Me.TextBox109.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox109.MaxLength = 20
        Me.TextBox109.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591222)
        Me.TextBox109.Size = New System.Drawing.Size(121, 21)
        Me.TextBox109.TabIndex = 462
        Me.TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox108
        '
        Me.TextBox108.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox108.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591246), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox108.ForeColor = System.Drawing.Color.Black
        Me.TextBox108.Location = New System.Drawing.Point(350, 668)
        Me.TextBox108.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox108.MaxLength = 20
        Me.TextBox108.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591290)
        Me.TextBox108.Size = New System.Drawing.Size(121, 21)
        Me.TextBox108.TabIndex = 461
        Me.TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox107
        '
        Me.TextBox107.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox107.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591314), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox107.ForeColor = System.Drawing.Color.Black
        Me.TextBox107.Location = New System.Drawing.Point(350, 643)
        Me.TextBox107.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox107.MaxLength = 20
        Me.TextBox107.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591358)
        Me.TextBox107.Size = New System.Drawing.Size(121, 21)
        Me.TextBox107.TabIndex = 460
        Me.TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox106
        '
        Me.TextBox106.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox106.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591382), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox106.ForeColor = System.Drawing.Color.Black
        Me.TextBox106.Location = New System.Drawing.Point(350, 618)
        Me.TextBox106.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox106.MaxLength = 20
        Me.TextBox106.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591426)
        Me.TextBox106.Size = New System.Drawing.Size(121, 21)
        Me.TextBox106.TabIndex = 459
        Me.TextBox106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox105
        '
        Me.TextBox105.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox105.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591450), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox105.ForeColor = System.Drawing.Color.Black
        Me.TextBox105.Location = New System.Drawing.Point(350, 593)
        Me.TextBox105.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox105.MaxLength = 20
        Me.TextBox105.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591494)
        Me.TextBox105.Size = New System.Drawing.Size(121, 21)
        Me.TextBox105.TabIndex = 458
        Me.TextBox105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox104
        '
        Me.TextBox104.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox104.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591518), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox104.ForeColor = System.Drawing.Color.Black
        Me.TextBox104.Location = New System.Drawing.Point(350, 568)
        Me.TextBox104.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox104.MaxLength = 20
        Me.TextBox104.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591562)
        Me.TextBox104.Size = New System.Drawing.Size(121, 21)
        Me.TextBox104.TabIndex = 457
        Me.TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox103
        '
        Me.TextBox103.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox103.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591586), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox103.ForeColor = System.Drawing.Color.Black
        Me.TextBox103.Location = New System.Drawing.Point(211, 743)
        Me.TextBox103.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox103.MaxLength = 20
        Me.TextBox103.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591630)
        Me.TextBox103.Size = New System.Drawing.Size(121, 21)
        Me.TextBox103.TabIndex = 456
        Me.TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox102
        '
        Me.TextBox102.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox102.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591654), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox102.ForeColor = System.Drawing.Color.Black
        Me.TextBox102.Location = New System.Drawing.Point(211, 718)
        Me.TextBox102.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox102.MaxLength = 20
        Me.TextBox102.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591698)
        Me.TextBox102.Size = New System.Drawing.Size(121, 21)
        Me.TextBox102.TabIndex = 455
        Me.TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox101
        '
        Me.TextBox101.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox101.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591722), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox101.ForeColor = System.Drawing.Color.Black
        Me.TextBox101.Location = New System.Drawing.Point(211, 693)
        Me.TextBox101.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox101.MaxLength = 20
        Me.TextBox101.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591766)
        Me.TextBox101.Size = New System.Drawing.Size(121, 21)
        Me.TextBox101.TabIndex = 454
        Me.TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox100
        '
        Me.TextBox100.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox100.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591790), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox100.ForeColor = System.Drawing.Color.Black
        Me.TextBox100.Location = New System.Drawing.Point(211, 668)
        Me.TextBox100.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox100.MaxLength = 20
        Me.TextBox100.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(591834)
        Me.TextBox100.Size = New System.Drawing.Size(121, 21)
        Me.TextBox100.TabIndex = 453
    End Sub

End Class
