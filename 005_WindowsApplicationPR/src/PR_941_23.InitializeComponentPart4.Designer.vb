Partial Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'TextBox137
        '
        Me.TextBox137.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox136
        '
        Me.TextBox136.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox136.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571426), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox136.ForeColor = System.Drawing.Color.Black
        Me.TextBox136.Location = New System.Drawing.Point(350, 780)
        Me.TextBox136.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox136.MaxLength = 20
        Me.TextBox136.Name = StringStore.StringTable.GetString(571470)
        Me.TextBox136.Size = New System.Drawing.Size(121, 21)
        Me.TextBox136.TabIndex = 489
        Me.TextBox136.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox135
        '
        Me.TextBox135.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox135.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571494), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox135.ForeColor = System.Drawing.Color.Black
        Me.TextBox135.Location = New System.Drawing.Point(211, 955)
        Me.TextBox135.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox135.MaxLength = 20
        Me.TextBox135.Name = StringStore.StringTable.GetString(571538)
        Me.TextBox135.Size = New System.Drawing.Size(121, 21)
        Me.TextBox135.TabIndex = 488
        Me.TextBox135.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox134
        '
        Me.TextBox134.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox134.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571562), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox134.ForeColor = System.Drawing.Color.Black
        Me.TextBox134.Location = New System.Drawing.Point(211, 930)
        Me.TextBox134.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox134.MaxLength = 20
        Me.TextBox134.Name = StringStore.StringTable.GetString(571606)
        Me.TextBox134.Size = New System.Drawing.Size(121, 21)
        Me.TextBox134.TabIndex = 487
        Me.TextBox134.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox133
        '
        Me.TextBox133.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox133.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571630), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox133.ForeColor = System.Drawing.Color.Black
        Me.TextBox133.Location = New System.Drawing.Point(211, 905)
        Me.TextBox133.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox133.MaxLength = 20
        Me.TextBox133.Name = StringStore.StringTable.GetString(571674)
        Me.TextBox133.Size = New System.Drawing.Size(121, 21)
        Me.TextBox133.TabIndex = 486
        Me.TextBox133.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox132
        '
        Me.TextBox132.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox132.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571698), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox132.ForeColor = System.Drawing.Color.Black
        Me.TextBox132.Location = New System.Drawing.Point(211, 880)
        Me.TextBox132.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox132.MaxLength = 20
        Me.TextBox132.Name = StringStore.StringTable.GetString(571742)
        Me.TextBox132.Size = New System.Drawing.Size(121, 21)
        Me.TextBox132.TabIndex = 485
        Me.TextBox132.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox131
        '
        Me.TextBox131.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox131.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571766), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox131.ForeColor = System.Drawing.Color.Black
        Me.TextBox131.Location = New System.Drawing.Point(211, 855)
        Me.TextBox131.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox131.MaxLength = 20
        Me.TextBox131.Name = StringStore.StringTable.GetString(571810)
        Me.TextBox131.Size = New System.Drawing.Size(121, 21)
        Me.TextBox131.TabIndex = 484
        Me.TextBox131.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox130
        '
        Me.TextBox130.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox130.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571834), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox130.ForeColor = System.Drawing.Color.Black
        Me.TextBox130.Location = New System.Drawing.Point(211, 830)
        Me.TextBox130.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox130.MaxLength = 20
        Me.TextBox130.Name = StringStore.StringTable.GetString(571878)
        Me.TextBox130.Size = New System.Drawing.Size(121, 21)
        Me.TextBox130.TabIndex = 483
        Me.TextBox130.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox129
        '
        Me.TextBox129.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox129.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571902), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox129.ForeColor = System.Drawing.Color.Black
        Me.TextBox129.Location = New System.Drawing.Point(211, 805)
        Me.TextBox129.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox129.MaxLength = 20
        Me.TextBox129.Name = StringStore.StringTable.GetString(571946)
        Me.TextBox129.Size = New System.Drawing.Size(121, 21)
        Me.TextBox129.TabIndex = 482
        Me.TextBox129.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox128
        '
        Me.TextBox128.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox128.Font = New System.Drawing.Font(StringStore.StringTable.GetString(571970), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox128.ForeColor = System.Drawing.Color.Black
        Me.TextBox128.Location = New System.Drawing.Point(211, 780)
        Me.TextBox128.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox128.MaxLength = 20
        Me.TextBox128.Name = StringStore.StringTable.GetString(572014)
        Me.TextBox128.Size = New System.Drawing.Size(121, 21)
        Me.TextBox128.TabIndex = 481
        Me.TextBox128.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox127
        '
        Me.TextBox127.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox127.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572038), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox127.ForeColor = System.Drawing.Color.Black
        Me.TextBox127.Location = New System.Drawing.Point(72, 955)
        Me.TextBox127.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox127.MaxLength = 20
        Me.TextBox127.Name = StringStore.StringTable.GetString(572082)
        Me.TextBox127.Size = New System.Drawing.Size(121, 21)
        Me.TextBox127.TabIndex = 480
        Me.TextBox127.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox126
        '
        Me.TextBox126.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox126.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572106), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox126.ForeColor = System.Drawing.Color.Black
        Me.TextBox126.Location = New System.Drawing.Point(72, 930)
        Me.TextBox126.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox126.MaxLength = 20
        Me.TextBox126.Name = StringStore.StringTable.GetString(572150)
        Me.TextBox126.Size = New System.Drawing.Size(121, 21)
        Me.TextBox126.TabIndex = 479
        Me.TextBox126.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox125
        '
        Me.TextBox125.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox125.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572174), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox125.ForeColor = System.Drawing.Color.Black
        Me.TextBox125.Location = New System.Drawing.Point(72, 905)
        Me.TextBox125.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox125.MaxLength = 20
        Me.TextBox125.Name = StringStore.StringTable.GetString(572218)
        Me.TextBox125.Size = New System.Drawing.Size(121, 21)
        Me.TextBox125.TabIndex = 478
        Me.TextBox125.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox124
        '
        Me.TextBox124.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox124.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572242), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox124.ForeColor = System.Drawing.Color.Black
        Me.TextBox124.Location = New System.Drawing.Point(72, 880)
        Me.TextBox124.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox124.MaxLength = 20
        Me.TextBox124.Name = StringStore.StringTable.GetString(572286)
        Me.TextBox124.Size = New System.Drawing.Size(121, 21)
        Me.TextBox124.TabIndex = 477
        Me.TextBox124.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox123
        '
        Me.TextBox123.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox123.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572310), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox123.ForeColor = System.Drawing.Color.Black
        Me.TextBox123.Location = New System.Drawing.Point(72, 855)
        Me.TextBox123.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox123.MaxLength = 20
        Me.TextBox123.Name = StringStore.StringTable.GetString(572354)
        Me.TextBox123.Size = New System.Drawing.Size(121, 21)
        Me.TextBox123.TabIndex = 476
        Me.TextBox123.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox122
        '
        Me.TextBox122.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox122.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572378), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox122.ForeColor = System.Drawing.Color.Black
        Me.TextBox122.Location = New System.Drawing.Point(72, 830)
        Me.TextBox122.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox122.MaxLength = 20
        Me.TextBox122.Name = StringStore.StringTable.GetString(572422)
        Me.TextBox122.Size = New System.Drawing.Size(121, 21)
        Me.TextBox122.TabIndex = 475
        Me.TextBox122.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox121
        '
        Me.TextBox121.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox121.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572446), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox121.ForeColor = System.Drawing.Color.Black
        Me.TextBox121.Location = New System.Drawing.Point(72, 805)
        Me.TextBox121.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox121.MaxLength = 20
        Me.TextBox121.Name = StringStore.StringTable.GetString(572490)
        Me.TextBox121.Size = New System.Drawing.Size(121, 21)
        Me.TextBox121.TabIndex = 474
        Me.TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox120
        '
        Me.TextBox120.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox120.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572514), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox120.ForeColor = System.Drawing.Color.Black
        Me.TextBox120.Location = New System.Drawing.Point(72, 780)
        Me.TextBox120.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox120.MaxLength = 20
        Me.TextBox120.Name = StringStore.StringTable.GetString(572558)
        Me.TextBox120.Size = New System.Drawing.Size(121, 21)
        Me.TextBox120.TabIndex = 473
        Me.TextBox120.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox119
        '
        Me.TextBox119.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox119.Enabled = False
        Me.TextBox119.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572582), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox119.ForeColor = System.Drawing.Color.Black
        Me.TextBox119.Location = New System.Drawing.Point(633, 593)
        Me.TextBox119.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox119.MaxLength = 20
        Me.TextBox119.Name = StringStore.StringTable.GetString(572626)
        Me.TextBox119.Size = New System.Drawing.Size(160, 21)
        Me.TextBox119.TabIndex = 472
        Me.TextBox119.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox118
        '
        Me.TextBox118.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox118.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572650), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox118.ForeColor = System.Drawing.Color.Black
        Me.TextBox118.Location = New System.Drawing.Point(490, 718)
        Me.TextBox118.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox118.MaxLength = 20
        Me.TextBox118.Name = StringStore.StringTable.GetString(572694)
        Me.TextBox118.Size = New System.Drawing.Size(121, 21)
        Me.TextBox118.TabIndex = 471
        Me.TextBox118.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox117
        '
        Me.TextBox117.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox117.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572718), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox117.ForeColor = System.Drawing.Color.Black
        Me.TextBox117.Location = New System.Drawing.Point(490, 693)
        Me.TextBox117.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox117.MaxLength = 20
        Me.TextBox117.Name = StringStore.StringTable.GetString(572762)
        Me.TextBox117.Size = New System.Drawing.Size(121, 21)
        Me.TextBox117.TabIndex = 470
        Me.TextBox117.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox116
        '
        Me.TextBox116.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox116.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572786), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox116.ForeColor = System.Drawing.Color.Black
        Me.TextBox116.Location = New System.Drawing.Point(490, 668)
        Me.TextBox116.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox116.MaxLength = 20
        Me.TextBox116.Name = StringStore.StringTable.GetString(572830)
        Me.TextBox116.Size = New System.Drawing.Size(121, 21)
        Me.TextBox116.TabIndex = 469
        Me.TextBox116.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox115
        '
        Me.TextBox115.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox115.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572854), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox115.ForeColor = System.Drawing.Color.Black
        Me.TextBox115.Location = New System.Drawing.Point(490, 643)
        Me.TextBox115.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox115.MaxLength = 20
        Me.TextBox115.Name = StringStore.StringTable.GetString(572898)
        Me.TextBox115.Size = New System.Drawing.Size(121, 21)
        Me.TextBox115.TabIndex = 468
        Me.TextBox115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox114
        '
        Me.TextBox114.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox114.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572922), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox114.ForeColor = System.Drawing.Color.Black
        Me.TextBox114.Location = New System.Drawing.Point(490, 618)
        Me.TextBox114.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox114.MaxLength = 20
        Me.TextBox114.Name = StringStore.StringTable.GetString(572966)
        Me.TextBox114.Size = New System.Drawing.Size(121, 21)
        Me.TextBox114.TabIndex = 467
        Me.TextBox114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox113
        '
        Me.TextBox113.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox113.Font = New System.Drawing.Font(StringStore.StringTable.GetString(572990), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox113.ForeColor = System.Drawing.Color.Black
        Me.TextBox113.Location = New System.Drawing.Point(490, 593)
        Me.TextBox113.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox113.MaxLength = 20
        Me.TextBox113.Name = StringStore.StringTable.GetString(573034)
        Me.TextBox113.Size = New System.Drawing.Size(121, 21)
        Me.TextBox113.TabIndex = 466
        Me.TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox112
        '
        Me.TextBox112.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox112.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573058), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox112.ForeColor = System.Drawing.Color.Black
        Me.TextBox112.Location = New System.Drawing.Point(490, 568)
        Me.TextBox112.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox112.MaxLength = 20
        Me.TextBox112.Name = StringStore.StringTable.GetString(573102)
        Me.TextBox112.Size = New System.Drawing.Size(121, 21)
        Me.TextBox112.TabIndex = 465
        Me.TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox111
        '
        Me.TextBox111.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox111.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573126), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox111.ForeColor = System.Drawing.Color.Black
        Me.TextBox111.Location = New System.Drawing.Point(350, 743)
        Me.TextBox111.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox111.MaxLength = 20
        Me.TextBox111.Name = StringStore.StringTable.GetString(573170)
        Me.TextBox111.Size = New System.Drawing.Size(121, 21)
        Me.TextBox111.TabIndex = 464
        Me.TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox110
        '
        Me.TextBox110.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox110.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573194), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox110.ForeColor = System.Drawing.Color.Black
        Me.TextBox110.Location = New System.Drawing.Point(350, 718)
        Me.TextBox110.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox110.MaxLength = 20
        Me.TextBox110.Name = StringStore.StringTable.GetString(573238)
        Me.TextBox110.Size = New System.Drawing.Size(121, 21)
        Me.TextBox110.TabIndex = 463
        Me.TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox109
        '
        Me.TextBox109.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox109.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573262), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox109.ForeColor = System.Drawing.Color.Black
        Me.TextBox109.Location = New System.Drawing.Point(350, 693)
        Me.TextBox109.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox109.MaxLength = 20
        Me.TextBox109.Name = StringStore.StringTable.GetString(573306)
        Me.TextBox109.Size = New System.Drawing.Size(121, 21)
        Me.TextBox109.TabIndex = 462
        Me.TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox108
        '
        Me.TextBox108.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox108.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573330), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox108.ForeColor = System.Drawing.Color.Black
        Me.TextBox108.Location = New System.Drawing.Point(350, 668)
        Me.TextBox108.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox108.MaxLength = 20
        Me.TextBox108.Name = StringStore.StringTable.GetString(573374)
        Me.TextBox108.Size = New System.Drawing.Size(121, 21)
        Me.TextBox108.TabIndex = 461
        Me.TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox107
        '
        Me.TextBox107.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox107.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573398), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox107.ForeColor = System.Drawing.Color.Black
        Me.TextBox107.Location = New System.Drawing.Point(350, 643)
        Me.TextBox107.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox107.MaxLength = 20
        Me.TextBox107.Name = StringStore.StringTable.GetString(573442)
        Me.TextBox107.Size = New System.Drawing.Size(121, 21)
        Me.TextBox107.TabIndex = 460
        Me.TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox106
        '
        Me.TextBox106.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox106.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573466), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox106.ForeColor = System.Drawing.Color.Black
        Me.TextBox106.Location = New System.Drawing.Point(350, 618)
        Me.TextBox106.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox106.MaxLength = 20
        Me.TextBox106.Name = StringStore.StringTable.GetString(573510)
        Me.TextBox106.Size = New System.Drawing.Size(121, 21)
        Me.TextBox106.TabIndex = 459
        Me.TextBox106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox105
        '
        Me.TextBox105.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox105.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573534), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox105.ForeColor = System.Drawing.Color.Black
        Me.TextBox105.Location = New System.Drawing.Point(350, 593)
        Me.TextBox105.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox105.MaxLength = 20
        Me.TextBox105.Name = StringStore.StringTable.GetString(573578)
        Me.TextBox105.Size = New System.Drawing.Size(121, 21)
        Me.TextBox105.TabIndex = 458
        Me.TextBox105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox104
        '
        Me.TextBox104.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox104.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573602), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox104.ForeColor = System.Drawing.Color.Black
        Me.TextBox104.Location = New System.Drawing.Point(350, 568)
        Me.TextBox104.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox104.MaxLength = 20
        Me.TextBox104.Name = StringStore.StringTable.GetString(573646)
        Me.TextBox104.Size = New System.Drawing.Size(121, 21)
        Me.TextBox104.TabIndex = 457
        Me.TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox103
        '
        Me.TextBox103.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox103.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573670), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox103.ForeColor = System.Drawing.Color.Black
        Me.TextBox103.Location = New System.Drawing.Point(211, 743)
        Me.TextBox103.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox103.MaxLength = 20
        Me.TextBox103.Name = StringStore.StringTable.GetString(573714)
        Me.TextBox103.Size = New System.Drawing.Size(121, 21)
        Me.TextBox103.TabIndex = 456
        Me.TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox102
        '
        Me.TextBox102.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox102.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573738), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox102.ForeColor = System.Drawing.Color.Black
        Me.TextBox102.Location = New System.Drawing.Point(211, 718)
        Me.TextBox102.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox102.MaxLength = 20
        Me.TextBox102.Name = StringStore.StringTable.GetString(573782)
        Me.TextBox102.Size = New System.Drawing.Size(121, 21)
        Me.TextBox102.TabIndex = 455
        Me.TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox101
        '
        Me.TextBox101.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox101.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573806), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox101.ForeColor = System.Drawing.Color.Black
        Me.TextBox101.Location = New System.Drawing.Point(211, 693)
        Me.TextBox101.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox101.MaxLength = 20
        Me.TextBox101.Name = StringStore.StringTable.GetString(573850)
        Me.TextBox101.Size = New System.Drawing.Size(121, 21)
        Me.TextBox101.TabIndex = 454
        Me.TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox100
        '
        Me.TextBox100.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox100.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573874), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox100.ForeColor = System.Drawing.Color.Black
        Me.TextBox100.Location = New System.Drawing.Point(211, 668)
        Me.TextBox100.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox100.MaxLength = 20
        Me.TextBox100.Name = StringStore.StringTable.GetString(573918)
        Me.TextBox100.Size = New System.Drawing.Size(121, 21)
        Me.TextBox100.TabIndex = 453
        Me.TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox99
        '
        Me.TextBox99.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox99.Font = New System.Drawing.Font(StringStore.StringTable.GetString(573942), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox99.ForeColor = System.Drawing.Color.Black
        Me.TextBox99.Location = New System.Drawing.Point(211, 643)
        Me.TextBox99.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox99.MaxLength = 20
        Me.TextBox99.Name = StringStore.StringTable.GetString(573986)
        Me.TextBox99.Size = New System.Drawing.Size(121, 21)
        Me.TextBox99.TabIndex = 452
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox98
        '
        Me.TextBox98.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox98.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574008), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox98.ForeColor = System.Drawing.Color.Black
        Me.TextBox98.Location = New System.Drawing.Point(211, 618)
        Me.TextBox98.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox98.MaxLength = 20
        Me.TextBox98.Name = StringStore.StringTable.GetString(574052)
        Me.TextBox98.Size = New System.Drawing.Size(121, 21)
        Me.TextBox98.TabIndex = 451
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox97
        '
        Me.TextBox97.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox97.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574074), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox97.ForeColor = System.Drawing.Color.Black
        Me.TextBox97.Location = New System.Drawing.Point(211, 593)
        Me.TextBox97.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox97.MaxLength = 20
        Me.TextBox97.Name = StringStore.StringTable.GetString(574118)
        Me.TextBox97.Size = New System.Drawing.Size(121, 21)
        Me.TextBox97.TabIndex = 450
        Me.TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox96
        '
        Me.TextBox96.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox96.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574140), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox96.ForeColor = System.Drawing.Color.Black
        Me.TextBox96.Location = New System.Drawing.Point(211, 568)
        Me.TextBox96.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox96.MaxLength = 20
        Me.TextBox96.Name = StringStore.StringTable.GetString(574184)
        Me.TextBox96.Size = New System.Drawing.Size(121, 21)
        Me.TextBox96.TabIndex = 449
        Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox95
        '
        Me.TextBox95.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox95.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574206), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox95.ForeColor = System.Drawing.Color.Black
        Me.TextBox95.Location = New System.Drawing.Point(72, 743)
        Me.TextBox95.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox95.MaxLength = 20
        Me.TextBox95.Name = StringStore.StringTable.GetString(574250)
        Me.TextBox95.Size = New System.Drawing.Size(121, 21)
        Me.TextBox95.TabIndex = 448
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox94
        '
        Me.TextBox94.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox94.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574272), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox94.ForeColor = System.Drawing.Color.Black
        Me.TextBox94.Location = New System.Drawing.Point(72, 718)
        Me.TextBox94.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox94.MaxLength = 20
        Me.TextBox94.Name = StringStore.StringTable.GetString(574316)
        Me.TextBox94.Size = New System.Drawing.Size(121, 21)
        Me.TextBox94.TabIndex = 447
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox93
        '
        Me.TextBox93.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox93.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574338), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox93.ForeColor = System.Drawing.Color.Black
        Me.TextBox93.Location = New System.Drawing.Point(72, 693)
        Me.TextBox93.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox93.MaxLength = 20
        Me.TextBox93.Name = StringStore.StringTable.GetString(574382)
        Me.TextBox93.Size = New System.Drawing.Size(121, 21)
        Me.TextBox93.TabIndex = 446
        Me.TextBox93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox92.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574404), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox92.ForeColor = System.Drawing.Color.Black
        Me.TextBox92.Location = New System.Drawing.Point(72, 668)
        Me.TextBox92.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox92.MaxLength = 20
        Me.TextBox92.Name = StringStore.StringTable.GetString(574448)
        Me.TextBox92.Size = New System.Drawing.Size(121, 21)
        Me.TextBox92.TabIndex = 445
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox91
        '
        Me.TextBox91.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox91.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574470), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox91.ForeColor = System.Drawing.Color.Black
        Me.TextBox91.Location = New System.Drawing.Point(72, 643)
        Me.TextBox91.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox91.MaxLength = 20
        Me.TextBox91.Name = StringStore.StringTable.GetString(574514)
        Me.TextBox91.Size = New System.Drawing.Size(121, 21)
        Me.TextBox91.TabIndex = 444
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox90
        '
        Me.TextBox90.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox90.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574536), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox90.ForeColor = System.Drawing.Color.Black
        Me.TextBox90.Location = New System.Drawing.Point(72, 618)
        Me.TextBox90.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox90.MaxLength = 20
        Me.TextBox90.Name = StringStore.StringTable.GetString(574580)
        Me.TextBox90.Size = New System.Drawing.Size(121, 21)
        Me.TextBox90.TabIndex = 443
        Me.TextBox90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox89
        '
        Me.TextBox89.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox89.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574602), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox89.ForeColor = System.Drawing.Color.Black
        Me.TextBox89.Location = New System.Drawing.Point(72, 593)
        Me.TextBox89.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox89.MaxLength = 20
        Me.TextBox89.Name = StringStore.StringTable.GetString(574646)
        Me.TextBox89.Size = New System.Drawing.Size(121, 21)
        Me.TextBox89.TabIndex = 442
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox88
        '
        Me.TextBox88.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox88.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574668), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox88.ForeColor = System.Drawing.Color.Black
        Me.TextBox88.Location = New System.Drawing.Point(72, 568)
        Me.TextBox88.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox88.MaxLength = 20
        Me.TextBox88.Name = StringStore.StringTable.GetString(574712)
        Me.TextBox88.Size = New System.Drawing.Size(121, 21)
        Me.TextBox88.TabIndex = 441
        Me.TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox87
        '
        Me.TextBox87.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox87.Enabled = False
        Me.TextBox87.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574734), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox87.ForeColor = System.Drawing.Color.Black
        Me.TextBox87.Location = New System.Drawing.Point(633, 377)
        Me.TextBox87.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox87.MaxLength = 20
        Me.TextBox87.Name = StringStore.StringTable.GetString(574778)
        Me.TextBox87.Size = New System.Drawing.Size(160, 21)
        Me.TextBox87.TabIndex = 440
        Me.TextBox87.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox86.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574800), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox86.ForeColor = System.Drawing.Color.Black
        Me.TextBox86.Location = New System.Drawing.Point(490, 500)
        Me.TextBox86.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox86.MaxLength = 20
        Me.TextBox86.Name = StringStore.StringTable.GetString(574844)
        Me.TextBox86.Size = New System.Drawing.Size(121, 21)
        Me.TextBox86.TabIndex = 439
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox85
        '
        Me.TextBox85.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox85.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574866), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox85.ForeColor = System.Drawing.Color.Black
        Me.TextBox85.Location = New System.Drawing.Point(490, 475)
        Me.TextBox85.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox85.MaxLength = 20
        Me.TextBox85.Name = StringStore.StringTable.GetString(574910)
        Me.TextBox85.Size = New System.Drawing.Size(121, 21)
        Me.TextBox85.TabIndex = 438
        Me.TextBox85.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox84.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574932), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox84.ForeColor = System.Drawing.Color.Black
        Me.TextBox84.Location = New System.Drawing.Point(490, 450)
        Me.TextBox84.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox84.MaxLength = 20
        Me.TextBox84.Name = StringStore.StringTable.GetString(574976)
        Me.TextBox84.Size = New System.Drawing.Size(121, 21)
        Me.TextBox84.TabIndex = 437
        Me.TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox83.Font = New System.Drawing.Font(StringStore.StringTable.GetString(574998), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox83.ForeColor = System.Drawing.Color.Black
        Me.TextBox83.Location = New System.Drawing.Point(490, 425)
        Me.TextBox83.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox83.MaxLength = 20
        Me.TextBox83.Name = StringStore.StringTable.GetString(575042)
        Me.TextBox83.Size = New System.Drawing.Size(121, 21)
        Me.TextBox83.TabIndex = 436
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox82
        '
        Me.TextBox82.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox82.Font = New System.Drawing.Font(StringStore.StringTable.GetString(575064), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox82.ForeColor = System.Drawing.Color.Black
        Me.TextBox82.Location = New System.Drawing.Point(490, 400)
        Me.TextBox82.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox82.MaxLength = 20
        Me.TextBox82.Name = StringStore.StringTable.GetString(575108)
        Me.TextBox82.Size = New System.Drawing.Size(121, 21)
        Me.TextBox82.TabIndex = 435
        Me.TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox81
        '
        Me.TextBox81.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox81.Font = New System.Drawing.Font(StringStore.StringTable.GetString(575130), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox81.ForeColor = System.Drawing.Color.Black
        Me.TextBox81.Location = New System.Drawing.Point(490, 375)
        Me.TextBox81.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox81.MaxLength = 20
        Me.TextBox81.Name = StringStore.StringTable.GetString(575174)
        Me.TextBox81.Size = New System.Drawing.Size(121, 21)
        Me.TextBox81.TabIndex = 434
        Me.TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox80
        '
        Me.TextBox80.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox80.Font = New System.Drawing.Font(StringStore.StringTable.GetString(575196), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox80.ForeColor = System.Drawing.Color.Black
        Me.TextBox80.Location = New System.Drawing.Point(490, 350)
        Me.TextBox80.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox80.MaxLength = 20
        Me.TextBox80.Name = StringStore.StringTable.GetString(575240)
        Me.TextBox80.Size = New System.Drawing.Size(121, 21)
        Me.TextBox80.TabIndex = 433
        Me.TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox79
        '
        Me.TextBox79.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox79.Font = New System.Drawing.Font(StringStore.StringTable.GetString(575262), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox79.ForeColor = System.Drawing.Color.Black
        Me.TextBox79.Location = New System.Drawing.Point(350, 525)
        Me.TextBox79.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox79.MaxLength = 20
        Me.TextBox79.Name = StringStore.StringTable.GetString(575306)
        Me.TextBox79.Size = New System.Drawing.Size(121, 21)
        Me.TextBox79.TabIndex = 432
        Me.TextBox79.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox78.Font = New System.Drawing.Font(StringStore.StringTable.GetString(575328), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox78.ForeColor = System.Drawing.Color.Black
        Me.TextBox78.Location = New System.Drawing.Point(350, 500)
        Me.TextBox78.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox78.MaxLength = 20
        Me.TextBox78.Name = StringStore.StringTable.GetString(575372)
        Me.TextBox78.Size = New System.Drawing.Size(121, 21)
        Me.TextBox78.TabIndex = 431
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox77
        '
        Me.TextBox77.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox77.Font = New System.Drawing.Font(StringStore.StringTable.GetString(575394), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox77.ForeColor = System.Drawing.Color.Black
        Me.TextBox77.Location = New System.Drawing.Point(350, 475)
        Me.TextBox77.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox77.MaxLength = 20
        Me.TextBox77.Name = StringStore.StringTable.GetString(575438)
        Me.TextBox77.Size = New System.Drawing.Size(121, 21)
        Me.TextBox77.TabIndex = 430
        Me.TextBox77.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox76.Font = New System.Drawing.Font(StringStore.StringTable.GetString(575460), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox76.ForeColor = System.Drawing.Color.Black
        Me.TextBox76.Location = New System.Drawing.Point(350, 450)
    End Sub

End Class
