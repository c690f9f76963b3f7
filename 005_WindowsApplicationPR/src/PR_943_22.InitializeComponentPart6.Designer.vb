Partial Friend Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(109, 17)
        Me.TextBox107.TabIndex = 647
        Me.TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox108
        '
        Me.TextBox108.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox108.Enabled = False
        Me.TextBox108.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox108.ForeColor = System.Drawing.Color.Black
        Me.TextBox108.Location = New System.Drawing.Point(442, 351)
        Me.TextBox108.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox108.MaxLength = 20
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(109, 17)
        Me.TextBox108.TabIndex = 646
        Me.TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox109
        '
        Me.TextBox109.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox109.Enabled = False
        Me.TextBox109.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox109.ForeColor = System.Drawing.Color.Black
        Me.TextBox109.Location = New System.Drawing.Point(442, 368)
        Me.TextBox109.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox109.MaxLength = 20
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(109, 17)
        Me.TextBox109.TabIndex = 645
        Me.TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox110
        '
        Me.TextBox110.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox110.Enabled = False
        Me.TextBox110.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox110.ForeColor = System.Drawing.Color.Black
        Me.TextBox110.Location = New System.Drawing.Point(442, 385)
        Me.TextBox110.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox110.MaxLength = 20
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(109, 17)
        Me.TextBox110.TabIndex = 644
        Me.TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox111
        '
        Me.TextBox111.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox111.Enabled = False
        Me.TextBox111.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox111.ForeColor = System.Drawing.Color.Black
        Me.TextBox111.Location = New System.Drawing.Point(442, 402)
        Me.TextBox111.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox111.MaxLength = 20
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(109, 17)
        Me.TextBox111.TabIndex = 643
        Me.TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox112
        '
        Me.TextBox112.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox112.Enabled = False
        Me.TextBox112.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox112.ForeColor = System.Drawing.Color.Black
        Me.TextBox112.Location = New System.Drawing.Point(442, 419)
        Me.TextBox112.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox112.MaxLength = 20
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(109, 17)
        Me.TextBox112.TabIndex = 642
        Me.TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox113
        '
        Me.TextBox113.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox113.Enabled = False
        Me.TextBox113.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox113.ForeColor = System.Drawing.Color.Black
        Me.TextBox113.Location = New System.Drawing.Point(442, 436)
        Me.TextBox113.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox113.MaxLength = 20
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(109, 17)
        Me.TextBox113.TabIndex = 641
        Me.TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox85
        '
        Me.TextBox85.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox85.Enabled = False
        Me.TextBox85.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox85.ForeColor = System.Drawing.Color.Black
        Me.TextBox85.Location = New System.Drawing.Point(324, 215)
        Me.TextBox85.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox85.MaxLength = 20
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(97, 17)
        Me.TextBox85.TabIndex = 640
        Me.TextBox85.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox86
        '
        Me.TextBox86.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox86.Enabled = False
        Me.TextBox86.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox86.ForeColor = System.Drawing.Color.Black
        Me.TextBox86.Location = New System.Drawing.Point(324, 232)
        Me.TextBox86.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox86.MaxLength = 20
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(97, 17)
        Me.TextBox86.TabIndex = 639
        Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox87
        '
        Me.TextBox87.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox87.Enabled = False
        Me.TextBox87.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox87.ForeColor = System.Drawing.Color.Black
        Me.TextBox87.Location = New System.Drawing.Point(324, 249)
        Me.TextBox87.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox87.MaxLength = 20
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(97, 17)
        Me.TextBox87.TabIndex = 638
        Me.TextBox87.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox88
        '
        Me.TextBox88.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox88.Enabled = False
        Me.TextBox88.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox88.ForeColor = System.Drawing.Color.Black
        Me.TextBox88.Location = New System.Drawing.Point(324, 266)
        Me.TextBox88.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox88.MaxLength = 20
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(97, 17)
        Me.TextBox88.TabIndex = 637
        Me.TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox89
        '
        Me.TextBox89.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox89.Enabled = False
        Me.TextBox89.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox89.ForeColor = System.Drawing.Color.Black
        Me.TextBox89.Location = New System.Drawing.Point(324, 283)
        Me.TextBox89.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox89.MaxLength = 20
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(97, 17)
        Me.TextBox89.TabIndex = 636
        Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox90
        '
        Me.TextBox90.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox90.Enabled = False
        Me.TextBox90.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox90.ForeColor = System.Drawing.Color.Black
        Me.TextBox90.Location = New System.Drawing.Point(324, 300)
        Me.TextBox90.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox90.MaxLength = 20
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(97, 17)
        Me.TextBox90.TabIndex = 635
        Me.TextBox90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox91
        '
        Me.TextBox91.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox91.Enabled = False
        Me.TextBox91.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox91.ForeColor = System.Drawing.Color.Black
        Me.TextBox91.Location = New System.Drawing.Point(324, 317)
        Me.TextBox91.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox91.MaxLength = 20
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(97, 17)
        Me.TextBox91.TabIndex = 634
        Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox92
        '
        Me.TextBox92.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox92.Enabled = False
        Me.TextBox92.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox92.ForeColor = System.Drawing.Color.Black
        Me.TextBox92.Location = New System.Drawing.Point(324, 334)
        Me.TextBox92.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox92.MaxLength = 20
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(97, 17)
        Me.TextBox92.TabIndex = 633
        Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox93
        '
        Me.TextBox93.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox93.Enabled = False
        Me.TextBox93.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox93.ForeColor = System.Drawing.Color.Black
        Me.TextBox93.Location = New System.Drawing.Point(324, 351)
        Me.TextBox93.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox93.MaxLength = 20
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(97, 17)
        Me.TextBox93.TabIndex = 632
        Me.TextBox93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox94
        '
        Me.TextBox94.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox94.Enabled = False
        Me.TextBox94.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox94.ForeColor = System.Drawing.Color.Black
        Me.TextBox94.Location = New System.Drawing.Point(324, 368)
        Me.TextBox94.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox94.MaxLength = 20
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(97, 17)
        Me.TextBox94.TabIndex = 631
        Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox95
        '
        Me.TextBox95.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox95.Enabled = False
        Me.TextBox95.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox95.ForeColor = System.Drawing.Color.Black
        Me.TextBox95.Location = New System.Drawing.Point(324, 385)
        Me.TextBox95.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox95.MaxLength = 20
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(97, 17)
        Me.TextBox95.TabIndex = 630
        Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox96
        '
        Me.TextBox96.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox96.Enabled = False
        Me.TextBox96.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox96.ForeColor = System.Drawing.Color.Black
        Me.TextBox96.Location = New System.Drawing.Point(324, 402)
        Me.TextBox96.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox96.MaxLength = 20
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(97, 17)
        Me.TextBox96.TabIndex = 629
        Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox97
        '
        Me.TextBox97.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox97.Enabled = False
        Me.TextBox97.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox97.ForeColor = System.Drawing.Color.Black
        Me.TextBox97.Location = New System.Drawing.Point(324, 419)
        Me.TextBox97.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox97.MaxLength = 20
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(97, 17)
        Me.TextBox97.TabIndex = 628
        Me.TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox98
        '
        Me.TextBox98.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox98.Enabled = False
        Me.TextBox98.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox98.ForeColor = System.Drawing.Color.Black
        Me.TextBox98.Location = New System.Drawing.Point(324, 436)
        Me.TextBox98.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox98.MaxLength = 20
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(97, 17)
        Me.TextBox98.TabIndex = 627
        Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox99
        '
        Me.TextBox99.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox99.Enabled = False
        Me.TextBox99.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox99.ForeColor = System.Drawing.Color.Black
        Me.TextBox99.Location = New System.Drawing.Point(324, 453)
        Me.TextBox99.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox99.MaxLength = 20
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(97, 17)
        Me.TextBox99.TabIndex = 626
        Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox84
        '
        Me.TextBox84.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox84.Enabled = False
        Me.TextBox84.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox84.ForeColor = System.Drawing.Color.Black
        Me.TextBox84.Location = New System.Drawing.Point(191, 470)
        Me.TextBox84.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox84.MaxLength = 20
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(111, 17)
        Me.TextBox84.TabIndex = 625
        Me.TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox69
        '
        Me.TextBox69.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox69.Enabled = False
        Me.TextBox69.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox69.ForeColor = System.Drawing.Color.Black
        Me.TextBox69.Location = New System.Drawing.Point(191, 215)
        Me.TextBox69.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox69.MaxLength = 20
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(111, 17)
        Me.TextBox69.TabIndex = 624
        Me.TextBox69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox70
        '
        Me.TextBox70.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox70.Enabled = False
        Me.TextBox70.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox70.ForeColor = System.Drawing.Color.Black
        Me.TextBox70.Location = New System.Drawing.Point(191, 232)
        Me.TextBox70.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox70.MaxLength = 20
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(111, 17)
        Me.TextBox70.TabIndex = 623
        Me.TextBox70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox71
        '
        Me.TextBox71.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox71.Enabled = False
        Me.TextBox71.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox71.ForeColor = System.Drawing.Color.Black
        Me.TextBox71.Location = New System.Drawing.Point(191, 249)
        Me.TextBox71.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox71.MaxLength = 20
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(111, 17)
        Me.TextBox71.TabIndex = 622
        Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox72
        '
        Me.TextBox72.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox72.Enabled = False
        Me.TextBox72.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox72.ForeColor = System.Drawing.Color.Black
        Me.TextBox72.Location = New System.Drawing.Point(191, 266)
        Me.TextBox72.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox72.MaxLength = 20
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(111, 17)
        Me.TextBox72.TabIndex = 621
        Me.TextBox72.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox73
        '
        Me.TextBox73.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox73.Enabled = False
        Me.TextBox73.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox73.ForeColor = System.Drawing.Color.Black
        Me.TextBox73.Location = New System.Drawing.Point(191, 283)
        Me.TextBox73.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox73.MaxLength = 20
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(111, 17)
        Me.TextBox73.TabIndex = 620
        Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox74
        '
        Me.TextBox74.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox74.Enabled = False
        Me.TextBox74.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox74.ForeColor = System.Drawing.Color.Black
        Me.TextBox74.Location = New System.Drawing.Point(191, 300)
        Me.TextBox74.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox74.MaxLength = 20
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(111, 17)
        Me.TextBox74.TabIndex = 619
        Me.TextBox74.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox75
        '
        Me.TextBox75.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox75.Enabled = False
        Me.TextBox75.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox75.ForeColor = System.Drawing.Color.Black
        Me.TextBox75.Location = New System.Drawing.Point(191, 317)
        Me.TextBox75.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox75.MaxLength = 20
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(111, 17)
        Me.TextBox75.TabIndex = 618
        Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox76
        '
        Me.TextBox76.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox76.Enabled = False
        Me.TextBox76.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox76.ForeColor = System.Drawing.Color.Black
        Me.TextBox76.Location = New System.Drawing.Point(191, 334)
        Me.TextBox76.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox76.MaxLength = 20
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(111, 17)
        Me.TextBox76.TabIndex = 617
        Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox77
        '
        Me.TextBox77.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox77.Enabled = False
        Me.TextBox77.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox77.ForeColor = System.Drawing.Color.Black
        Me.TextBox77.Location = New System.Drawing.Point(191, 351)
        Me.TextBox77.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox77.MaxLength = 20
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(111, 17)
        Me.TextBox77.TabIndex = 616
        Me.TextBox77.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox78
        '
        Me.TextBox78.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox78.Enabled = False
        Me.TextBox78.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox78.ForeColor = System.Drawing.Color.Black
        Me.TextBox78.Location = New System.Drawing.Point(191, 368)
        Me.TextBox78.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox78.MaxLength = 20
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(111, 17)
        Me.TextBox78.TabIndex = 615
        Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox79
        '
        Me.TextBox79.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox79.Enabled = False
        Me.TextBox79.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox79.ForeColor = System.Drawing.Color.Black
        Me.TextBox79.Location = New System.Drawing.Point(191, 385)
        Me.TextBox79.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox79.MaxLength = 20
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(111, 17)
        Me.TextBox79.TabIndex = 614
        Me.TextBox79.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox80
        '
        Me.TextBox80.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox80.Enabled = False
        Me.TextBox80.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox80.ForeColor = System.Drawing.Color.Black
        Me.TextBox80.Location = New System.Drawing.Point(191, 402)
        Me.TextBox80.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox80.MaxLength = 20
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(111, 17)
        Me.TextBox80.TabIndex = 613
        Me.TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox81
        '
        Me.TextBox81.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox81.Enabled = False
        Me.TextBox81.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox81.ForeColor = System.Drawing.Color.Black
        Me.TextBox81.Location = New System.Drawing.Point(191, 419)
        Me.TextBox81.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox81.MaxLength = 20
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(111, 17)
        Me.TextBox81.TabIndex = 612
        Me.TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox82
        '
        Me.TextBox82.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox82.Enabled = False
        Me.TextBox82.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox82.ForeColor = System.Drawing.Color.Black
        Me.TextBox82.Location = New System.Drawing.Point(191, 436)
        Me.TextBox82.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox82.MaxLength = 20
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(111, 17)
        Me.TextBox82.TabIndex = 611
        Me.TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox83
        '
        Me.TextBox83.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox83.Enabled = False
        Me.TextBox83.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox83.ForeColor = System.Drawing.Color.Black
        Me.TextBox83.Location = New System.Drawing.Point(191, 453)
        Me.TextBox83.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox83.MaxLength = 20
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(111, 17)
        Me.TextBox83.TabIndex = 610
        Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox68
        '
        Me.TextBox68.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox68.Enabled = False
        Me.TextBox68.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox68.ForeColor = System.Drawing.Color.Black
        Me.TextBox68.Location = New System.Drawing.Point(71, 453)
        Me.TextBox68.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox68.MaxLength = 20
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(101, 17)
        Me.TextBox68.TabIndex = 609
        Me.TextBox68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox67
        '
        Me.TextBox67.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox67.Enabled = False
        Me.TextBox67.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox67.ForeColor = System.Drawing.Color.Black
        Me.TextBox67.Location = New System.Drawing.Point(71, 436)
        Me.TextBox67.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox67.MaxLength = 20
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(101, 17)
        Me.TextBox67.TabIndex = 608
        Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox66
        '
        Me.TextBox66.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox66.Enabled = False
        Me.TextBox66.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox66.ForeColor = System.Drawing.Color.Black
        Me.TextBox66.Location = New System.Drawing.Point(71, 419)
        Me.TextBox66.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox66.MaxLength = 20
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(101, 17)
        Me.TextBox66.TabIndex = 607
        Me.TextBox66.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox65
        '
        Me.TextBox65.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox65.Enabled = False
        Me.TextBox65.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox65.ForeColor = System.Drawing.Color.Black
        Me.TextBox65.Location = New System.Drawing.Point(71, 402)
        Me.TextBox65.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox65.MaxLength = 20
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(101, 17)
        Me.TextBox65.TabIndex = 606
        Me.TextBox65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox64
        '
        Me.TextBox64.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox64.Enabled = False
        Me.TextBox64.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox64.ForeColor = System.Drawing.Color.Black
        Me.TextBox64.Location = New System.Drawing.Point(71, 385)
        Me.TextBox64.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox64.MaxLength = 20
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(101, 17)
        Me.TextBox64.TabIndex = 605
        Me.TextBox64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox63
        '
        Me.TextBox63.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox63.Enabled = False
        Me.TextBox63.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox63.ForeColor = System.Drawing.Color.Black
        Me.TextBox63.Location = New System.Drawing.Point(71, 368)
        Me.TextBox63.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox63.MaxLength = 20
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(101, 17)
        Me.TextBox63.TabIndex = 604
        Me.TextBox63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox62
        '
        Me.TextBox62.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox62.Enabled = False
        Me.TextBox62.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox62.ForeColor = System.Drawing.Color.Black
        Me.TextBox62.Location = New System.Drawing.Point(71, 351)
        Me.TextBox62.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox62.MaxLength = 20
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(101, 17)
        Me.TextBox62.TabIndex = 603
        Me.TextBox62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox61
        '
        Me.TextBox61.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox61.Enabled = False
        Me.TextBox61.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox61.ForeColor = System.Drawing.Color.Black
        Me.TextBox61.Location = New System.Drawing.Point(71, 334)
        Me.TextBox61.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox61.MaxLength = 20
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(101, 17)
        Me.TextBox61.TabIndex = 602
        Me.TextBox61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox60
        '
        Me.TextBox60.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox60.Enabled = False
        Me.TextBox60.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox60.ForeColor = System.Drawing.Color.Black
        Me.TextBox60.Location = New System.Drawing.Point(71, 317)
        Me.TextBox60.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox60.MaxLength = 20
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(101, 17)
        Me.TextBox60.TabIndex = 601
        Me.TextBox60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox59
        '
        Me.TextBox59.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox59.Enabled = False
        Me.TextBox59.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox59.ForeColor = System.Drawing.Color.Black
        Me.TextBox59.Location = New System.Drawing.Point(71, 300)
        Me.TextBox59.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox59.MaxLength = 20
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(101, 17)
        Me.TextBox59.TabIndex = 600
        Me.TextBox59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox58
        '
        Me.TextBox58.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox58.Enabled = False
        Me.TextBox58.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox58.ForeColor = System.Drawing.Color.Black
        Me.TextBox58.Location = New System.Drawing.Point(71, 283)
        Me.TextBox58.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox58.MaxLength = 20
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(101, 17)
        Me.TextBox58.TabIndex = 599
        Me.TextBox58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox57
        '
        Me.TextBox57.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox57.Enabled = False
        Me.TextBox57.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox57.ForeColor = System.Drawing.Color.Black
        Me.TextBox57.Location = New System.Drawing.Point(71, 266)
        Me.TextBox57.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox57.MaxLength = 20
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(101, 17)
        Me.TextBox57.TabIndex = 598
        Me.TextBox57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox56
        '
        Me.TextBox56.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox56.Enabled = False
        Me.TextBox56.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox56.ForeColor = System.Drawing.Color.Black
        Me.TextBox56.Location = New System.Drawing.Point(71, 249)
        Me.TextBox56.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox56.MaxLength = 20
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(101, 17)
        Me.TextBox56.TabIndex = 597
        Me.TextBox56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox55
        '
        Me.TextBox55.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox55.Enabled = False
        Me.TextBox55.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox55.ForeColor = System.Drawing.Color.Black
        Me.TextBox55.Location = New System.Drawing.Point(71, 232)
        Me.TextBox55.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox55.MaxLength = 20
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(101, 17)
        Me.TextBox55.TabIndex = 596
        Me.TextBox55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox54
        '
        Me.TextBox54.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox54.Enabled = False
        Me.TextBox54.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox54.ForeColor = System.Drawing.Color.Black
        Me.TextBox54.Location = New System.Drawing.Point(71, 215)
        Me.TextBox54.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox54.MaxLength = 20
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(101, 17)
        Me.TextBox54.TabIndex = 595
        Me.TextBox54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox53
        '
        Me.TextBox53.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox53.Enabled = False
        Me.TextBox53.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox53.ForeColor = System.Drawing.Color.Black
        Me.TextBox53.Location = New System.Drawing.Point(761, 84)
        Me.TextBox53.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox53.MaxLength = 1
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(21, 18)
        Me.TextBox53.TabIndex = 594
        Me.TextBox53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox52
        '
        Me.TextBox52.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox52.Enabled = False
        Me.TextBox52.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox52.ForeColor = System.Drawing.Color.Black
        Me.TextBox52.Location = New System.Drawing.Point(740, 84)
        Me.TextBox52.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox52.MaxLength = 1
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(21, 18)
        Me.TextBox52.TabIndex = 593
        Me.TextBox52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox51
        '
        Me.TextBox51.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox51.Enabled = False
        Me.TextBox51.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox51.ForeColor = System.Drawing.Color.Black
        Me.TextBox51.Location = New System.Drawing.Point(719, 84)
        Me.TextBox51.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox51.MaxLength = 1
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(21, 18)
        Me.TextBox51.TabIndex = 592
        Me.TextBox51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox50
        '
        Me.TextBox50.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox50.Enabled = False
        Me.TextBox50.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox50.ForeColor = System.Drawing.Color.Black
        Me.TextBox50.Location = New System.Drawing.Point(698, 84)
        Me.TextBox50.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox50.MaxLength = 1
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(21, 18)
        Me.TextBox50.TabIndex = 591
        Me.TextBox50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox49
        '
        Me.TextBox49.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox49.Enabled = False
        Me.TextBox49.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox49.ForeColor = System.Drawing.Color.Black
        Me.TextBox49.Location = New System.Drawing.Point(559, 133)
        Me.TextBox49.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox49.MaxLength = 0
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(196, 18)
        Me.TextBox49.TabIndex = 590
        '
        'TextBox48
        '
        Me.TextBox48.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox48.Enabled = False
        Me.TextBox48.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox48.ForeColor = System.Drawing.Color.Black
        Me.TextBox48.Location = New System.Drawing.Point(51, 133)
        Me.TextBox48.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox48.MaxLength = 0
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(500, 18)
        Me.TextBox48.TabIndex = 589
        '
        'C1PictureBox5
        '
        Me.C1PictureBox5.BackgroundImage = Global.WindowsApplication_PR.My.Resources.Resources._20_f943a_1
        Me.C1PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox5.Name = "C1PictureBox5"
    End Sub

End Class
