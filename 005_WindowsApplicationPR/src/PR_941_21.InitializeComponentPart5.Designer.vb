Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'TextBox119
        '
        Me.TextBox119.Name = Global.Resources.StringTable.GetString(512330)
        Me.TextBox119.Size = New System.Drawing.Size(160, 21)
        Me.TextBox119.TabIndex = 472
        Me.TextBox119.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox118
        '
        Me.TextBox118.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox118.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512354), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox118.ForeColor = System.Drawing.Color.Black
        Me.TextBox118.Location = New System.Drawing.Point(490, 718)
        Me.TextBox118.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox118.MaxLength = 20
        Me.TextBox118.Name = Global.Resources.StringTable.GetString(512398)
        Me.TextBox118.Size = New System.Drawing.Size(121, 21)
        Me.TextBox118.TabIndex = 471
        Me.TextBox118.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox117
        '
        Me.TextBox117.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox117.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512422), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox117.ForeColor = System.Drawing.Color.Black
        Me.TextBox117.Location = New System.Drawing.Point(490, 693)
        Me.TextBox117.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox117.MaxLength = 20
        Me.TextBox117.Name = Global.Resources.StringTable.GetString(512466)
        Me.TextBox117.Size = New System.Drawing.Size(121, 21)
        Me.TextBox117.TabIndex = 470
        Me.TextBox117.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox116
        '
        Me.TextBox116.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox116.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512490), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox116.ForeColor = System.Drawing.Color.Black
        Me.TextBox116.Location = New System.Drawing.Point(490, 668)
        Me.TextBox116.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox116.MaxLength = 20
        Me.TextBox116.Name = Global.Resources.StringTable.GetString(512534)
        Me.TextBox116.Size = New System.Drawing.Size(121, 21)
        Me.TextBox116.TabIndex = 469
        Me.TextBox116.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox115
        '
        Me.TextBox115.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox115.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512558), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox115.ForeColor = System.Drawing.Color.Black
        Me.TextBox115.Location = New System.Drawing.Point(490, 643)
        Me.TextBox115.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox115.MaxLength = 20
        Me.TextBox115.Name = Global.Resources.StringTable.GetString(512602)
        Me.TextBox115.Size = New System.Drawing.Size(121, 21)
        Me.TextBox115.TabIndex = 468
        Me.TextBox115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox114
        '
        Me.TextBox114.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox114.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox114.ForeColor = System.Drawing.Color.Black
        Me.TextBox114.Location = New System.Drawing.Point(490, 618)
        Me.TextBox114.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox114.MaxLength = 20
        Me.TextBox114.Name = Global.Resources.StringTable.GetString(512670)
        Me.TextBox114.Size = New System.Drawing.Size(121, 21)
        Me.TextBox114.TabIndex = 467
        Me.TextBox114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox113
        '
        Me.TextBox113.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox113.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512694), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox113.ForeColor = System.Drawing.Color.Black
        Me.TextBox113.Location = New System.Drawing.Point(490, 593)
        Me.TextBox113.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox113.MaxLength = 20
        Me.TextBox113.Name = Global.Resources.StringTable.GetString(512738)
        Me.TextBox113.Size = New System.Drawing.Size(121, 21)
        Me.TextBox113.TabIndex = 466
        Me.TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox112
        '
        Me.TextBox112.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox112.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512762), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox112.ForeColor = System.Drawing.Color.Black
        Me.TextBox112.Location = New System.Drawing.Point(490, 568)
        Me.TextBox112.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox112.MaxLength = 20
        Me.TextBox112.Name = Global.Resources.StringTable.GetString(512806)
        Me.TextBox112.Size = New System.Drawing.Size(121, 21)
        Me.TextBox112.TabIndex = 465
        Me.TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox111
        '
        Me.TextBox111.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox111.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512830), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox111.ForeColor = System.Drawing.Color.Black
        Me.TextBox111.Location = New System.Drawing.Point(350, 743)
        Me.TextBox111.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox111.MaxLength = 20
        Me.TextBox111.Name = Global.Resources.StringTable.GetString(512874)
        Me.TextBox111.Size = New System.Drawing.Size(121, 21)
        Me.TextBox111.TabIndex = 464
        Me.TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox110
        '
        Me.TextBox110.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox110.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512898), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox110.ForeColor = System.Drawing.Color.Black
        Me.TextBox110.Location = New System.Drawing.Point(350, 718)
        Me.TextBox110.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox110.MaxLength = 20
        Me.TextBox110.Name = Global.Resources.StringTable.GetString(512942)
        Me.TextBox110.Size = New System.Drawing.Size(121, 21)
        Me.TextBox110.TabIndex = 463
        Me.TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox109
        '
        Me.TextBox109.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox109.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(512966), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox109.ForeColor = System.Drawing.Color.Black
        Me.TextBox109.Location = New System.Drawing.Point(350, 693)
        Me.TextBox109.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox109.MaxLength = 20
        Me.TextBox109.Name = Global.Resources.StringTable.GetString(513010)
        Me.TextBox109.Size = New System.Drawing.Size(121, 21)
        Me.TextBox109.TabIndex = 462
        Me.TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox108
        '
        Me.TextBox108.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox108.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513034), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox108.ForeColor = System.Drawing.Color.Black
        Me.TextBox108.Location = New System.Drawing.Point(350, 668)
        Me.TextBox108.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox108.MaxLength = 20
        Me.TextBox108.Name = Global.Resources.StringTable.GetString(513078)
        Me.TextBox108.Size = New System.Drawing.Size(121, 21)
        Me.TextBox108.TabIndex = 461
        Me.TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox107
        '
        Me.TextBox107.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox107.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513102), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox107.ForeColor = System.Drawing.Color.Black
        Me.TextBox107.Location = New System.Drawing.Point(350, 643)
        Me.TextBox107.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox107.MaxLength = 20
        Me.TextBox107.Name = Global.Resources.StringTable.GetString(513146)
        Me.TextBox107.Size = New System.Drawing.Size(121, 21)
        Me.TextBox107.TabIndex = 460
        Me.TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox106
        '
        Me.TextBox106.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox106.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513170), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox106.ForeColor = System.Drawing.Color.Black
        Me.TextBox106.Location = New System.Drawing.Point(350, 618)
        Me.TextBox106.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox106.MaxLength = 20
        Me.TextBox106.Name = Global.Resources.StringTable.GetString(513214)
        Me.TextBox106.Size = New System.Drawing.Size(121, 21)
        Me.TextBox106.TabIndex = 459
        Me.TextBox106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox105
        '
        Me.TextBox105.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox105.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513238), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox105.ForeColor = System.Drawing.Color.Black
        Me.TextBox105.Location = New System.Drawing.Point(350, 593)
        Me.TextBox105.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox105.MaxLength = 20
        Me.TextBox105.Name = Global.Resources.StringTable.GetString(513282)
        Me.TextBox105.Size = New System.Drawing.Size(121, 21)
        Me.TextBox105.TabIndex = 458
        Me.TextBox105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox104
        '
        Me.TextBox104.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox104.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513306), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox104.ForeColor = System.Drawing.Color.Black
        Me.TextBox104.Location = New System.Drawing.Point(350, 568)
        Me.TextBox104.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox104.MaxLength = 20
        Me.TextBox104.Name = Global.Resources.StringTable.GetString(513350)
        Me.TextBox104.Size = New System.Drawing.Size(121, 21)
        Me.TextBox104.TabIndex = 457
        Me.TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox103
        '
        Me.TextBox103.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox103.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513374), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox103.ForeColor = System.Drawing.Color.Black
        Me.TextBox103.Location = New System.Drawing.Point(211, 743)
        Me.TextBox103.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox103.MaxLength = 20
        Me.TextBox103.Name = Global.Resources.StringTable.GetString(513418)
        Me.TextBox103.Size = New System.Drawing.Size(121, 21)
        Me.TextBox103.TabIndex = 456
        Me.TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox102
        '
        Me.TextBox102.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox102.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513442), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox102.ForeColor = System.Drawing.Color.Black
        Me.TextBox102.Location = New System.Drawing.Point(211, 718)
        Me.TextBox102.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox102.MaxLength = 20
        Me.TextBox102.Name = Global.Resources.StringTable.GetString(513486)
        Me.TextBox102.Size = New System.Drawing.Size(121, 21)
        Me.TextBox102.TabIndex = 455
        Me.TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox101
        '
        Me.TextBox101.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox101.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513510), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox101.ForeColor = System.Drawing.Color.Black
        Me.TextBox101.Location = New System.Drawing.Point(211, 693)
        Me.TextBox101.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox101.MaxLength = 20
        Me.TextBox101.Name = Global.Resources.StringTable.GetString(513554)
        Me.TextBox101.Size = New System.Drawing.Size(121, 21)
        Me.TextBox101.TabIndex = 454
        Me.TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox100
        '
        Me.TextBox100.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox100.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513578), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox100.ForeColor = System.Drawing.Color.Black
        Me.TextBox100.Location = New System.Drawing.Point(211, 668)
        Me.TextBox100.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox100.MaxLength = 20
        Me.TextBox100.Name = Global.Resources.StringTable.GetString(513622)
        Me.TextBox100.Size = New System.Drawing.Size(121, 21)
        Me.TextBox100.TabIndex = 453
        Me.TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox99
        '
        Me.TextBox99.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox99.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513646), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox99.ForeColor = System.Drawing.Color.Black
        Me.TextBox99.Location = New System.Drawing.Point(211, 643)
        Me.TextBox99.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox99.MaxLength = 20
        Me.TextBox99.Name = Global.Resources.StringTable.GetString(513690)
        Me.TextBox99.Size = New System.Drawing.Size(121, 21)
        Me.TextBox99.TabIndex = 452
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox98
        '
        Me.TextBox98.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox98.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513712), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox98.ForeColor = System.Drawing.Color.Black
        Me.TextBox98.Location = New System.Drawing.Point(211, 618)
        Me.TextBox98.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox98.MaxLength = 20
        Me.TextBox98.Name = Global.Resources.StringTable.GetString(513756)
        Me.TextBox98.Size = New System.Drawing.Size(121, 21)
        Me.TextBox98.TabIndex = 451
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox97
        '
        Me.TextBox97.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox97.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513778), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox97.ForeColor = System.Drawing.Color.Black
        Me.TextBox97.Location = New System.Drawing.Point(211, 593)
        Me.TextBox97.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox97.MaxLength = 20
        Me.TextBox97.Name = Global.Resources.StringTable.GetString(513822)
        Me.TextBox97.Size = New System.Drawing.Size(121, 21)
        Me.TextBox97.TabIndex = 450
        Me.TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox96
        '
        Me.TextBox96.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox96.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513844), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox96.ForeColor = System.Drawing.Color.Black
        Me.TextBox96.Location = New System.Drawing.Point(211, 568)
        Me.TextBox96.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox96.MaxLength = 20
        Me.TextBox96.Name = Global.Resources.StringTable.GetString(513888)
        Me.TextBox96.Size = New System.Drawing.Size(121, 21)
        Me.TextBox96.TabIndex = 449
        Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox95
        '
        Me.TextBox95.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox95.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513910), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox95.ForeColor = System.Drawing.Color.Black
        Me.TextBox95.Location = New System.Drawing.Point(72, 743)
        Me.TextBox95.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox95.MaxLength = 20
        Me.TextBox95.Name = Global.Resources.StringTable.GetString(513954)
        Me.TextBox95.Size = New System.Drawing.Size(121, 21)
        Me.TextBox95.TabIndex = 448
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox94
        '
        Me.TextBox94.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox94.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(513976), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox94.ForeColor = System.Drawing.Color.Black
        Me.TextBox94.Location = New System.Drawing.Point(72, 718)
        Me.TextBox94.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox94.MaxLength = 20
        Me.TextBox94.Name = Global.Resources.StringTable.GetString(514020)
        Me.TextBox94.Size = New System.Drawing.Size(121, 21)
        Me.TextBox94.TabIndex = 447
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox93
        '
        Me.TextBox93.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox93.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514042), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox93.ForeColor = System.Drawing.Color.Black
        Me.TextBox93.Location = New System.Drawing.Point(72, 693)
        Me.TextBox93.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox93.MaxLength = 20
        Me.TextBox93.Name = Global.Resources.StringTable.GetString(514086)
        Me.TextBox93.Size = New System.Drawing.Size(121, 21)
        Me.TextBox93.TabIndex = 446
        Me.TextBox93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox92.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514108), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox92.ForeColor = System.Drawing.Color.Black
        Me.TextBox92.Location = New System.Drawing.Point(72, 668)
        Me.TextBox92.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox92.MaxLength = 20
        Me.TextBox92.Name = Global.Resources.StringTable.GetString(514152)
        Me.TextBox92.Size = New System.Drawing.Size(121, 21)
        Me.TextBox92.TabIndex = 445
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox91
        '
        Me.TextBox91.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox91.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514174), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox91.ForeColor = System.Drawing.Color.Black
        Me.TextBox91.Location = New System.Drawing.Point(72, 643)
        Me.TextBox91.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox91.MaxLength = 20
        Me.TextBox91.Name = Global.Resources.StringTable.GetString(514218)
        Me.TextBox91.Size = New System.Drawing.Size(121, 21)
        Me.TextBox91.TabIndex = 444
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox90
        '
        Me.TextBox90.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox90.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514240), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox90.ForeColor = System.Drawing.Color.Black
        Me.TextBox90.Location = New System.Drawing.Point(72, 618)
        Me.TextBox90.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox90.MaxLength = 20
        Me.TextBox90.Name = Global.Resources.StringTable.GetString(514284)
        Me.TextBox90.Size = New System.Drawing.Size(121, 21)
        Me.TextBox90.TabIndex = 443
        Me.TextBox90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox89
        '
        Me.TextBox89.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox89.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514306), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox89.ForeColor = System.Drawing.Color.Black
        Me.TextBox89.Location = New System.Drawing.Point(72, 593)
        Me.TextBox89.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox89.MaxLength = 20
        Me.TextBox89.Name = Global.Resources.StringTable.GetString(514350)
        Me.TextBox89.Size = New System.Drawing.Size(121, 21)
        Me.TextBox89.TabIndex = 442
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox88
        '
        Me.TextBox88.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox88.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514372), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox88.ForeColor = System.Drawing.Color.Black
        Me.TextBox88.Location = New System.Drawing.Point(72, 568)
        Me.TextBox88.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox88.MaxLength = 20
        Me.TextBox88.Name = Global.Resources.StringTable.GetString(514416)
        Me.TextBox88.Size = New System.Drawing.Size(121, 21)
        Me.TextBox88.TabIndex = 441
        Me.TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox87
        '
        Me.TextBox87.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox87.Enabled = False
        Me.TextBox87.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514438), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox87.ForeColor = System.Drawing.Color.Black
        Me.TextBox87.Location = New System.Drawing.Point(633, 377)
        Me.TextBox87.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox87.MaxLength = 20
        Me.TextBox87.Name = Global.Resources.StringTable.GetString(514482)
        Me.TextBox87.Size = New System.Drawing.Size(160, 21)
        Me.TextBox87.TabIndex = 440
        Me.TextBox87.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox86.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514504), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox86.ForeColor = System.Drawing.Color.Black
        Me.TextBox86.Location = New System.Drawing.Point(490, 500)
        Me.TextBox86.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox86.MaxLength = 20
        Me.TextBox86.Name = Global.Resources.StringTable.GetString(514548)
        Me.TextBox86.Size = New System.Drawing.Size(121, 21)
        Me.TextBox86.TabIndex = 439
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox85
        '
        Me.TextBox85.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox85.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514570), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox85.ForeColor = System.Drawing.Color.Black
        Me.TextBox85.Location = New System.Drawing.Point(490, 475)
        Me.TextBox85.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox85.MaxLength = 20
        Me.TextBox85.Name = Global.Resources.StringTable.GetString(514614)
        Me.TextBox85.Size = New System.Drawing.Size(121, 21)
        Me.TextBox85.TabIndex = 438
        Me.TextBox85.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox84.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514636), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox84.ForeColor = System.Drawing.Color.Black
        Me.TextBox84.Location = New System.Drawing.Point(490, 450)
        Me.TextBox84.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox84.MaxLength = 20
        Me.TextBox84.Name = Global.Resources.StringTable.GetString(514680)
        Me.TextBox84.Size = New System.Drawing.Size(121, 21)
        Me.TextBox84.TabIndex = 437
        Me.TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox83.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514702), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox83.ForeColor = System.Drawing.Color.Black
        Me.TextBox83.Location = New System.Drawing.Point(490, 425)
        Me.TextBox83.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox83.MaxLength = 20
        Me.TextBox83.Name = Global.Resources.StringTable.GetString(514746)
        Me.TextBox83.Size = New System.Drawing.Size(121, 21)
        Me.TextBox83.TabIndex = 436
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox82
        '
        Me.TextBox82.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox82.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514768), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox82.ForeColor = System.Drawing.Color.Black
        Me.TextBox82.Location = New System.Drawing.Point(490, 400)
        Me.TextBox82.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox82.MaxLength = 20
        Me.TextBox82.Name = Global.Resources.StringTable.GetString(514812)
        Me.TextBox82.Size = New System.Drawing.Size(121, 21)
        Me.TextBox82.TabIndex = 435
        Me.TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox81
        '
        Me.TextBox81.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox81.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514834), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox81.ForeColor = System.Drawing.Color.Black
        Me.TextBox81.Location = New System.Drawing.Point(490, 375)
        Me.TextBox81.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox81.MaxLength = 20
        Me.TextBox81.Name = Global.Resources.StringTable.GetString(514878)
        Me.TextBox81.Size = New System.Drawing.Size(121, 21)
        Me.TextBox81.TabIndex = 434
        Me.TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox80
        '
        Me.TextBox80.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox80.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514900), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox80.ForeColor = System.Drawing.Color.Black
        Me.TextBox80.Location = New System.Drawing.Point(490, 350)
        Me.TextBox80.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox80.MaxLength = 20
        Me.TextBox80.Name = Global.Resources.StringTable.GetString(514944)
        Me.TextBox80.Size = New System.Drawing.Size(121, 21)
        Me.TextBox80.TabIndex = 433
        Me.TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox79
        '
        Me.TextBox79.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox79.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(514966), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox79.ForeColor = System.Drawing.Color.Black
        Me.TextBox79.Location = New System.Drawing.Point(350, 525)
        Me.TextBox79.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox79.MaxLength = 20
        Me.TextBox79.Name = Global.Resources.StringTable.GetString(515010)
        Me.TextBox79.Size = New System.Drawing.Size(121, 21)
        Me.TextBox79.TabIndex = 432
        Me.TextBox79.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox78.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515032), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox78.ForeColor = System.Drawing.Color.Black
        Me.TextBox78.Location = New System.Drawing.Point(350, 500)
        Me.TextBox78.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox78.MaxLength = 20
        Me.TextBox78.Name = Global.Resources.StringTable.GetString(515076)
        Me.TextBox78.Size = New System.Drawing.Size(121, 21)
        Me.TextBox78.TabIndex = 431
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox77
        '
        Me.TextBox77.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox77.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515098), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox77.ForeColor = System.Drawing.Color.Black
        Me.TextBox77.Location = New System.Drawing.Point(350, 475)
        Me.TextBox77.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox77.MaxLength = 20
        Me.TextBox77.Name = Global.Resources.StringTable.GetString(515142)
        Me.TextBox77.Size = New System.Drawing.Size(121, 21)
        Me.TextBox77.TabIndex = 430
        Me.TextBox77.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox76.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515164), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox76.ForeColor = System.Drawing.Color.Black
        Me.TextBox76.Location = New System.Drawing.Point(350, 450)
        Me.TextBox76.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox76.MaxLength = 20
        Me.TextBox76.Name = Global.Resources.StringTable.GetString(515208)
        Me.TextBox76.Size = New System.Drawing.Size(121, 21)
        Me.TextBox76.TabIndex = 429
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox75
        '
        Me.TextBox75.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox75.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515230), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox75.ForeColor = System.Drawing.Color.Black
        Me.TextBox75.Location = New System.Drawing.Point(350, 425)
        Me.TextBox75.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox75.MaxLength = 20
        Me.TextBox75.Name = Global.Resources.StringTable.GetString(515274)
        Me.TextBox75.Size = New System.Drawing.Size(121, 21)
        Me.TextBox75.TabIndex = 428
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox74
        '
        Me.TextBox74.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox74.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515296), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox74.ForeColor = System.Drawing.Color.Black
        Me.TextBox74.Location = New System.Drawing.Point(350, 400)
        Me.TextBox74.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox74.MaxLength = 20
        Me.TextBox74.Name = Global.Resources.StringTable.GetString(515340)
        Me.TextBox74.Size = New System.Drawing.Size(121, 21)
        Me.TextBox74.TabIndex = 427
        Me.TextBox74.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox73.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515362), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox73.ForeColor = System.Drawing.Color.Black
        Me.TextBox73.Location = New System.Drawing.Point(350, 375)
        Me.TextBox73.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox73.MaxLength = 20
        Me.TextBox73.Name = Global.Resources.StringTable.GetString(515406)
        Me.TextBox73.Size = New System.Drawing.Size(121, 21)
        Me.TextBox73.TabIndex = 426
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox72
        '
        Me.TextBox72.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox72.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515428), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox72.ForeColor = System.Drawing.Color.Black
        Me.TextBox72.Location = New System.Drawing.Point(350, 350)
        Me.TextBox72.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox72.MaxLength = 20
        Me.TextBox72.Name = Global.Resources.StringTable.GetString(515472)
        Me.TextBox72.Size = New System.Drawing.Size(121, 21)
        Me.TextBox72.TabIndex = 425
        Me.TextBox72.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox71
        '
        Me.TextBox71.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox71.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515494), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox71.ForeColor = System.Drawing.Color.Black
        Me.TextBox71.Location = New System.Drawing.Point(211, 525)
        Me.TextBox71.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox71.MaxLength = 20
        Me.TextBox71.Name = Global.Resources.StringTable.GetString(515538)
        Me.TextBox71.Size = New System.Drawing.Size(121, 21)
        Me.TextBox71.TabIndex = 424
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox70.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515560), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox70.ForeColor = System.Drawing.Color.Black
        Me.TextBox70.Location = New System.Drawing.Point(211, 500)
        Me.TextBox70.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox70.MaxLength = 20
        Me.TextBox70.Name = Global.Resources.StringTable.GetString(515604)
        Me.TextBox70.Size = New System.Drawing.Size(121, 21)
        Me.TextBox70.TabIndex = 423
        Me.TextBox70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox69.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox69.ForeColor = System.Drawing.Color.Black
        Me.TextBox69.Location = New System.Drawing.Point(211, 475)
        Me.TextBox69.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox69.MaxLength = 20
        Me.TextBox69.Name = Global.Resources.StringTable.GetString(515670)
        Me.TextBox69.Size = New System.Drawing.Size(121, 21)
        Me.TextBox69.TabIndex = 422
        Me.TextBox69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox68.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515692), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox68.ForeColor = System.Drawing.Color.Black
        Me.TextBox68.Location = New System.Drawing.Point(211, 450)
        Me.TextBox68.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox68.MaxLength = 20
        Me.TextBox68.Name = Global.Resources.StringTable.GetString(515736)
        Me.TextBox68.Size = New System.Drawing.Size(121, 21)
        Me.TextBox68.TabIndex = 421
        Me.TextBox68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox67.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515758), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox67.ForeColor = System.Drawing.Color.Black
        Me.TextBox67.Location = New System.Drawing.Point(211, 426)
        Me.TextBox67.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox67.MaxLength = 20
        Me.TextBox67.Name = Global.Resources.StringTable.GetString(515802)
        Me.TextBox67.Size = New System.Drawing.Size(121, 21)
        Me.TextBox67.TabIndex = 420
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox66
        '
        Me.TextBox66.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox66.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515824), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox66.ForeColor = System.Drawing.Color.Black
        Me.TextBox66.Location = New System.Drawing.Point(211, 400)
        Me.TextBox66.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox66.MaxLength = 20
        Me.TextBox66.Name = Global.Resources.StringTable.GetString(515868)
        Me.TextBox66.Size = New System.Drawing.Size(121, 21)
        Me.TextBox66.TabIndex = 419
        Me.TextBox66.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox65
        '
        Me.TextBox65.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox65.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515890), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox65.ForeColor = System.Drawing.Color.Black
        Me.TextBox65.Location = New System.Drawing.Point(211, 375)
        Me.TextBox65.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox65.MaxLength = 20
        Me.TextBox65.Name = Global.Resources.StringTable.GetString(515934)
        Me.TextBox65.Size = New System.Drawing.Size(121, 21)
        Me.TextBox65.TabIndex = 418
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox64.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(515956), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox64.ForeColor = System.Drawing.Color.Black
        Me.TextBox64.Location = New System.Drawing.Point(211, 350)
        Me.TextBox64.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox64.MaxLength = 20
        Me.TextBox64.Name = Global.Resources.StringTable.GetString(516000)
        Me.TextBox64.Size = New System.Drawing.Size(121, 21)
        Me.TextBox64.TabIndex = 417
        Me.TextBox64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox63
        '
        Me.TextBox63.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox63.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(516022), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox63.ForeColor = System.Drawing.Color.Black
        Me.TextBox63.Location = New System.Drawing.Point(72, 525)
        Me.TextBox63.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox63.MaxLength = 20
        Me.TextBox63.Name = Global.Resources.StringTable.GetString(516066)
        Me.TextBox63.Size = New System.Drawing.Size(121, 21)
        Me.TextBox63.TabIndex = 416
        Me.TextBox63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox62
        '
        Me.TextBox62.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox62.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(516088), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox62.ForeColor = System.Drawing.Color.Black
        Me.TextBox62.Location = New System.Drawing.Point(72, 500)
        Me.TextBox62.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox62.MaxLength = 20
        Me.TextBox62.Name = Global.Resources.StringTable.GetString(516132)
        Me.TextBox62.Size = New System.Drawing.Size(121, 21)
        Me.TextBox62.TabIndex = 415
        Me.TextBox62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox61.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(516154), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox61.ForeColor = System.Drawing.Color.Black
        Me.TextBox61.Location = New System.Drawing.Point(72, 475)
        Me.TextBox61.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox61.MaxLength = 20
        Me.TextBox61.Name = Global.Resources.StringTable.GetString(516198)
        Me.TextBox61.Size = New System.Drawing.Size(121, 21)
        Me.TextBox61.TabIndex = 414
        Me.TextBox61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox60
        '
        Me.TextBox60.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox60.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(516220), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox60.ForeColor = System.Drawing.Color.Black
        Me.TextBox60.Location = New System.Drawing.Point(72, 450)
        Me.TextBox60.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox60.MaxLength = 20
        Me.TextBox60.Name = Global.Resources.StringTable.GetString(516264)
        Me.TextBox60.Size = New System.Drawing.Size(121, 21)
        Me.TextBox60.TabIndex = 413
        Me.TextBox60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox59
        '
        Me.TextBox59.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox59.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(516286), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox59.ForeColor = System.Drawing.Color.Black
        Me.TextBox59.Location = New System.Drawing.Point(72, 425)
        Me.TextBox59.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox59.MaxLength = 20
        Me.TextBox59.Name = Global.Resources.StringTable.GetString(516330)
        Me.TextBox59.Size = New System.Drawing.Size(121, 21)
        Me.TextBox59.TabIndex = 412
        Me.TextBox59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox58
        '
        Me.TextBox58.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox58.Font = New System.Drawing.Font(Global.Resources.StringTable.GetString(516352), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox58.ForeColor = System.Drawing.Color.Black
        Me.TextBox58.Location = New System.Drawing.Point(72, 400)
    End Sub

End Class
