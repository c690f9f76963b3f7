Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'TextBox399
        '
        Me.TextBox399.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox399.Enabled = False
        Me.TextBox399.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743184), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox399.ForeColor = System.Drawing.Color.Black
        Me.TextBox399.Location = New System.Drawing.Point(570, 430)
        Me.TextBox399.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox399.MaxLength = 20
        Me.TextBox399.Name = UIStyleModule.TextResources.GetText(743228)
        Me.TextBox399.Size = New System.Drawing.Size(101, 17)
        Me.TextBox399.TabIndex = 773
        Me.TextBox399.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox400
        '
        Me.TextBox400.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox400.Enabled = False
        Me.TextBox400.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743252), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox400.ForeColor = System.Drawing.Color.Black
        Me.TextBox400.Location = New System.Drawing.Point(570, 447)
        Me.TextBox400.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox400.MaxLength = 20
        Me.TextBox400.Name = UIStyleModule.TextResources.GetText(743296)
        Me.TextBox400.Size = New System.Drawing.Size(101, 17)
        Me.TextBox400.TabIndex = 772
        Me.TextBox400.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox401
        '
        Me.TextBox401.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox401.Enabled = False
        Me.TextBox401.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743320), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox401.ForeColor = System.Drawing.Color.Black
        Me.TextBox401.Location = New System.Drawing.Point(570, 464)
        Me.TextBox401.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox401.MaxLength = 20
        Me.TextBox401.Name = UIStyleModule.TextResources.GetText(743364)
        Me.TextBox401.Size = New System.Drawing.Size(101, 17)
        Me.TextBox401.TabIndex = 771
        Me.TextBox401.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox402
        '
        Me.TextBox402.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox402.Enabled = False
        Me.TextBox402.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743388), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox402.ForeColor = System.Drawing.Color.Black
        Me.TextBox402.Location = New System.Drawing.Point(570, 481)
        Me.TextBox402.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox402.MaxLength = 20
        Me.TextBox402.Name = UIStyleModule.TextResources.GetText(743432)
        Me.TextBox402.Size = New System.Drawing.Size(101, 17)
        Me.TextBox402.TabIndex = 770
        Me.TextBox402.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox403
        '
        Me.TextBox403.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox403.Enabled = False
        Me.TextBox403.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743456), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox403.ForeColor = System.Drawing.Color.Black
        Me.TextBox403.Location = New System.Drawing.Point(570, 498)
        Me.TextBox403.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox403.MaxLength = 20
        Me.TextBox403.Name = UIStyleModule.TextResources.GetText(743500)
        Me.TextBox403.Size = New System.Drawing.Size(101, 17)
        Me.TextBox403.TabIndex = 769
        Me.TextBox403.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox404
        '
        Me.TextBox404.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox404.Enabled = False
        Me.TextBox404.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743524), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox404.ForeColor = System.Drawing.Color.Black
        Me.TextBox404.Location = New System.Drawing.Point(570, 515)
        Me.TextBox404.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox404.MaxLength = 20
        Me.TextBox404.Name = UIStyleModule.TextResources.GetText(743568)
        Me.TextBox404.Size = New System.Drawing.Size(101, 17)
        Me.TextBox404.TabIndex = 768
        Me.TextBox404.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox405
        '
        Me.TextBox405.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox405.Enabled = False
        Me.TextBox405.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743592), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox405.ForeColor = System.Drawing.Color.Black
        Me.TextBox405.Location = New System.Drawing.Point(570, 532)
        Me.TextBox405.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox405.MaxLength = 20
        Me.TextBox405.Name = UIStyleModule.TextResources.GetText(743636)
        Me.TextBox405.Size = New System.Drawing.Size(101, 17)
        Me.TextBox405.TabIndex = 767
        Me.TextBox405.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox406
        '
        Me.TextBox406.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox406.Enabled = False
        Me.TextBox406.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743660), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox406.ForeColor = System.Drawing.Color.Black
        Me.TextBox406.Location = New System.Drawing.Point(570, 549)
        Me.TextBox406.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox406.MaxLength = 20
        Me.TextBox406.Name = UIStyleModule.TextResources.GetText(743704)
        Me.TextBox406.Size = New System.Drawing.Size(101, 17)
        Me.TextBox406.TabIndex = 766
        Me.TextBox406.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox407
        '
        Me.TextBox407.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox407.Enabled = False
        Me.TextBox407.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743728), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox407.ForeColor = System.Drawing.Color.Black
        Me.TextBox407.Location = New System.Drawing.Point(570, 566)
        Me.TextBox407.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox407.MaxLength = 20
        Me.TextBox407.Name = UIStyleModule.TextResources.GetText(743772)
        Me.TextBox407.Size = New System.Drawing.Size(101, 17)
        Me.TextBox407.TabIndex = 765
        Me.TextBox407.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox408
        '
        Me.TextBox408.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox408.Enabled = False
        Me.TextBox408.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743796), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox408.ForeColor = System.Drawing.Color.Black
        Me.TextBox408.Location = New System.Drawing.Point(570, 583)
        Me.TextBox408.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox408.MaxLength = 20
        Me.TextBox408.Name = UIStyleModule.TextResources.GetText(743840)
        Me.TextBox408.Size = New System.Drawing.Size(101, 17)
        Me.TextBox408.TabIndex = 764
        Me.TextBox408.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox409
        '
        Me.TextBox409.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox409.Enabled = False
        Me.TextBox409.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743864), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox409.ForeColor = System.Drawing.Color.Black
        Me.TextBox409.Location = New System.Drawing.Point(570, 600)
        Me.TextBox409.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox409.MaxLength = 20
        Me.TextBox409.Name = UIStyleModule.TextResources.GetText(743908)
        Me.TextBox409.Size = New System.Drawing.Size(101, 17)
        Me.TextBox409.TabIndex = 763
        Me.TextBox409.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox410
        '
        Me.TextBox410.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox410.Enabled = False
        Me.TextBox410.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(743932), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox410.ForeColor = System.Drawing.Color.Black
        Me.TextBox410.Location = New System.Drawing.Point(570, 617)
        Me.TextBox410.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox410.MaxLength = 20
        Me.TextBox410.Name = UIStyleModule.TextResources.GetText(743976)
        Me.TextBox410.Size = New System.Drawing.Size(101, 17)
        Me.TextBox410.TabIndex = 762
        Me.TextBox410.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox411
        '
        Me.TextBox411.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox411.Enabled = False
        Me.TextBox411.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744000), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox411.ForeColor = System.Drawing.Color.Black
        Me.TextBox411.Location = New System.Drawing.Point(570, 634)
        Me.TextBox411.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox411.MaxLength = 20
        Me.TextBox411.Name = UIStyleModule.TextResources.GetText(744044)
        Me.TextBox411.Size = New System.Drawing.Size(101, 17)
        Me.TextBox411.TabIndex = 761
        Me.TextBox411.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox412
        '
        Me.TextBox412.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox412.Enabled = False
        Me.TextBox412.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744068), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox412.ForeColor = System.Drawing.Color.Black
        Me.TextBox412.Location = New System.Drawing.Point(690, 396)
        Me.TextBox412.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox412.MaxLength = 20
        Me.TextBox412.Name = UIStyleModule.TextResources.GetText(744112)
        Me.TextBox412.Size = New System.Drawing.Size(111, 17)
        Me.TextBox412.TabIndex = 760
        Me.TextBox412.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox382
        '
        Me.TextBox382.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox382.Enabled = False
        Me.TextBox382.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744136), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox382.ForeColor = System.Drawing.Color.Black
        Me.TextBox382.Location = New System.Drawing.Point(439, 396)
        Me.TextBox382.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox382.MaxLength = 20
        Me.TextBox382.Name = UIStyleModule.TextResources.GetText(744180)
        Me.TextBox382.Size = New System.Drawing.Size(111, 17)
        Me.TextBox382.TabIndex = 759
        Me.TextBox382.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox383
        '
        Me.TextBox383.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox383.Enabled = False
        Me.TextBox383.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744204), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox383.ForeColor = System.Drawing.Color.Black
        Me.TextBox383.Location = New System.Drawing.Point(439, 413)
        Me.TextBox383.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox383.MaxLength = 20
        Me.TextBox383.Name = UIStyleModule.TextResources.GetText(744248)
        Me.TextBox383.Size = New System.Drawing.Size(111, 17)
        Me.TextBox383.TabIndex = 758
        Me.TextBox383.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox384
        '
        Me.TextBox384.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox384.Enabled = False
        Me.TextBox384.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744272), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox384.ForeColor = System.Drawing.Color.Black
        Me.TextBox384.Location = New System.Drawing.Point(439, 430)
        Me.TextBox384.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox384.MaxLength = 20
        Me.TextBox384.Name = UIStyleModule.TextResources.GetText(744316)
        Me.TextBox384.Size = New System.Drawing.Size(111, 17)
        Me.TextBox384.TabIndex = 757
        Me.TextBox384.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox385
        '
        Me.TextBox385.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox385.Enabled = False
        Me.TextBox385.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744340), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox385.ForeColor = System.Drawing.Color.Black
        Me.TextBox385.Location = New System.Drawing.Point(439, 447)
        Me.TextBox385.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox385.MaxLength = 20
        Me.TextBox385.Name = UIStyleModule.TextResources.GetText(744384)
        Me.TextBox385.Size = New System.Drawing.Size(111, 17)
        Me.TextBox385.TabIndex = 756
        Me.TextBox385.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox386
        '
        Me.TextBox386.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox386.Enabled = False
        Me.TextBox386.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744408), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox386.ForeColor = System.Drawing.Color.Black
        Me.TextBox386.Location = New System.Drawing.Point(439, 464)
        Me.TextBox386.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox386.MaxLength = 20
        Me.TextBox386.Name = UIStyleModule.TextResources.GetText(744452)
        Me.TextBox386.Size = New System.Drawing.Size(111, 17)
        Me.TextBox386.TabIndex = 755
        Me.TextBox386.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox387
        '
        Me.TextBox387.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox387.Enabled = False
        Me.TextBox387.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744476), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox387.ForeColor = System.Drawing.Color.Black
        Me.TextBox387.Location = New System.Drawing.Point(439, 481)
        Me.TextBox387.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox387.MaxLength = 20
        Me.TextBox387.Name = UIStyleModule.TextResources.GetText(744520)
        Me.TextBox387.Size = New System.Drawing.Size(111, 17)
        Me.TextBox387.TabIndex = 754
        Me.TextBox387.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox388
        '
        Me.TextBox388.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox388.Enabled = False
        Me.TextBox388.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744544), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox388.ForeColor = System.Drawing.Color.Black
        Me.TextBox388.Location = New System.Drawing.Point(439, 498)
        Me.TextBox388.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox388.MaxLength = 20
        Me.TextBox388.Name = UIStyleModule.TextResources.GetText(744588)
        Me.TextBox388.Size = New System.Drawing.Size(111, 17)
        Me.TextBox388.TabIndex = 753
        Me.TextBox388.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox389
        '
        Me.TextBox389.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox389.Enabled = False
        Me.TextBox389.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744612), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox389.ForeColor = System.Drawing.Color.Black
        Me.TextBox389.Location = New System.Drawing.Point(439, 515)
        Me.TextBox389.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox389.MaxLength = 20
        Me.TextBox389.Name = UIStyleModule.TextResources.GetText(744656)
        Me.TextBox389.Size = New System.Drawing.Size(111, 17)
        Me.TextBox389.TabIndex = 752
        Me.TextBox389.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox390
        '
        Me.TextBox390.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox390.Enabled = False
        Me.TextBox390.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744680), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox390.ForeColor = System.Drawing.Color.Black
        Me.TextBox390.Location = New System.Drawing.Point(439, 532)
        Me.TextBox390.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox390.MaxLength = 20
        Me.TextBox390.Name = UIStyleModule.TextResources.GetText(744724)
        Me.TextBox390.Size = New System.Drawing.Size(111, 17)
        Me.TextBox390.TabIndex = 751
        Me.TextBox390.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox391
        '
        Me.TextBox391.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox391.Enabled = False
        Me.TextBox391.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744748), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox391.ForeColor = System.Drawing.Color.Black
        Me.TextBox391.Location = New System.Drawing.Point(439, 549)
        Me.TextBox391.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox391.MaxLength = 20
        Me.TextBox391.Name = UIStyleModule.TextResources.GetText(744792)
        Me.TextBox391.Size = New System.Drawing.Size(111, 17)
        Me.TextBox391.TabIndex = 750
        Me.TextBox391.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox392
        '
        Me.TextBox392.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox392.Enabled = False
        Me.TextBox392.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744816), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox392.ForeColor = System.Drawing.Color.Black
        Me.TextBox392.Location = New System.Drawing.Point(439, 566)
        Me.TextBox392.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox392.MaxLength = 20
        Me.TextBox392.Name = UIStyleModule.TextResources.GetText(744860)
        Me.TextBox392.Size = New System.Drawing.Size(111, 17)
        Me.TextBox392.TabIndex = 749
        Me.TextBox392.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox393
        '
        Me.TextBox393.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox393.Enabled = False
        Me.TextBox393.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744884), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox393.ForeColor = System.Drawing.Color.Black
        Me.TextBox393.Location = New System.Drawing.Point(439, 583)
        Me.TextBox393.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox393.MaxLength = 20
        Me.TextBox393.Name = UIStyleModule.TextResources.GetText(744928)
        Me.TextBox393.Size = New System.Drawing.Size(111, 17)
        Me.TextBox393.TabIndex = 748
        Me.TextBox393.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox394
        '
        Me.TextBox394.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox394.Enabled = False
        Me.TextBox394.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(744952), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox394.ForeColor = System.Drawing.Color.Black
        Me.TextBox394.Location = New System.Drawing.Point(439, 600)
        Me.TextBox394.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox394.MaxLength = 20
        Me.TextBox394.Name = UIStyleModule.TextResources.GetText(744996)
        Me.TextBox394.Size = New System.Drawing.Size(111, 17)
        Me.TextBox394.TabIndex = 747
        Me.TextBox394.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox395
        '
        Me.TextBox395.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox395.Enabled = False
        Me.TextBox395.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745020), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox395.ForeColor = System.Drawing.Color.Black
        Me.TextBox395.Location = New System.Drawing.Point(439, 617)
        Me.TextBox395.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox395.MaxLength = 20
        Me.TextBox395.Name = UIStyleModule.TextResources.GetText(745064)
        Me.TextBox395.Size = New System.Drawing.Size(111, 17)
        Me.TextBox395.TabIndex = 746
        Me.TextBox395.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox396
        '
        Me.TextBox396.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox396.Enabled = False
        Me.TextBox396.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745088), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox396.ForeColor = System.Drawing.Color.Black
        Me.TextBox396.Location = New System.Drawing.Point(439, 634)
        Me.TextBox396.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox396.MaxLength = 20
        Me.TextBox396.Name = UIStyleModule.TextResources.GetText(745132)
        Me.TextBox396.Size = New System.Drawing.Size(111, 17)
        Me.TextBox396.TabIndex = 745
        Me.TextBox396.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox367
        '
        Me.TextBox367.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox367.Enabled = False
        Me.TextBox367.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745156), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox367.ForeColor = System.Drawing.Color.Black
        Me.TextBox367.Location = New System.Drawing.Point(320, 396)
        Me.TextBox367.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox367.MaxLength = 20
        Me.TextBox367.Name = UIStyleModule.TextResources.GetText(745200)
        Me.TextBox367.Size = New System.Drawing.Size(99, 17)
        Me.TextBox367.TabIndex = 744
        Me.TextBox367.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox368
        '
        Me.TextBox368.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox368.Enabled = False
        Me.TextBox368.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745224), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox368.ForeColor = System.Drawing.Color.Black
        Me.TextBox368.Location = New System.Drawing.Point(320, 413)
        Me.TextBox368.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox368.MaxLength = 20
        Me.TextBox368.Name = UIStyleModule.TextResources.GetText(745268)
        Me.TextBox368.Size = New System.Drawing.Size(99, 17)
        Me.TextBox368.TabIndex = 743
        Me.TextBox368.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox369
        '
        Me.TextBox369.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox369.Enabled = False
        Me.TextBox369.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745292), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox369.ForeColor = System.Drawing.Color.Black
        Me.TextBox369.Location = New System.Drawing.Point(320, 430)
        Me.TextBox369.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox369.MaxLength = 20
        Me.TextBox369.Name = UIStyleModule.TextResources.GetText(745336)
        Me.TextBox369.Size = New System.Drawing.Size(99, 17)
        Me.TextBox369.TabIndex = 742
        Me.TextBox369.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox370
        '
        Me.TextBox370.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox370.Enabled = False
        Me.TextBox370.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745360), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox370.ForeColor = System.Drawing.Color.Black
        Me.TextBox370.Location = New System.Drawing.Point(320, 447)
        Me.TextBox370.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox370.MaxLength = 20
        Me.TextBox370.Name = UIStyleModule.TextResources.GetText(745404)
        Me.TextBox370.Size = New System.Drawing.Size(99, 17)
        Me.TextBox370.TabIndex = 741
        Me.TextBox370.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox371
        '
        Me.TextBox371.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox371.Enabled = False
        Me.TextBox371.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745428), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox371.ForeColor = System.Drawing.Color.Black
        Me.TextBox371.Location = New System.Drawing.Point(320, 464)
        Me.TextBox371.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox371.MaxLength = 20
        Me.TextBox371.Name = UIStyleModule.TextResources.GetText(745472)
        Me.TextBox371.Size = New System.Drawing.Size(99, 17)
        Me.TextBox371.TabIndex = 740
        Me.TextBox371.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox372
        '
        Me.TextBox372.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox372.Enabled = False
        Me.TextBox372.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745496), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox372.ForeColor = System.Drawing.Color.Black
        Me.TextBox372.Location = New System.Drawing.Point(320, 481)
        Me.TextBox372.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox372.MaxLength = 20
        Me.TextBox372.Name = UIStyleModule.TextResources.GetText(745540)
        Me.TextBox372.Size = New System.Drawing.Size(99, 17)
        Me.TextBox372.TabIndex = 739
        Me.TextBox372.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox373
        '
        Me.TextBox373.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox373.Enabled = False
        Me.TextBox373.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745564), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox373.ForeColor = System.Drawing.Color.Black
        Me.TextBox373.Location = New System.Drawing.Point(320, 498)
        Me.TextBox373.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox373.MaxLength = 20
        Me.TextBox373.Name = UIStyleModule.TextResources.GetText(745608)
        Me.TextBox373.Size = New System.Drawing.Size(99, 17)
        Me.TextBox373.TabIndex = 738
        Me.TextBox373.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox374
        '
        Me.TextBox374.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox374.Enabled = False
        Me.TextBox374.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745632), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox374.ForeColor = System.Drawing.Color.Black
        Me.TextBox374.Location = New System.Drawing.Point(320, 515)
        Me.TextBox374.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox374.MaxLength = 20
        Me.TextBox374.Name = UIStyleModule.TextResources.GetText(745676)
        Me.TextBox374.Size = New System.Drawing.Size(99, 17)
        Me.TextBox374.TabIndex = 737
        Me.TextBox374.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox375
        '
        Me.TextBox375.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox375.Enabled = False
        Me.TextBox375.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745700), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox375.ForeColor = System.Drawing.Color.Black
        Me.TextBox375.Location = New System.Drawing.Point(320, 532)
        Me.TextBox375.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox375.MaxLength = 20
        Me.TextBox375.Name = UIStyleModule.TextResources.GetText(745744)
        Me.TextBox375.Size = New System.Drawing.Size(99, 17)
        Me.TextBox375.TabIndex = 736
        Me.TextBox375.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox376
        '
        Me.TextBox376.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox376.Enabled = False
        Me.TextBox376.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745768), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox376.ForeColor = System.Drawing.Color.Black
        Me.TextBox376.Location = New System.Drawing.Point(320, 549)
        Me.TextBox376.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox376.MaxLength = 20
        Me.TextBox376.Name = UIStyleModule.TextResources.GetText(745812)
        Me.TextBox376.Size = New System.Drawing.Size(99, 17)
        Me.TextBox376.TabIndex = 735
        Me.TextBox376.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox377
        '
        Me.TextBox377.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox377.Enabled = False
        Me.TextBox377.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745836), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox377.ForeColor = System.Drawing.Color.Black
        Me.TextBox377.Location = New System.Drawing.Point(320, 566)
        Me.TextBox377.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox377.MaxLength = 20
        Me.TextBox377.Name = UIStyleModule.TextResources.GetText(745880)
        Me.TextBox377.Size = New System.Drawing.Size(99, 17)
        Me.TextBox377.TabIndex = 734
        Me.TextBox377.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox378
        '
        Me.TextBox378.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox378.Enabled = False
        Me.TextBox378.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745904), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox378.ForeColor = System.Drawing.Color.Black
        Me.TextBox378.Location = New System.Drawing.Point(320, 583)
        Me.TextBox378.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox378.MaxLength = 20
        Me.TextBox378.Name = UIStyleModule.TextResources.GetText(745948)
        Me.TextBox378.Size = New System.Drawing.Size(99, 17)
        Me.TextBox378.TabIndex = 733
        Me.TextBox378.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox379
        '
        Me.TextBox379.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox379.Enabled = False
        Me.TextBox379.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(745972), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox379.ForeColor = System.Drawing.Color.Black
        Me.TextBox379.Location = New System.Drawing.Point(320, 600)
        Me.TextBox379.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox379.MaxLength = 20
        Me.TextBox379.Name = UIStyleModule.TextResources.GetText(746016)
        Me.TextBox379.Size = New System.Drawing.Size(99, 17)
        Me.TextBox379.TabIndex = 732
        Me.TextBox379.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox380
        '
        Me.TextBox380.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox380.Enabled = False
        Me.TextBox380.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746040), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox380.ForeColor = System.Drawing.Color.Black
        Me.TextBox380.Location = New System.Drawing.Point(320, 617)
        Me.TextBox380.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox380.MaxLength = 20
        Me.TextBox380.Name = UIStyleModule.TextResources.GetText(746084)
        Me.TextBox380.Size = New System.Drawing.Size(99, 17)
        Me.TextBox380.TabIndex = 731
        Me.TextBox380.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox381
        '
        Me.TextBox381.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox381.Enabled = False
        Me.TextBox381.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746108), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox381.ForeColor = System.Drawing.Color.Black
        Me.TextBox381.Location = New System.Drawing.Point(320, 634)
        Me.TextBox381.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox381.MaxLength = 20
        Me.TextBox381.Name = UIStyleModule.TextResources.GetText(746152)
        Me.TextBox381.Size = New System.Drawing.Size(99, 17)
        Me.TextBox381.TabIndex = 730
        Me.TextBox381.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox351
        '
        Me.TextBox351.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox351.Enabled = False
        Me.TextBox351.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746176), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox351.ForeColor = System.Drawing.Color.Black
        Me.TextBox351.Location = New System.Drawing.Point(190, 396)
        Me.TextBox351.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox351.MaxLength = 20
        Me.TextBox351.Name = UIStyleModule.TextResources.GetText(746220)
        Me.TextBox351.Size = New System.Drawing.Size(111, 17)
        Me.TextBox351.TabIndex = 729
        Me.TextBox351.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox352
        '
        Me.TextBox352.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox352.Enabled = False
        Me.TextBox352.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746244), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox352.ForeColor = System.Drawing.Color.Black
        Me.TextBox352.Location = New System.Drawing.Point(190, 413)
        Me.TextBox352.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox352.MaxLength = 20
        Me.TextBox352.Name = UIStyleModule.TextResources.GetText(746288)
        Me.TextBox352.Size = New System.Drawing.Size(111, 17)
        Me.TextBox352.TabIndex = 728
        Me.TextBox352.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox353
        '
        Me.TextBox353.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox353.Enabled = False
        Me.TextBox353.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746312), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox353.ForeColor = System.Drawing.Color.Black
        Me.TextBox353.Location = New System.Drawing.Point(190, 430)
        Me.TextBox353.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox353.MaxLength = 20
        Me.TextBox353.Name = UIStyleModule.TextResources.GetText(746356)
        Me.TextBox353.Size = New System.Drawing.Size(111, 17)
        Me.TextBox353.TabIndex = 727
        Me.TextBox353.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox354
        '
        Me.TextBox354.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox354.Enabled = False
        Me.TextBox354.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746380), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox354.ForeColor = System.Drawing.Color.Black
        Me.TextBox354.Location = New System.Drawing.Point(190, 447)
        Me.TextBox354.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox354.MaxLength = 20
        Me.TextBox354.Name = UIStyleModule.TextResources.GetText(746424)
        Me.TextBox354.Size = New System.Drawing.Size(111, 17)
        Me.TextBox354.TabIndex = 726
        Me.TextBox354.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox355
        '
        Me.TextBox355.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox355.Enabled = False
        Me.TextBox355.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746448), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox355.ForeColor = System.Drawing.Color.Black
        Me.TextBox355.Location = New System.Drawing.Point(190, 464)
        Me.TextBox355.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox355.MaxLength = 20
        Me.TextBox355.Name = UIStyleModule.TextResources.GetText(746492)
        Me.TextBox355.Size = New System.Drawing.Size(111, 17)
        Me.TextBox355.TabIndex = 725
        Me.TextBox355.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox356
        '
        Me.TextBox356.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox356.Enabled = False
        Me.TextBox356.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746516), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox356.ForeColor = System.Drawing.Color.Black
        Me.TextBox356.Location = New System.Drawing.Point(190, 481)
        Me.TextBox356.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox356.MaxLength = 20
        Me.TextBox356.Name = UIStyleModule.TextResources.GetText(746560)
        Me.TextBox356.Size = New System.Drawing.Size(111, 17)
        Me.TextBox356.TabIndex = 724
        Me.TextBox356.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox357
        '
        Me.TextBox357.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox357.Enabled = False
        Me.TextBox357.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746584), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox357.ForeColor = System.Drawing.Color.Black
        Me.TextBox357.Location = New System.Drawing.Point(190, 498)
        Me.TextBox357.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox357.MaxLength = 20
        Me.TextBox357.Name = UIStyleModule.TextResources.GetText(746628)
        Me.TextBox357.Size = New System.Drawing.Size(111, 17)
        Me.TextBox357.TabIndex = 723
        Me.TextBox357.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox358
        '
        Me.TextBox358.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox358.Enabled = False
        Me.TextBox358.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746652), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox358.ForeColor = System.Drawing.Color.Black
        Me.TextBox358.Location = New System.Drawing.Point(190, 515)
        Me.TextBox358.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox358.MaxLength = 20
        Me.TextBox358.Name = UIStyleModule.TextResources.GetText(746696)
        Me.TextBox358.Size = New System.Drawing.Size(111, 17)
        Me.TextBox358.TabIndex = 722
        Me.TextBox358.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox359
        '
        Me.TextBox359.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox359.Enabled = False
        Me.TextBox359.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746720), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox359.ForeColor = System.Drawing.Color.Black
        Me.TextBox359.Location = New System.Drawing.Point(190, 532)
        Me.TextBox359.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox359.MaxLength = 20
        Me.TextBox359.Name = UIStyleModule.TextResources.GetText(746764)
        Me.TextBox359.Size = New System.Drawing.Size(111, 17)
        Me.TextBox359.TabIndex = 721
        Me.TextBox359.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox360
        '
        Me.TextBox360.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox360.Enabled = False
        Me.TextBox360.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746788), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox360.ForeColor = System.Drawing.Color.Black
        Me.TextBox360.Location = New System.Drawing.Point(190, 549)
        Me.TextBox360.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox360.MaxLength = 20
        Me.TextBox360.Name = UIStyleModule.TextResources.GetText(746832)
        Me.TextBox360.Size = New System.Drawing.Size(111, 17)
        Me.TextBox360.TabIndex = 720
        Me.TextBox360.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox361
        '
        Me.TextBox361.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox361.Enabled = False
        Me.TextBox361.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746856), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox361.ForeColor = System.Drawing.Color.Black
        Me.TextBox361.Location = New System.Drawing.Point(190, 566)
        Me.TextBox361.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox361.MaxLength = 20
        Me.TextBox361.Name = UIStyleModule.TextResources.GetText(746900)
        Me.TextBox361.Size = New System.Drawing.Size(111, 17)
        Me.TextBox361.TabIndex = 719
        Me.TextBox361.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox362
        '
        Me.TextBox362.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox362.Enabled = False
        Me.TextBox362.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746924), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox362.ForeColor = System.Drawing.Color.Black
        Me.TextBox362.Location = New System.Drawing.Point(190, 583)
        Me.TextBox362.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox362.MaxLength = 20
        Me.TextBox362.Name = UIStyleModule.TextResources.GetText(746968)
        Me.TextBox362.Size = New System.Drawing.Size(111, 17)
        Me.TextBox362.TabIndex = 718
        Me.TextBox362.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox363
        '
        Me.TextBox363.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox363.Enabled = False
        Me.TextBox363.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(746992), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox363.ForeColor = System.Drawing.Color.Black
        Me.TextBox363.Location = New System.Drawing.Point(190, 600)
        Me.TextBox363.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox363.MaxLength = 20
        Me.TextBox363.Name = UIStyleModule.TextResources.GetText(747036)
        Me.TextBox363.Size = New System.Drawing.Size(111, 17)
        Me.TextBox363.TabIndex = 717
        Me.TextBox363.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox364
        '
        Me.TextBox364.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox364.Enabled = False
        Me.TextBox364.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(747060), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox364.ForeColor = System.Drawing.Color.Black
        Me.TextBox364.Location = New System.Drawing.Point(190, 617)
        Me.TextBox364.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox364.MaxLength = 20
        Me.TextBox364.Name = UIStyleModule.TextResources.GetText(747104)
        Me.TextBox364.Size = New System.Drawing.Size(111, 17)
        Me.TextBox364.TabIndex = 716
        Me.TextBox364.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox365
        '
        Me.TextBox365.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox365.Enabled = False
        Me.TextBox365.Font = New System.Drawing.Font(UIStyleModule.TextResources.GetText(747128), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox365.ForeColor = System.Drawing.Color.Black
    End Sub
End Class
