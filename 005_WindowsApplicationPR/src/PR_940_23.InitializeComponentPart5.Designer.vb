Partial Class PR_940_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'TextBox122
        '
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Size = New System.Drawing.Size(19, 21)
        Me.TextBox122.TabIndex = 458
        '
        'TextBox121
        '
        Me.TextBox121.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox121.Enabled = False
        Me.TextBox121.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox121.ForeColor = System.Drawing.Color.Black
        Me.TextBox121.Location = New System.Drawing.Point(417, 744)
        Me.TextBox121.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox121.MaxLength = 20
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.Size = New System.Drawing.Size(19, 21)
        Me.TextBox121.TabIndex = 457
        '
        'TextBox120
        '
        Me.TextBox120.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox120.Enabled = False
        Me.TextBox120.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox120.ForeColor = System.Drawing.Color.Black
        Me.TextBox120.Location = New System.Drawing.Point(417, 719)
        Me.TextBox120.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox120.MaxLength = 20
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Size = New System.Drawing.Size(19, 21)
        Me.TextBox120.TabIndex = 456
        '
        'TextBox119
        '
        Me.TextBox119.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox119.Enabled = False
        Me.TextBox119.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox119.ForeColor = System.Drawing.Color.Black
        Me.TextBox119.Location = New System.Drawing.Point(417, 694)
        Me.TextBox119.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox119.MaxLength = 20
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Size = New System.Drawing.Size(19, 21)
        Me.TextBox119.TabIndex = 455
        '
        'TextBox118
        '
        Me.TextBox118.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox118.Enabled = False
        Me.TextBox118.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox118.ForeColor = System.Drawing.Color.Black
        Me.TextBox118.Location = New System.Drawing.Point(417, 669)
        Me.TextBox118.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox118.MaxLength = 20
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Size = New System.Drawing.Size(19, 21)
        Me.TextBox118.TabIndex = 454
        '
        'TextBox117
        '
        Me.TextBox117.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox117.Enabled = False
        Me.TextBox117.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox117.ForeColor = System.Drawing.Color.Black
        Me.TextBox117.Location = New System.Drawing.Point(417, 644)
        Me.TextBox117.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox117.MaxLength = 20
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Size = New System.Drawing.Size(19, 21)
        Me.TextBox117.TabIndex = 453
        '
        'TextBox116
        '
        Me.TextBox116.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox116.Enabled = False
        Me.TextBox116.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox116.ForeColor = System.Drawing.Color.Black
        Me.TextBox116.Location = New System.Drawing.Point(417, 619)
        Me.TextBox116.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox116.MaxLength = 20
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Size = New System.Drawing.Size(19, 21)
        Me.TextBox116.TabIndex = 452
        '
        'TextBox115
        '
        Me.TextBox115.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox115.Enabled = False
        Me.TextBox115.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox115.ForeColor = System.Drawing.Color.Black
        Me.TextBox115.Location = New System.Drawing.Point(417, 594)
        Me.TextBox115.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox115.MaxLength = 20
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Size = New System.Drawing.Size(19, 21)
        Me.TextBox115.TabIndex = 451
        '
        'TextBox114
        '
        Me.TextBox114.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox114.Enabled = False
        Me.TextBox114.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox114.ForeColor = System.Drawing.Color.Black
        Me.TextBox114.Location = New System.Drawing.Point(417, 569)
        Me.TextBox114.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox114.MaxLength = 20
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Size = New System.Drawing.Size(19, 21)
        Me.TextBox114.TabIndex = 450
        '
        'TextBox113
        '
        Me.TextBox113.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox113.Enabled = False
        Me.TextBox113.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox113.ForeColor = System.Drawing.Color.Black
        Me.TextBox113.Location = New System.Drawing.Point(417, 544)
        Me.TextBox113.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox113.MaxLength = 20
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(19, 21)
        Me.TextBox113.TabIndex = 449
        '
        'TextBox112
        '
        Me.TextBox112.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox112.Enabled = False
        Me.TextBox112.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox112.ForeColor = System.Drawing.Color.Black
        Me.TextBox112.Location = New System.Drawing.Point(417, 519)
        Me.TextBox112.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox112.MaxLength = 20
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(19, 21)
        Me.TextBox112.TabIndex = 448
        '
        'TextBox111
        '
        Me.TextBox111.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox111.Enabled = False
        Me.TextBox111.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox111.ForeColor = System.Drawing.Color.Black
        Me.TextBox111.Location = New System.Drawing.Point(417, 494)
        Me.TextBox111.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox111.MaxLength = 20
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(19, 21)
        Me.TextBox111.TabIndex = 447
        '
        'TextBox110
        '
        Me.TextBox110.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox110.Enabled = False
        Me.TextBox110.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox110.ForeColor = System.Drawing.Color.Black
        Me.TextBox110.Location = New System.Drawing.Point(417, 469)
        Me.TextBox110.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox110.MaxLength = 20
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(19, 21)
        Me.TextBox110.TabIndex = 446
        '
        'TextBox109
        '
        Me.TextBox109.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox109.Enabled = False
        Me.TextBox109.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox109.ForeColor = System.Drawing.Color.Black
        Me.TextBox109.Location = New System.Drawing.Point(417, 444)
        Me.TextBox109.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox109.MaxLength = 20
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(19, 21)
        Me.TextBox109.TabIndex = 445
        '
        'TextBox108
        '
        Me.TextBox108.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox108.Enabled = False
        Me.TextBox108.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox108.ForeColor = System.Drawing.Color.Black
        Me.TextBox108.Location = New System.Drawing.Point(417, 419)
        Me.TextBox108.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox108.MaxLength = 20
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(19, 21)
        Me.TextBox108.TabIndex = 444
        '
        'TextBox107
        '
        Me.TextBox107.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox107.Enabled = False
        Me.TextBox107.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox107.ForeColor = System.Drawing.Color.Black
        Me.TextBox107.Location = New System.Drawing.Point(417, 394)
        Me.TextBox107.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox107.MaxLength = 20
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(19, 21)
        Me.TextBox107.TabIndex = 443
        '
        'TextBox106
        '
        Me.TextBox106.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox106.Enabled = False
        Me.TextBox106.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox106.ForeColor = System.Drawing.Color.Black
        Me.TextBox106.Location = New System.Drawing.Point(417, 369)
        Me.TextBox106.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox106.MaxLength = 20
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(19, 21)
        Me.TextBox106.TabIndex = 442
        '
        'TextBox105
        '
        Me.TextBox105.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox105.Enabled = False
        Me.TextBox105.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox105.ForeColor = System.Drawing.Color.Black
        Me.TextBox105.Location = New System.Drawing.Point(417, 344)
        Me.TextBox105.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox105.MaxLength = 20
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(19, 21)
        Me.TextBox105.TabIndex = 441
        '
        'TextBox104
        '
        Me.TextBox104.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox104.Enabled = False
        Me.TextBox104.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox104.ForeColor = System.Drawing.Color.Black
        Me.TextBox104.Location = New System.Drawing.Point(417, 319)
        Me.TextBox104.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox104.MaxLength = 20
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(19, 21)
        Me.TextBox104.TabIndex = 440
        '
        'TextBox103
        '
        Me.TextBox103.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox103.Enabled = False
        Me.TextBox103.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox103.ForeColor = System.Drawing.Color.Black
        Me.TextBox103.Location = New System.Drawing.Point(56, 969)
        Me.TextBox103.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox103.MaxLength = 20
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(19, 21)
        Me.TextBox103.TabIndex = 439
        '
        'TextBox102
        '
        Me.TextBox102.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox102.Enabled = False
        Me.TextBox102.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox102.ForeColor = System.Drawing.Color.Black
        Me.TextBox102.Location = New System.Drawing.Point(56, 944)
        Me.TextBox102.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox102.MaxLength = 20
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(19, 21)
        Me.TextBox102.TabIndex = 438
        '
        'TextBox101
        '
        Me.TextBox101.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox101.Enabled = False
        Me.TextBox101.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox101.ForeColor = System.Drawing.Color.Black
        Me.TextBox101.Location = New System.Drawing.Point(56, 919)
        Me.TextBox101.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox101.MaxLength = 20
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(19, 21)
        Me.TextBox101.TabIndex = 437
        '
        'TextBox100
        '
        Me.TextBox100.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox100.Enabled = False
        Me.TextBox100.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox100.ForeColor = System.Drawing.Color.Black
        Me.TextBox100.Location = New System.Drawing.Point(56, 894)
        Me.TextBox100.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox100.MaxLength = 20
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(19, 21)
        Me.TextBox100.TabIndex = 436
        '
        'TextBox99
        '
        Me.TextBox99.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox99.Enabled = False
        Me.TextBox99.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox99.ForeColor = System.Drawing.Color.Black
        Me.TextBox99.Location = New System.Drawing.Point(56, 869)
        Me.TextBox99.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox99.MaxLength = 20
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(19, 21)
        Me.TextBox99.TabIndex = 435
        '
        'TextBox98
        '
        Me.TextBox98.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox98.Enabled = False
        Me.TextBox98.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox98.ForeColor = System.Drawing.Color.Black
        Me.TextBox98.Location = New System.Drawing.Point(56, 844)
        Me.TextBox98.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox98.MaxLength = 20
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(19, 21)
        Me.TextBox98.TabIndex = 434
        '
        'TextBox97
        '
        Me.TextBox97.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox97.Enabled = False
        Me.TextBox97.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox97.ForeColor = System.Drawing.Color.Black
        Me.TextBox97.Location = New System.Drawing.Point(56, 819)
        Me.TextBox97.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox97.MaxLength = 20
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(19, 21)
        Me.TextBox97.TabIndex = 433
        '
        'TextBox96
        '
        Me.TextBox96.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox96.Enabled = False
        Me.TextBox96.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox96.ForeColor = System.Drawing.Color.Black
        Me.TextBox96.Location = New System.Drawing.Point(56, 794)
        Me.TextBox96.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox96.MaxLength = 20
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(19, 21)
        Me.TextBox96.TabIndex = 432
        '
        'TextBox95
        '
        Me.TextBox95.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox95.Enabled = False
        Me.TextBox95.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox95.ForeColor = System.Drawing.Color.Black
        Me.TextBox95.Location = New System.Drawing.Point(56, 769)
        Me.TextBox95.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox95.MaxLength = 20
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(19, 21)
        Me.TextBox95.TabIndex = 431
        '
        'TextBox94
        '
        Me.TextBox94.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox94.Enabled = False
        Me.TextBox94.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox94.ForeColor = System.Drawing.Color.Black
        Me.TextBox94.Location = New System.Drawing.Point(56, 744)
        Me.TextBox94.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox94.MaxLength = 20
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(19, 21)
        Me.TextBox94.TabIndex = 430
        '
        'TextBox93
        '
        Me.TextBox93.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox93.Enabled = False
        Me.TextBox93.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox93.ForeColor = System.Drawing.Color.Black
        Me.TextBox93.Location = New System.Drawing.Point(56, 719)
        Me.TextBox93.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox93.MaxLength = 20
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(19, 21)
        Me.TextBox93.TabIndex = 429
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox92.Enabled = False
        Me.TextBox92.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox92.ForeColor = System.Drawing.Color.Black
        Me.TextBox92.Location = New System.Drawing.Point(56, 694)
        Me.TextBox92.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox92.MaxLength = 20
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(19, 21)
        Me.TextBox92.TabIndex = 428
        '
        'TextBox91
        '
        Me.TextBox91.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox91.Enabled = False
        Me.TextBox91.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox91.ForeColor = System.Drawing.Color.Black
        Me.TextBox91.Location = New System.Drawing.Point(56, 669)
        Me.TextBox91.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox91.MaxLength = 20
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(19, 21)
        Me.TextBox91.TabIndex = 427
        '
        'TextBox90
        '
        Me.TextBox90.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox90.Enabled = False
        Me.TextBox90.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox90.ForeColor = System.Drawing.Color.Black
        Me.TextBox90.Location = New System.Drawing.Point(56, 644)
        Me.TextBox90.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox90.MaxLength = 20
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(19, 21)
        Me.TextBox90.TabIndex = 426
        '
        'TextBox89
        '
        Me.TextBox89.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox89.Enabled = False
        Me.TextBox89.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox89.ForeColor = System.Drawing.Color.Black
        Me.TextBox89.Location = New System.Drawing.Point(56, 619)
        Me.TextBox89.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox89.MaxLength = 20
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(19, 21)
        Me.TextBox89.TabIndex = 425
        '
        'TextBox88
        '
        Me.TextBox88.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox88.Enabled = False
        Me.TextBox88.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox88.ForeColor = System.Drawing.Color.Black
        Me.TextBox88.Location = New System.Drawing.Point(56, 594)
        Me.TextBox88.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox88.MaxLength = 20
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(19, 21)
        Me.TextBox88.TabIndex = 424
        '
        'TextBox87
        '
        Me.TextBox87.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox87.Enabled = False
        Me.TextBox87.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox87.ForeColor = System.Drawing.Color.Black
        Me.TextBox87.Location = New System.Drawing.Point(56, 569)
        Me.TextBox87.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox87.MaxLength = 20
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(19, 21)
        Me.TextBox87.TabIndex = 423
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox86.Enabled = False
        Me.TextBox86.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox86.ForeColor = System.Drawing.Color.Black
        Me.TextBox86.Location = New System.Drawing.Point(56, 544)
        Me.TextBox86.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox86.MaxLength = 20
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(19, 21)
        Me.TextBox86.TabIndex = 422
        '
        'TextBox85
        '
        Me.TextBox85.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox85.Enabled = False
        Me.TextBox85.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox85.ForeColor = System.Drawing.Color.Black
        Me.TextBox85.Location = New System.Drawing.Point(56, 519)
        Me.TextBox85.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox85.MaxLength = 20
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(19, 21)
        Me.TextBox85.TabIndex = 421
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox84.Enabled = False
        Me.TextBox84.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox84.ForeColor = System.Drawing.Color.Black
        Me.TextBox84.Location = New System.Drawing.Point(56, 494)
        Me.TextBox84.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox84.MaxLength = 20
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(19, 21)
        Me.TextBox84.TabIndex = 420
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox83.Enabled = False
        Me.TextBox83.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox83.ForeColor = System.Drawing.Color.Black
        Me.TextBox83.Location = New System.Drawing.Point(56, 469)
        Me.TextBox83.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox83.MaxLength = 20
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(19, 21)
        Me.TextBox83.TabIndex = 419
        '
        'TextBox82
        '
        Me.TextBox82.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox82.Enabled = False
        Me.TextBox82.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox82.ForeColor = System.Drawing.Color.Black
        Me.TextBox82.Location = New System.Drawing.Point(56, 444)
        Me.TextBox82.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox82.MaxLength = 20
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(19, 21)
        Me.TextBox82.TabIndex = 418
        '
        'TextBox81
        '
        Me.TextBox81.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox81.Enabled = False
        Me.TextBox81.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox81.ForeColor = System.Drawing.Color.Black
        Me.TextBox81.Location = New System.Drawing.Point(56, 419)
        Me.TextBox81.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox81.MaxLength = 20
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(19, 21)
        Me.TextBox81.TabIndex = 417
        '
        'TextBox80
        '
        Me.TextBox80.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox80.Enabled = False
        Me.TextBox80.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox80.ForeColor = System.Drawing.Color.Black
        Me.TextBox80.Location = New System.Drawing.Point(56, 394)
        Me.TextBox80.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox80.MaxLength = 20
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(19, 21)
        Me.TextBox80.TabIndex = 416
        '
        'TextBox79
        '
        Me.TextBox79.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox79.Enabled = False
        Me.TextBox79.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox79.ForeColor = System.Drawing.Color.Black
        Me.TextBox79.Location = New System.Drawing.Point(56, 369)
        Me.TextBox79.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox79.MaxLength = 20
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(19, 21)
        Me.TextBox79.TabIndex = 415
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox78.Enabled = False
        Me.TextBox78.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox78.ForeColor = System.Drawing.Color.Black
        Me.TextBox78.Location = New System.Drawing.Point(56, 344)
        Me.TextBox78.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox78.MaxLength = 20
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(19, 21)
        Me.TextBox78.TabIndex = 414
        '
        'TextBox77
        '
        Me.TextBox77.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox77.Enabled = False
        Me.TextBox77.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox77.ForeColor = System.Drawing.Color.Black
        Me.TextBox77.Location = New System.Drawing.Point(56, 319)
        Me.TextBox77.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox77.MaxLength = 20
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(19, 21)
        Me.TextBox77.TabIndex = 413
        '
        'TextBox59
        '
        Me.TextBox59.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox59.Enabled = False
        Me.TextBox59.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox59.ForeColor = System.Drawing.Color.Black
        Me.TextBox59.Location = New System.Drawing.Point(542, 136)
        Me.TextBox59.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox59.MaxLength = 1
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(24, 21)
        Me.TextBox59.TabIndex = 412
        Me.TextBox59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox60
        '
        Me.TextBox60.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox60.Enabled = False
        Me.TextBox60.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox60.ForeColor = System.Drawing.Color.Black
        Me.TextBox60.Location = New System.Drawing.Point(507, 136)
        Me.TextBox60.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox60.MaxLength = 1
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(24, 21)
        Me.TextBox60.TabIndex = 411
        Me.TextBox60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox61.Enabled = False
        Me.TextBox61.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox61.ForeColor = System.Drawing.Color.Black
        Me.TextBox61.Location = New System.Drawing.Point(472, 136)
        Me.TextBox61.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox61.MaxLength = 1
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(24, 21)
        Me.TextBox61.TabIndex = 410
        Me.TextBox61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox62
        '
        Me.TextBox62.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox62.Enabled = False
        Me.TextBox62.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox62.ForeColor = System.Drawing.Color.Black
        Me.TextBox62.Location = New System.Drawing.Point(437, 136)
        Me.TextBox62.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox62.MaxLength = 1
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(24, 21)
        Me.TextBox62.TabIndex = 409
        Me.TextBox62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox63
        '
        Me.TextBox63.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox63.Enabled = False
        Me.TextBox63.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox63.ForeColor = System.Drawing.Color.Black
        Me.TextBox63.Location = New System.Drawing.Point(402, 136)
        Me.TextBox63.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox63.MaxLength = 1
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(24, 21)
        Me.TextBox63.TabIndex = 408
        Me.TextBox63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox64.Enabled = False
        Me.TextBox64.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox64.ForeColor = System.Drawing.Color.Black
        Me.TextBox64.Location = New System.Drawing.Point(367, 136)
        Me.TextBox64.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox64.MaxLength = 1
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(24, 21)
        Me.TextBox64.TabIndex = 407
        Me.TextBox64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox65
        '
        Me.TextBox65.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox65.Enabled = False
        Me.TextBox65.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox65.ForeColor = System.Drawing.Color.Black
        Me.TextBox65.Location = New System.Drawing.Point(332, 136)
        Me.TextBox65.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox65.MaxLength = 1
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(24, 21)
        Me.TextBox65.TabIndex = 406
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox66
        '
        Me.TextBox66.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox66.Enabled = False
        Me.TextBox66.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox66.ForeColor = System.Drawing.Color.Black
        Me.TextBox66.Location = New System.Drawing.Point(276, 136)
        Me.TextBox66.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox66.MaxLength = 1
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(24, 21)
        Me.TextBox66.TabIndex = 405
        Me.TextBox66.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox68.Enabled = False
        Me.TextBox68.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox68.ForeColor = System.Drawing.Color.Black
        Me.TextBox68.Location = New System.Drawing.Point(192, 170)
        Me.TextBox68.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox68.MaxLength = 0
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(374, 21)
        Me.TextBox68.TabIndex = 404
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox67.Enabled = False
        Me.TextBox67.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox67.ForeColor = System.Drawing.Color.Black
        Me.TextBox67.Location = New System.Drawing.Point(244, 136)
        Me.TextBox67.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox67.MaxLength = 1
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(24, 21)
        Me.TextBox67.TabIndex = 403
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1PictureBox3
        '
        Me.C1PictureBox3.BackgroundImage = My.Resources.Resources._23_f940_sa
        Me.C1PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.C1PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox3.Name = "C1PictureBox3"
        Me.C1PictureBox3.Size = New System.Drawing.Size(837, 1100)
        Me.C1PictureBox3.TabIndex = 402
        Me.C1PictureBox3.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(860, 660)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "ΣΕΛΙΔΑ 2"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.TextBox69)
        Me.Panel4.Controls.Add(Me.TextBox70)
        Me.Panel4.Controls.Add(Me.TextBox71)
    End Sub
End Class
