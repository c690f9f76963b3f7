Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        TextBox137.Location = New System.Drawing.Point(350, 805)
        TextBox137.Margin = New System.Windows.Forms.Padding(4)
        TextBox137.MaxLength = 20
        TextBox137.Name = "TextBox137"
        TextBox137.Size = New System.Drawing.Size(121, 21)
        TextBox137.TabIndex = 490
        TextBox137.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox136
        '
        TextBox136.BackColor = System.Drawing.SystemColors.Info
        TextBox136.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox136.ForeColor = System.Drawing.Color.Black
        TextBox136.Location = New System.Drawing.Point(350, 780)
        TextBox136.Margin = New System.Windows.Forms.Padding(4)
        TextBox136.MaxLength = 20
        TextBox136.Name = "TextBox136"
        TextBox136.Size = New System.Drawing.Size(121, 21)
        TextBox136.TabIndex = 489
        TextBox136.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox135
        '
        TextBox135.BackColor = System.Drawing.SystemColors.Info
        TextBox135.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox135.ForeColor = System.Drawing.Color.Black
        TextBox135.Location = New System.Drawing.Point(211, 955)
        TextBox135.Margin = New System.Windows.Forms.Padding(4)
        TextBox135.MaxLength = 20
        TextBox135.Name = "TextBox135"
        TextBox135.Size = New System.Drawing.Size(121, 21)
        TextBox135.TabIndex = 488
        TextBox135.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox134
        '
        TextBox134.BackColor = System.Drawing.SystemColors.Info
        TextBox134.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox134.ForeColor = System.Drawing.Color.Black
        TextBox134.Location = New System.Drawing.Point(211, 930)
        TextBox134.Margin = New System.Windows.Forms.Padding(4)
        TextBox134.MaxLength = 20
        TextBox134.Name = "TextBox134"
        TextBox134.Size = New System.Drawing.Size(121, 21)
        TextBox134.TabIndex = 487
        TextBox134.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox133
        '
        TextBox133.BackColor = System.Drawing.SystemColors.Info
        TextBox133.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox133.ForeColor = System.Drawing.Color.Black
        TextBox133.Location = New System.Drawing.Point(211, 905)
        TextBox133.Margin = New System.Windows.Forms.Padding(4)
        TextBox133.MaxLength = 20
        TextBox133.Name = "TextBox133"
        TextBox133.Size = New System.Drawing.Size(121, 21)
        TextBox133.TabIndex = 486
        TextBox133.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox132
        '
        TextBox132.BackColor = System.Drawing.SystemColors.Info
        TextBox132.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox132.ForeColor = System.Drawing.Color.Black
        TextBox132.Location = New System.Drawing.Point(211, 880)
        TextBox132.Margin = New System.Windows.Forms.Padding(4)
        TextBox132.MaxLength = 20
        TextBox132.Name = "TextBox132"
        TextBox132.Size = New System.Drawing.Size(121, 21)
        TextBox132.TabIndex = 485
        TextBox132.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox131
        '
        TextBox131.BackColor = System.Drawing.SystemColors.Info
        TextBox131.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox131.ForeColor = System.Drawing.Color.Black
        TextBox131.Location = New System.Drawing.Point(211, 855)
        TextBox131.Margin = New System.Windows.Forms.Padding(4)
        TextBox131.MaxLength = 20
        TextBox131.Name = "TextBox131"
        TextBox131.Size = New System.Drawing.Size(121, 21)
        TextBox131.TabIndex = 484
        TextBox131.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox130
        '
        TextBox130.BackColor = System.Drawing.SystemColors.Info
        TextBox130.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox130.ForeColor = System.Drawing.Color.Black
        TextBox130.Location = New System.Drawing.Point(211, 830)
        TextBox130.Margin = New System.Windows.Forms.Padding(4)
        TextBox130.MaxLength = 20
        TextBox130.Name = "TextBox130"
        TextBox130.Size = New System.Drawing.Size(121, 21)
        TextBox130.TabIndex = 483
        TextBox130.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox129
        '
        TextBox129.BackColor = System.Drawing.SystemColors.Info
        TextBox129.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox129.ForeColor = System.Drawing.Color.Black
        TextBox129.Location = New System.Drawing.Point(211, 805)
        TextBox129.Margin = New System.Windows.Forms.Padding(4)
        TextBox129.MaxLength = 20
        TextBox129.Name = "TextBox129"
        TextBox129.Size = New System.Drawing.Size(121, 21)
        TextBox129.TabIndex = 482
        TextBox129.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox128
        '
        TextBox128.BackColor = System.Drawing.SystemColors.Info
        TextBox128.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox128.ForeColor = System.Drawing.Color.Black
        TextBox128.Location = New System.Drawing.Point(211, 780)
        TextBox128.Margin = New System.Windows.Forms.Padding(4)
        TextBox128.MaxLength = 20
        TextBox128.Name = "TextBox128"
        TextBox128.Size = New System.Drawing.Size(121, 21)
        TextBox128.TabIndex = 481
        TextBox128.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox127
        '
        TextBox127.BackColor = System.Drawing.SystemColors.Info
        TextBox127.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox127.ForeColor = System.Drawing.Color.Black
        TextBox127.Location = New System.Drawing.Point(72, 955)
        TextBox127.Margin = New System.Windows.Forms.Padding(4)
        TextBox127.MaxLength = 20
        TextBox127.Name = "TextBox127"
        TextBox127.Size = New System.Drawing.Size(121, 21)
        TextBox127.TabIndex = 480
        TextBox127.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox126
        '
        TextBox126.BackColor = System.Drawing.SystemColors.Info
        TextBox126.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox126.ForeColor = System.Drawing.Color.Black
        TextBox126.Location = New System.Drawing.Point(72, 930)
        TextBox126.Margin = New System.Windows.Forms.Padding(4)
        TextBox126.MaxLength = 20
        TextBox126.Name = "TextBox126"
        TextBox126.Size = New System.Drawing.Size(121, 21)
        TextBox126.TabIndex = 479
        TextBox126.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox125
        '
        TextBox125.BackColor = System.Drawing.SystemColors.Info
        TextBox125.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox125.ForeColor = System.Drawing.Color.Black
        TextBox125.Location = New System.Drawing.Point(72, 905)
        TextBox125.Margin = New System.Windows.Forms.Padding(4)
        TextBox125.MaxLength = 20
        TextBox125.Name = "TextBox125"
        TextBox125.Size = New System.Drawing.Size(121, 21)
        TextBox125.TabIndex = 478
        TextBox125.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox124
        '
        TextBox124.BackColor = System.Drawing.SystemColors.Info
        TextBox124.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox124.ForeColor = System.Drawing.Color.Black
        TextBox124.Location = New System.Drawing.Point(72, 880)
        TextBox124.Margin = New System.Windows.Forms.Padding(4)
        TextBox124.MaxLength = 20
        TextBox124.Name = "TextBox124"
        TextBox124.Size = New System.Drawing.Size(121, 21)
        TextBox124.TabIndex = 477
        TextBox124.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox123
        '
        TextBox123.BackColor = System.Drawing.SystemColors.Info
        TextBox123.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox123.ForeColor = System.Drawing.Color.Black
        TextBox123.Location = New System.Drawing.Point(72, 855)
        TextBox123.Margin = New System.Windows.Forms.Padding(4)
        TextBox123.MaxLength = 20
        TextBox123.Name = "TextBox123"
        TextBox123.Size = New System.Drawing.Size(121, 21)
        TextBox123.TabIndex = 476
        TextBox123.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox122
        '
        TextBox122.BackColor = System.Drawing.SystemColors.Info
        TextBox122.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox122.ForeColor = System.Drawing.Color.Black
        TextBox122.Location = New System.Drawing.Point(72, 830)
        TextBox122.Margin = New System.Windows.Forms.Padding(4)
        TextBox122.MaxLength = 20
        TextBox122.Name = "TextBox122"
        TextBox122.Size = New System.Drawing.Size(121, 21)
        TextBox122.TabIndex = 475
        TextBox122.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox121
        '
        TextBox121.BackColor = System.Drawing.SystemColors.Info
        TextBox121.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox121.ForeColor = System.Drawing.Color.Black
        TextBox121.Location = New System.Drawing.Point(72, 805)
        TextBox121.Margin = New System.Windows.Forms.Padding(4)
        TextBox121.MaxLength = 20
        TextBox121.Name = "TextBox121"
        TextBox121.Size = New System.Drawing.Size(121, 21)
        TextBox121.TabIndex = 474
        TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox120
        '
        TextBox120.BackColor = System.Drawing.SystemColors.Info
        TextBox120.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox120.ForeColor = System.Drawing.Color.Black
        TextBox120.Location = New System.Drawing.Point(72, 780)
        TextBox120.Margin = New System.Windows.Forms.Padding(4)
        TextBox120.MaxLength = 20
        TextBox120.Name = "TextBox120"
        TextBox120.Size = New System.Drawing.Size(121, 21)
        TextBox120.TabIndex = 473
        TextBox120.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox119
        '
        TextBox119.BackColor = System.Drawing.SystemColors.Window
        TextBox119.Enabled = False
        TextBox119.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox119.ForeColor = System.Drawing.Color.Black
        TextBox119.Location = New System.Drawing.Point(633, 593)
        TextBox119.Margin = New System.Windows.Forms.Padding(4)
        TextBox119.MaxLength = 20
        TextBox119.Name = "TextBox119"
        TextBox119.Size = New System.Drawing.Size(160, 21)
        TextBox119.TabIndex = 472
        TextBox119.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox118
        '
        TextBox118.BackColor = System.Drawing.SystemColors.Info
        TextBox118.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox118.ForeColor = System.Drawing.Color.Black
        TextBox118.Location = New System.Drawing.Point(490, 718)
        TextBox118.Margin = New System.Windows.Forms.Padding(4)
        TextBox118.MaxLength = 20
        TextBox118.Name = "TextBox118"
        TextBox118.Size = New System.Drawing.Size(121, 21)
        TextBox118.TabIndex = 471
        TextBox118.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox117
        '
        TextBox117.BackColor = System.Drawing.SystemColors.Info
        TextBox117.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox117.ForeColor = System.Drawing.Color.Black
        TextBox117.Location = New System.Drawing.Point(490, 693)
        TextBox117.Margin = New System.Windows.Forms.Padding(4)
        TextBox117.MaxLength = 20
        TextBox117.Name = "TextBox117"
        TextBox117.Size = New System.Drawing.Size(121, 21)
        TextBox117.TabIndex = 470
        TextBox117.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox116
        '
        TextBox116.BackColor = System.Drawing.SystemColors.Info
        TextBox116.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox116.ForeColor = System.Drawing.Color.Black
        TextBox116.Location = New System.Drawing.Point(490, 668)
        TextBox116.Margin = New System.Windows.Forms.Padding(4)
        TextBox116.MaxLength = 20
        TextBox116.Name = "TextBox116"
        TextBox116.Size = New System.Drawing.Size(121, 21)
        TextBox116.TabIndex = 469
        TextBox116.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox115
        '
        TextBox115.BackColor = System.Drawing.SystemColors.Info
        TextBox115.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox115.ForeColor = System.Drawing.Color.Black
        TextBox115.Location = New System.Drawing.Point(490, 643)
        TextBox115.Margin = New System.Windows.Forms.Padding(4)
        TextBox115.MaxLength = 20
        TextBox115.Name = "TextBox115"
        TextBox115.Size = New System.Drawing.Size(121, 21)
        TextBox115.TabIndex = 468
        TextBox115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox114
        '
        TextBox114.BackColor = System.Drawing.SystemColors.Info
        TextBox114.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox114.ForeColor = System.Drawing.Color.Black
        TextBox114.Location = New System.Drawing.Point(490, 618)
        TextBox114.Margin = New System.Windows.Forms.Padding(4)
        TextBox114.MaxLength = 20
        TextBox114.Name = "TextBox114"
        TextBox114.Size = New System.Drawing.Size(121, 21)
        TextBox114.TabIndex = 467
        TextBox114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox113
        '
        TextBox113.BackColor = System.Drawing.SystemColors.Info
        TextBox113.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox113.ForeColor = System.Drawing.Color.Black
        TextBox113.Location = New System.Drawing.Point(490, 593)
        TextBox113.Margin = New System.Windows.Forms.Padding(4)
        TextBox113.MaxLength = 20
        TextBox113.Name = "TextBox113"
        TextBox113.Size = New System.Drawing.Size(121, 21)
        TextBox113.TabIndex = 466
        TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox112
        '
        TextBox112.BackColor = System.Drawing.SystemColors.Info
        TextBox112.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox112.ForeColor = System.Drawing.Color.Black
        TextBox112.Location = New System.Drawing.Point(490, 568)
        TextBox112.Margin = New System.Windows.Forms.Padding(4)
        TextBox112.MaxLength = 20
        TextBox112.Name = "TextBox112"
        TextBox112.Size = New System.Drawing.Size(121, 21)
        TextBox112.TabIndex = 465
        TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox111
        '
        TextBox111.BackColor = System.Drawing.SystemColors.Info
        TextBox111.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox111.ForeColor = System.Drawing.Color.Black
        TextBox111.Location = New System.Drawing.Point(350, 743)
        TextBox111.Margin = New System.Windows.Forms.Padding(4)
        TextBox111.MaxLength = 20
        TextBox111.Name = "TextBox111"
        TextBox111.Size = New System.Drawing.Size(121, 21)
        TextBox111.TabIndex = 464
        TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox110
        '
        TextBox110.BackColor = System.Drawing.SystemColors.Info
        TextBox110.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox110.ForeColor = System.Drawing.Color.Black
        TextBox110.Location = New System.Drawing.Point(350, 718)
        TextBox110.Margin = New System.Windows.Forms.Padding(4)
        TextBox110.MaxLength = 20
        TextBox110.Name = "TextBox110"
        TextBox110.Size = New System.Drawing.Size(121, 21)
        TextBox110.TabIndex = 463
        TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox109
        '
        TextBox109.BackColor = System.Drawing.SystemColors.Info
        TextBox109.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox109.ForeColor = System.Drawing.Color.Black
        TextBox109.Location = New System.Drawing.Point(350, 693)
        TextBox109.Margin = New System.Windows.Forms.Padding(4)
        TextBox109.MaxLength = 20
        TextBox109.Name = "TextBox109"
        TextBox109.Size = New System.Drawing.Size(121, 21)
        TextBox109.TabIndex = 462
        TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox108
        '
        TextBox108.BackColor = System.Drawing.SystemColors.Info
        TextBox108.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox108.ForeColor = System.Drawing.Color.Black
        TextBox108.Location = New System.Drawing.Point(350, 668)
        TextBox108.Margin = New System.Windows.Forms.Padding(4)
        TextBox108.MaxLength = 20
        TextBox108.Name = "TextBox108"
        TextBox108.Size = New System.Drawing.Size(121, 21)
        TextBox108.TabIndex = 461
        TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox107
        '
        TextBox107.BackColor = System.Drawing.SystemColors.Info
        TextBox107.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox107.ForeColor = System.Drawing.Color.Black
        TextBox107.Location = New System.Drawing.Point(350, 643)
        TextBox107.Margin = New System.Windows.Forms.Padding(4)
        TextBox107.MaxLength = 20
        TextBox107.Name = "TextBox107"
        TextBox107.Size = New System.Drawing.Size(121, 21)
        TextBox107.TabIndex = 460
        TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox106
        '
        TextBox106.BackColor = System.Drawing.SystemColors.Info
        TextBox106.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox106.ForeColor = System.Drawing.Color.Black
        TextBox106.Location = New System.Drawing.Point(350, 618)
        TextBox106.Margin = New System.Windows.Forms.Padding(4)
        TextBox106.MaxLength = 20
        TextBox106.Name = "TextBox106"
        TextBox106.Size = New System.Drawing.Size(121, 21)
        TextBox106.TabIndex = 459
        TextBox106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox105
        '
        TextBox105.BackColor = System.Drawing.SystemColors.Info
        TextBox105.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox105.ForeColor = System.Drawing.Color.Black
        TextBox105.Location = New System.Drawing.Point(350, 593)
        TextBox105.Margin = New System.Windows.Forms.Padding(4)
        TextBox105.MaxLength = 20
        TextBox105.Name = "TextBox105"
        TextBox105.Size = New System.Drawing.Size(121, 21)
        TextBox105.TabIndex = 458
        TextBox105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox104
        '
        TextBox104.BackColor = System.Drawing.SystemColors.Info
        TextBox104.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox104.ForeColor = System.Drawing.Color.Black
        TextBox104.Location = New System.Drawing.Point(350, 568)
        TextBox104.Margin = New System.Windows.Forms.Padding(4)
        TextBox104.MaxLength = 20
        TextBox104.Name = "TextBox104"
        TextBox104.Size = New System.Drawing.Size(121, 21)
        TextBox104.TabIndex = 457
        TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox103
        '
        TextBox103.BackColor = System.Drawing.SystemColors.Info
        TextBox103.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox103.ForeColor = System.Drawing.Color.Black
        TextBox103.Location = New System.Drawing.Point(211, 743)
        TextBox103.Margin = New System.Windows.Forms.Padding(4)
        TextBox103.MaxLength = 20
        TextBox103.Name = "TextBox103"
        TextBox103.Size = New System.Drawing.Size(121, 21)
        TextBox103.TabIndex = 456
        TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox102
        '
        TextBox102.BackColor = System.Drawing.SystemColors.Info
        TextBox102.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox102.ForeColor = System.Drawing.Color.Black
        TextBox102.Location = New System.Drawing.Point(211, 718)
        TextBox102.Margin = New System.Windows.Forms.Padding(4)
        TextBox102.MaxLength = 20
        TextBox102.Name = "TextBox102"
        TextBox102.Size = New System.Drawing.Size(121, 21)
        TextBox102.TabIndex = 455
        TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox101
        '
        TextBox101.BackColor = System.Drawing.SystemColors.Info
        TextBox101.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox101.ForeColor = System.Drawing.Color.Black
        TextBox101.Location = New System.Drawing.Point(211, 693)
        TextBox101.Margin = New System.Windows.Forms.Padding(4)
        TextBox101.MaxLength = 20
        TextBox101.Name = "TextBox101"
        TextBox101.Size = New System.Drawing.Size(121, 21)
        TextBox101.TabIndex = 454
        TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox100
        '
        TextBox100.BackColor = System.Drawing.SystemColors.Info
        TextBox100.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox100.ForeColor = System.Drawing.Color.Black
        TextBox100.Location = New System.Drawing.Point(211, 668)
        TextBox100.Margin = New System.Windows.Forms.Padding(4)
        TextBox100.MaxLength = 20
        TextBox100.Name = "TextBox100"
        TextBox100.Size = New System.Drawing.Size(121, 21)
        TextBox100.TabIndex = 453
        TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox99
        '
        TextBox99.BackColor = System.Drawing.SystemColors.Info
        TextBox99.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox99.ForeColor = System.Drawing.Color.Black
        TextBox99.Location = New System.Drawing.Point(211, 643)
        TextBox99.Margin = New System.Windows.Forms.Padding(4)
        TextBox99.MaxLength = 20
        TextBox99.Name = "TextBox99"
        TextBox99.Size = New System.Drawing.Size(121, 21)
        TextBox99.TabIndex = 452
        TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox98
        '
        TextBox98.BackColor = System.Drawing.SystemColors.Info
        TextBox98.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox98.ForeColor = System.Drawing.Color.Black
        TextBox98.Location = New System.Drawing.Point(211, 618)
        TextBox98.Margin = New System.Windows.Forms.Padding(4)
        TextBox98.MaxLength = 20
        TextBox98.Name = "TextBox98"
        TextBox98.Size = New System.Drawing.Size(121, 21)
        TextBox98.TabIndex = 451
        TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox97
        '
        TextBox97.BackColor = System.Drawing.SystemColors.Info
        TextBox97.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox97.ForeColor = System.Drawing.Color.Black
        TextBox97.Location = New System.Drawing.Point(211, 593)
        TextBox97.Margin = New System.Windows.Forms.Padding(4)
        TextBox97.MaxLength = 20
        TextBox97.Name = "TextBox97"
        TextBox97.Size = New System.Drawing.Size(121, 21)
        TextBox97.TabIndex = 450
        TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox96
        '
        TextBox96.BackColor = System.Drawing.SystemColors.Info
        TextBox96.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox96.ForeColor = System.Drawing.Color.Black
        TextBox96.Location = New System.Drawing.Point(211, 568)
        TextBox96.Margin = New System.Windows.Forms.Padding(4)
        TextBox96.MaxLength = 20
        TextBox96.Name = "TextBox96"
        TextBox96.Size = New System.Drawing.Size(121, 21)
        TextBox96.TabIndex = 449
        TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox95
        '
        TextBox95.BackColor = System.Drawing.SystemColors.Info
        TextBox95.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox95.ForeColor = System.Drawing.Color.Black
        TextBox95.Location = New System.Drawing.Point(72, 743)
        TextBox95.Margin = New System.Windows.Forms.Padding(4)
        TextBox95.MaxLength = 20
        TextBox95.Name = "TextBox95"
        TextBox95.Size = New System.Drawing.Size(121, 21)
        TextBox95.TabIndex = 448
        TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox94
        '
        TextBox94.BackColor = System.Drawing.SystemColors.Info
        TextBox94.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox94.ForeColor = System.Drawing.Color.Black
        TextBox94.Location = New System.Drawing.Point(72, 718)
        TextBox94.Margin = New System.Windows.Forms.Padding(4)
        TextBox94.MaxLength = 20
        TextBox94.Name = "TextBox94"
        TextBox94.Size = New System.Drawing.Size(121, 21)
        TextBox94.TabIndex = 447
        TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox93
        '
        TextBox93.BackColor = System.Drawing.SystemColors.Info
        TextBox93.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox93.ForeColor = System.Drawing.Color.Black
        TextBox93.Location = New System.Drawing.Point(72, 693)
        TextBox93.Margin = New System.Windows.Forms.Padding(4)
        TextBox93.MaxLength = 20
        TextBox93.Name = "TextBox93"
        TextBox93.Size = New System.Drawing.Size(121, 21)
        TextBox93.TabIndex = 446
        TextBox93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox92
        '
        TextBox92.BackColor = System.Drawing.SystemColors.Info
        TextBox92.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox92.ForeColor = System.Drawing.Color.Black
        TextBox92.Location = New System.Drawing.Point(72, 668)
        TextBox92.Margin = New System.Windows.Forms.Padding(4)
        TextBox92.MaxLength = 20
        TextBox92.Name = "TextBox92"
        TextBox92.Size = New System.Drawing.Size(121, 21)
        TextBox92.TabIndex = 445
        TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox91
        '
        TextBox91.BackColor = System.Drawing.SystemColors.Info
        TextBox91.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox91.ForeColor = System.Drawing.Color.Black
        TextBox91.Location = New System.Drawing.Point(72, 643)
        TextBox91.Margin = New System.Windows.Forms.Padding(4)
        TextBox91.MaxLength = 20
        TextBox91.Name = "TextBox91"
        TextBox91.Size = New System.Drawing.Size(121, 21)
        TextBox91.TabIndex = 444
        TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox90
        '
        TextBox90.BackColor = System.Drawing.SystemColors.Info
        TextBox90.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox90.ForeColor = System.Drawing.Color.Black
        TextBox90.Location = New System.Drawing.Point(72, 618)
        TextBox90.Margin = New System.Windows.Forms.Padding(4)
        TextBox90.MaxLength = 20
        TextBox90.Name = "TextBox90"
        TextBox90.Size = New System.Drawing.Size(121, 21)
        TextBox90.TabIndex = 443
        TextBox90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox89
        '
        TextBox89.BackColor = System.Drawing.SystemColors.Info
        TextBox89.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox89.ForeColor = System.Drawing.Color.Black
        TextBox89.Location = New System.Drawing.Point(72, 593)
        TextBox89.Margin = New System.Windows.Forms.Padding(4)
        TextBox89.MaxLength = 20
        TextBox89.Name = "TextBox89"
        TextBox89.Size = New System.Drawing.Size(121, 21)
        TextBox89.TabIndex = 442
        TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox88
        '
        TextBox88.BackColor = System.Drawing.SystemColors.Info
        TextBox88.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox88.ForeColor = System.Drawing.Color.Black
        TextBox88.Location = New System.Drawing.Point(72, 568)
        TextBox88.Margin = New System.Windows.Forms.Padding(4)
        TextBox88.MaxLength = 20
        TextBox88.Name = "TextBox88"
        TextBox88.Size = New System.Drawing.Size(121, 21)
        TextBox88.TabIndex = 441
        TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox87
        '
        TextBox87.BackColor = System.Drawing.SystemColors.Window
        TextBox87.Enabled = False
        TextBox87.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox87.ForeColor = System.Drawing.Color.Black
        TextBox87.Location = New System.Drawing.Point(633, 377)
        TextBox87.Margin = New System.Windows.Forms.Padding(4)
        TextBox87.MaxLength = 20
        TextBox87.Name = "TextBox87"
        TextBox87.Size = New System.Drawing.Size(160, 21)
        TextBox87.TabIndex = 440
        TextBox87.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox86
        '
        TextBox86.BackColor = System.Drawing.SystemColors.Info
        TextBox86.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox86.ForeColor = System.Drawing.Color.Black
        TextBox86.Location = New System.Drawing.Point(490, 500)
        TextBox86.Margin = New System.Windows.Forms.Padding(4)
        TextBox86.MaxLength = 20
        TextBox86.Name = "TextBox86"
        TextBox86.Size = New System.Drawing.Size(121, 21)
        TextBox86.TabIndex = 439
        TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox85
        '
        TextBox85.BackColor = System.Drawing.SystemColors.Info
        TextBox85.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox85.ForeColor = System.Drawing.Color.Black
        TextBox85.Location = New System.Drawing.Point(490, 475)
        TextBox85.Margin = New System.Windows.Forms.Padding(4)
        TextBox85.MaxLength = 20
        TextBox85.Name = "TextBox85"
        TextBox85.Size = New System.Drawing.Size(121, 21)
        TextBox85.TabIndex = 438
        TextBox85.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox84
        '
        TextBox84.BackColor = System.Drawing.SystemColors.Info
        TextBox84.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox84.ForeColor = System.Drawing.Color.Black
        TextBox84.Location = New System.Drawing.Point(490, 450)
        TextBox84.Margin = New System.Windows.Forms.Padding(4)
        TextBox84.MaxLength = 20
        TextBox84.Name = "TextBox84"
        TextBox84.Size = New System.Drawing.Size(121, 21)
        TextBox84.TabIndex = 437
        TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox83
        '
        TextBox83.BackColor = System.Drawing.SystemColors.Info
        TextBox83.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox83.ForeColor = System.Drawing.Color.Black
        TextBox83.Location = New System.Drawing.Point(490, 425)
        TextBox83.Margin = New System.Windows.Forms.Padding(4)
        TextBox83.MaxLength = 20
        TextBox83.Name = "TextBox83"
        TextBox83.Size = New System.Drawing.Size(121, 21)
        TextBox83.TabIndex = 436
        TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox82
        '
        TextBox82.BackColor = System.Drawing.SystemColors.Info
        TextBox82.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox82.ForeColor = System.Drawing.Color.Black
        TextBox82.Location = New System.Drawing.Point(490, 400)
        TextBox82.Margin = New System.Windows.Forms.Padding(4)
        TextBox82.MaxLength = 20
        TextBox82.Name = "TextBox82"
        TextBox82.Size = New System.Drawing.Size(121, 21)
        TextBox82.TabIndex = 435
        TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox81
        '
        TextBox81.BackColor = System.Drawing.SystemColors.Info
        TextBox81.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox81.ForeColor = System.Drawing.Color.Black
        TextBox81.Location = New System.Drawing.Point(490, 375)
        TextBox81.Margin = New System.Windows.Forms.Padding(4)
        TextBox81.MaxLength = 20
        TextBox81.Name = "TextBox81"
        TextBox81.Size = New System.Drawing.Size(121, 21)
        TextBox81.TabIndex = 434
        TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox80
        '
        TextBox80.BackColor = System.Drawing.SystemColors.Info
        TextBox80.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox80.ForeColor = System.Drawing.Color.Black
        TextBox80.Location = New System.Drawing.Point(490, 350)
        TextBox80.Margin = New System.Windows.Forms.Padding(4)
        TextBox80.MaxLength = 20
        TextBox80.Name = "TextBox80"
        TextBox80.Size = New System.Drawing.Size(121, 21)
        TextBox80.TabIndex = 433
        TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox79
        '
        TextBox79.BackColor = System.Drawing.SystemColors.Info
        TextBox79.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox79.ForeColor = System.Drawing.Color.Black
        TextBox79.Location = New System.Drawing.Point(350, 525)
        TextBox79.Margin = New System.Windows.Forms.Padding(4)
        TextBox79.MaxLength = 20
        TextBox79.Name = "TextBox79"
        TextBox79.Size = New System.Drawing.Size(121, 21)
        TextBox79.TabIndex = 432
        TextBox79.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox78
        '
        TextBox78.BackColor = System.Drawing.SystemColors.Info
        TextBox78.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox78.ForeColor = System.Drawing.Color.Black
        TextBox78.Location = New System.Drawing.Point(350, 500)
        TextBox78.Margin = New System.Windows.Forms.Padding(4)
        TextBox78.MaxLength = 20
        TextBox78.Name = "TextBox78"
        TextBox78.Size = New System.Drawing.Size(121, 21)
        TextBox78.TabIndex = 431
        TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox77
        '
        TextBox77.BackColor = System.Drawing.SystemColors.Info
        TextBox77.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox77.ForeColor = System.Drawing.Color.Black
        TextBox77.Location = New System.Drawing.Point(350, 475)
        TextBox77.Margin = New System.Windows.Forms.Padding(4)
        TextBox77.MaxLength = 20
        TextBox77.Name = "TextBox77"
        TextBox77.Size = New System.Drawing.Size(121, 21)
    End Sub

End Class
