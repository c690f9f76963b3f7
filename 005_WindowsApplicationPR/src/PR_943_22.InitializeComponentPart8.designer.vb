Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'TextBox386
        '
        Me.TextBox386.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox387
        '
        Me.TextBox387.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox387.Enabled = False
        Me.TextBox387.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675164), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox387.ForeColor = System.Drawing.Color.Black
        Me.TextBox387.Location = New System.Drawing.Point(439, 481)
        Me.TextBox387.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox387.MaxLength = 20
        Me.TextBox387.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675208)
        Me.TextBox387.Size = New System.Drawing.Size(111, 17)
        Me.TextBox387.TabIndex = 754
        Me.TextBox387.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox388
        '
        Me.TextBox388.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox388.Enabled = False
        Me.TextBox388.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675232), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox388.ForeColor = System.Drawing.Color.Black
        Me.TextBox388.Location = New System.Drawing.Point(439, 498)
        Me.TextBox388.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox388.MaxLength = 20
        Me.TextBox388.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675276)
        Me.TextBox388.Size = New System.Drawing.Size(111, 17)
        Me.TextBox388.TabIndex = 753
        Me.TextBox388.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox389
        '
        Me.TextBox389.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox389.Enabled = False
        Me.TextBox389.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675300), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox389.ForeColor = System.Drawing.Color.Black
        Me.TextBox389.Location = New System.Drawing.Point(439, 515)
        Me.TextBox389.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox389.MaxLength = 20
        Me.TextBox389.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675344)
        Me.TextBox389.Size = New System.Drawing.Size(111, 17)
        Me.TextBox389.TabIndex = 752
        Me.TextBox389.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox390
        '
        Me.TextBox390.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox390.Enabled = False
        Me.TextBox390.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675368), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox390.ForeColor = System.Drawing.Color.Black
        Me.TextBox390.Location = New System.Drawing.Point(439, 532)
        Me.TextBox390.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox390.MaxLength = 20
        Me.TextBox390.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675412)
        Me.TextBox390.Size = New System.Drawing.Size(111, 17)
        Me.TextBox390.TabIndex = 751
        Me.TextBox390.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox391
        '
        Me.TextBox391.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox391.Enabled = False
        Me.TextBox391.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675436), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox391.ForeColor = System.Drawing.Color.Black
        Me.TextBox391.Location = New System.Drawing.Point(439, 549)
        Me.TextBox391.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox391.MaxLength = 20
        Me.TextBox391.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675480)
        Me.TextBox391.Size = New System.Drawing.Size(111, 17)
        Me.TextBox391.TabIndex = 750
        Me.TextBox391.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox392
        '
        Me.TextBox392.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox392.Enabled = False
        Me.TextBox392.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675504), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox392.ForeColor = System.Drawing.Color.Black
        Me.TextBox392.Location = New System.Drawing.Point(439, 566)
        Me.TextBox392.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox392.MaxLength = 20
        Me.TextBox392.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675548)
        Me.TextBox392.Size = New System.Drawing.Size(111, 17)
        Me.TextBox392.TabIndex = 749
        Me.TextBox392.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox393
        '
        Me.TextBox393.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox393.Enabled = False
        Me.TextBox393.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675572), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox393.ForeColor = System.Drawing.Color.Black
        Me.TextBox393.Location = New System.Drawing.Point(439, 583)
        Me.TextBox393.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox393.MaxLength = 20
        Me.TextBox393.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675616)
        Me.TextBox393.Size = New System.Drawing.Size(111, 17)
        Me.TextBox393.TabIndex = 748
        Me.TextBox393.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox394
        '
        Me.TextBox394.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox394.Enabled = False
        Me.TextBox394.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675640), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox394.ForeColor = System.Drawing.Color.Black
        Me.TextBox394.Location = New System.Drawing.Point(439, 600)
        Me.TextBox394.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox394.MaxLength = 20
        Me.TextBox394.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675684)
        Me.TextBox394.Size = New System.Drawing.Size(111, 17)
        Me.TextBox394.TabIndex = 747
        Me.TextBox394.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox395
        '
        Me.TextBox395.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox395.Enabled = False
        Me.TextBox395.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675708), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox395.ForeColor = System.Drawing.Color.Black
        Me.TextBox395.Location = New System.Drawing.Point(439, 617)
        Me.TextBox395.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox395.MaxLength = 20
        Me.TextBox395.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675752)
        Me.TextBox395.Size = New System.Drawing.Size(111, 17)
        Me.TextBox395.TabIndex = 746
        Me.TextBox395.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox396
        '
        Me.TextBox396.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox396.Enabled = False
        Me.TextBox396.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675776), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox396.ForeColor = System.Drawing.Color.Black
        Me.TextBox396.Location = New System.Drawing.Point(439, 634)
        Me.TextBox396.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox396.MaxLength = 20
        Me.TextBox396.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675820)
        Me.TextBox396.Size = New System.Drawing.Size(111, 17)
        Me.TextBox396.TabIndex = 745
        Me.TextBox396.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox367
        '
        Me.TextBox367.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox367.Enabled = False
        Me.TextBox367.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675844), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox367.ForeColor = System.Drawing.Color.Black
        Me.TextBox367.Location = New System.Drawing.Point(320, 396)
        Me.TextBox367.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox367.MaxLength = 20
        Me.TextBox367.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675888)
        Me.TextBox367.Size = New System.Drawing.Size(99, 17)
        Me.TextBox367.TabIndex = 744
        Me.TextBox367.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox368
        '
        Me.TextBox368.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox368.Enabled = False
        Me.TextBox368.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675912), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox368.ForeColor = System.Drawing.Color.Black
        Me.TextBox368.Location = New System.Drawing.Point(320, 413)
        Me.TextBox368.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox368.MaxLength = 20
        Me.TextBox368.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675956)
        Me.TextBox368.Size = New System.Drawing.Size(99, 17)
        Me.TextBox368.TabIndex = 743
        Me.TextBox368.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox369
        '
        Me.TextBox369.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox369.Enabled = False
        Me.TextBox369.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675980), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox369.ForeColor = System.Drawing.Color.Black
        Me.TextBox369.Location = New System.Drawing.Point(320, 430)
        Me.TextBox369.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox369.MaxLength = 20
        Me.TextBox369.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676024)
        Me.TextBox369.Size = New System.Drawing.Size(99, 17)
        Me.TextBox369.TabIndex = 742
        Me.TextBox369.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox370
        '
        Me.TextBox370.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox370.Enabled = False
        Me.TextBox370.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676048), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox370.ForeColor = System.Drawing.Color.Black
        Me.TextBox370.Location = New System.Drawing.Point(320, 447)
        Me.TextBox370.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox370.MaxLength = 20
        Me.TextBox370.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676092)
        Me.TextBox370.Size = New System.Drawing.Size(99, 17)
        Me.TextBox370.TabIndex = 741
        Me.TextBox370.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox371
        '
        Me.TextBox371.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox371.Enabled = False
        Me.TextBox371.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676116), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox371.ForeColor = System.Drawing.Color.Black
        Me.TextBox371.Location = New System.Drawing.Point(320, 464)
        Me.TextBox371.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox371.MaxLength = 20
        Me.TextBox371.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676160)
        Me.TextBox371.Size = New System.Drawing.Size(99, 17)
        Me.TextBox371.TabIndex = 740
        Me.TextBox371.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox372
        '
        Me.TextBox372.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox372.Enabled = False
        Me.TextBox372.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676184), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox372.ForeColor = System.Drawing.Color.Black
        Me.TextBox372.Location = New System.Drawing.Point(320, 481)
        Me.TextBox372.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox372.MaxLength = 20
        Me.TextBox372.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676228)
        Me.TextBox372.Size = New System.Drawing.Size(99, 17)
        Me.TextBox372.TabIndex = 739
        Me.TextBox372.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox373
        '
        Me.TextBox373.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox373.Enabled = False
        Me.TextBox373.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676252), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox373.ForeColor = System.Drawing.Color.Black
        Me.TextBox373.Location = New System.Drawing.Point(320, 498)
        Me.TextBox373.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox373.MaxLength = 20
        Me.TextBox373.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676296)
        Me.TextBox373.Size = New System.Drawing.Size(99, 17)
        Me.TextBox373.TabIndex = 738
        Me.TextBox373.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox374
        '
        Me.TextBox374.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox374.Enabled = False
        Me.TextBox374.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676320), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox374.ForeColor = System.Drawing.Color.Black
        Me.TextBox374.Location = New System.Drawing.Point(320, 515)
        Me.TextBox374.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox374.MaxLength = 20
        Me.TextBox374.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676364)
        Me.TextBox374.Size = New System.Drawing.Size(99, 17)
        Me.TextBox374.TabIndex = 737
        Me.TextBox374.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox375
        '
        Me.TextBox375.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox375.Enabled = False
        Me.TextBox375.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676388), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox375.ForeColor = System.Drawing.Color.Black
        Me.TextBox375.Location = New System.Drawing.Point(320, 532)
        Me.TextBox375.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox375.MaxLength = 20
        Me.TextBox375.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676432)
        Me.TextBox375.Size = New System.Drawing.Size(99, 17)
        Me.TextBox375.TabIndex = 736
        Me.TextBox375.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox376
        '
        Me.TextBox376.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox376.Enabled = False
        Me.TextBox376.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676456), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox376.ForeColor = System.Drawing.Color.Black
        Me.TextBox376.Location = New System.Drawing.Point(320, 549)
        Me.TextBox376.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox376.MaxLength = 20
        Me.TextBox376.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676500)
        Me.TextBox376.Size = New System.Drawing.Size(99, 17)
        Me.TextBox376.TabIndex = 735
        Me.TextBox376.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox377
        '
        Me.TextBox377.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox377.Enabled = False
        Me.TextBox377.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676524), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox377.ForeColor = System.Drawing.Color.Black
        Me.TextBox377.Location = New System.Drawing.Point(320, 566)
        Me.TextBox377.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox377.MaxLength = 20
        Me.TextBox377.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676568)
        Me.TextBox377.Size = New System.Drawing.Size(99, 17)
        Me.TextBox377.TabIndex = 734
        Me.TextBox377.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox378
        '
        Me.TextBox378.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox378.Enabled = False
        Me.TextBox378.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676592), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox378.ForeColor = System.Drawing.Color.Black
        Me.TextBox378.Location = New System.Drawing.Point(320, 583)
        Me.TextBox378.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox378.MaxLength = 20
        Me.TextBox378.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676636)
        Me.TextBox378.Size = New System.Drawing.Size(99, 17)
        Me.TextBox378.TabIndex = 733
        Me.TextBox378.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox379
        '
        Me.TextBox379.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox379.Enabled = False
        Me.TextBox379.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676660), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox379.ForeColor = System.Drawing.Color.Black
        Me.TextBox379.Location = New System.Drawing.Point(320, 600)
        Me.TextBox379.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox379.MaxLength = 20
        Me.TextBox379.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676704)
        Me.TextBox379.Size = New System.Drawing.Size(99, 17)
        Me.TextBox379.TabIndex = 732
        Me.TextBox379.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox380
        '
        Me.TextBox380.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox380.Enabled = False
        Me.TextBox380.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676728), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox380.ForeColor = System.Drawing.Color.Black
        Me.TextBox380.Location = New System.Drawing.Point(320, 617)
        Me.TextBox380.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox380.MaxLength = 20
        Me.TextBox380.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676772)
        Me.TextBox380.Size = New System.Drawing.Size(99, 17)
        Me.TextBox380.TabIndex = 731
        Me.TextBox380.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox381
        '
        Me.TextBox381.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox381.Enabled = False
        Me.TextBox381.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676796), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox381.ForeColor = System.Drawing.Color.Black
        Me.TextBox381.Location = New System.Drawing.Point(320, 634)
        Me.TextBox381.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox381.MaxLength = 20
        Me.TextBox381.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676840)
        Me.TextBox381.Size = New System.Drawing.Size(99, 17)
        Me.TextBox381.TabIndex = 730
        Me.TextBox381.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox351
        '
        Me.TextBox351.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox351.Enabled = False
        Me.TextBox351.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676864), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox351.ForeColor = System.Drawing.Color.Black
        Me.TextBox351.Location = New System.Drawing.Point(190, 396)
        Me.TextBox351.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox351.MaxLength = 20
        Me.TextBox351.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676908)
        Me.TextBox351.Size = New System.Drawing.Size(111, 17)
        Me.TextBox351.TabIndex = 729
        Me.TextBox351.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox352
        '
        Me.TextBox352.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox352.Enabled = False
        Me.TextBox352.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676932), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox352.ForeColor = System.Drawing.Color.Black
        Me.TextBox352.Location = New System.Drawing.Point(190, 413)
        Me.TextBox352.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox352.MaxLength = 20
        Me.TextBox352.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(676976)
        Me.TextBox352.Size = New System.Drawing.Size(111, 17)
        Me.TextBox352.TabIndex = 728
        Me.TextBox352.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox353
        '
        Me.TextBox353.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox353.Enabled = False
        Me.TextBox353.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677000), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox353.ForeColor = System.Drawing.Color.Black
        Me.TextBox353.Location = New System.Drawing.Point(190, 430)
        Me.TextBox353.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox353.MaxLength = 20
        Me.TextBox353.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677044)
        Me.TextBox353.Size = New System.Drawing.Size(111, 17)
        Me.TextBox353.TabIndex = 727
        Me.TextBox353.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox354
        '
        Me.TextBox354.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox354.Enabled = False
        Me.TextBox354.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677068), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox354.ForeColor = System.Drawing.Color.Black
        Me.TextBox354.Location = New System.Drawing.Point(190, 447)
        Me.TextBox354.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox354.MaxLength = 20
        Me.TextBox354.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677112)
        Me.TextBox354.Size = New System.Drawing.Size(111, 17)
        Me.TextBox354.TabIndex = 726
        Me.TextBox354.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox355
        '
        Me.TextBox355.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox355.Enabled = False
        Me.TextBox355.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677136), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox355.ForeColor = System.Drawing.Color.Black
        Me.TextBox355.Location = New System.Drawing.Point(190, 464)
        Me.TextBox355.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox355.MaxLength = 20
        Me.TextBox355.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677180)
        Me.TextBox355.Size = New System.Drawing.Size(111, 17)
        Me.TextBox355.TabIndex = 725
        Me.TextBox355.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox356
        '
        Me.TextBox356.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox356.Enabled = False
        Me.TextBox356.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677204), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox356.ForeColor = System.Drawing.Color.Black
        Me.TextBox356.Location = New System.Drawing.Point(190, 481)
        Me.TextBox356.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox356.MaxLength = 20
        Me.TextBox356.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677248)
        Me.TextBox356.Size = New System.Drawing.Size(111, 17)
        Me.TextBox356.TabIndex = 724
        Me.TextBox356.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox357
        '
        Me.TextBox357.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox357.Enabled = False
        Me.TextBox357.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677272), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox357.ForeColor = System.Drawing.Color.Black
        Me.TextBox357.Location = New System.Drawing.Point(190, 498)
        Me.TextBox357.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox357.MaxLength = 20
        Me.TextBox357.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677316)
        Me.TextBox357.Size = New System.Drawing.Size(111, 17)
        Me.TextBox357.TabIndex = 723
        Me.TextBox357.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox358
        '
        Me.TextBox358.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox358.Enabled = False
        Me.TextBox358.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677340), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox358.ForeColor = System.Drawing.Color.Black
        Me.TextBox358.Location = New System.Drawing.Point(190, 515)
        Me.TextBox358.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox358.MaxLength = 20
        Me.TextBox358.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677384)
        Me.TextBox358.Size = New System.Drawing.Size(111, 17)
        Me.TextBox358.TabIndex = 722
        Me.TextBox358.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox359
        '
        Me.TextBox359.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox359.Enabled = False
        Me.TextBox359.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677408), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox359.ForeColor = System.Drawing.Color.Black
        Me.TextBox359.Location = New System.Drawing.Point(190, 532)
        Me.TextBox359.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox359.MaxLength = 20
        Me.TextBox359.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677452)
        Me.TextBox359.Size = New System.Drawing.Size(111, 17)
        Me.TextBox359.TabIndex = 721
        Me.TextBox359.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox360
        '
        Me.TextBox360.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox360.Enabled = False
        Me.TextBox360.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677476), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox360.ForeColor = System.Drawing.Color.Black
        Me.TextBox360.Location = New System.Drawing.Point(190, 549)
        Me.TextBox360.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox360.MaxLength = 20
        Me.TextBox360.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677520)
        Me.TextBox360.Size = New System.Drawing.Size(111, 17)
        Me.TextBox360.TabIndex = 720
        Me.TextBox360.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox361
        '
        Me.TextBox361.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox361.Enabled = False
        Me.TextBox361.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677544), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox361.ForeColor = System.Drawing.Color.Black
        Me.TextBox361.Location = New System.Drawing.Point(190, 566)
        Me.TextBox361.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox361.MaxLength = 20
        Me.TextBox361.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677588)
        Me.TextBox361.Size = New System.Drawing.Size(111, 17)
        Me.TextBox361.TabIndex = 719
        Me.TextBox361.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox362
        '
        Me.TextBox362.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox362.Enabled = False
        Me.TextBox362.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677612), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox362.ForeColor = System.Drawing.Color.Black
        Me.TextBox362.Location = New System.Drawing.Point(190, 583)
        Me.TextBox362.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox362.MaxLength = 20
        Me.TextBox362.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677656)
        Me.TextBox362.Size = New System.Drawing.Size(111, 17)
        Me.TextBox362.TabIndex = 718
        Me.TextBox362.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox363
        '
        Me.TextBox363.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox363.Enabled = False
        Me.TextBox363.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677680), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox363.ForeColor = System.Drawing.Color.Black
        Me.TextBox363.Location = New System.Drawing.Point(190, 600)
        Me.TextBox363.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox363.MaxLength = 20
        Me.TextBox363.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677724)
        Me.TextBox363.Size = New System.Drawing.Size(111, 17)
        Me.TextBox363.TabIndex = 717
        Me.TextBox363.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox364
        '
        Me.TextBox364.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox364.Enabled = False
        Me.TextBox364.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677748), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox364.ForeColor = System.Drawing.Color.Black
        Me.TextBox364.Location = New System.Drawing.Point(190, 617)
        Me.TextBox364.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox364.MaxLength = 20
        Me.TextBox364.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677792)
        Me.TextBox364.Size = New System.Drawing.Size(111, 17)
        Me.TextBox364.TabIndex = 716
        Me.TextBox364.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox365
        '
        Me.TextBox365.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox365.Enabled = False
        Me.TextBox365.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677816), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox365.ForeColor = System.Drawing.Color.Black
        Me.TextBox365.Location = New System.Drawing.Point(190, 634)
        Me.TextBox365.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox365.MaxLength = 20
        Me.TextBox365.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677860)
        Me.TextBox365.Size = New System.Drawing.Size(111, 17)
        Me.TextBox365.TabIndex = 715
        Me.TextBox365.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox366
        '
        Me.TextBox366.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox366.Enabled = False
        Me.TextBox366.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677884), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox366.ForeColor = System.Drawing.Color.Black
        Me.TextBox366.Location = New System.Drawing.Point(190, 651)
        Me.TextBox366.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox366.MaxLength = 20
        Me.TextBox366.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677928)
        Me.TextBox366.Size = New System.Drawing.Size(111, 17)
        Me.TextBox366.TabIndex = 714
        Me.TextBox366.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox336
        '
        Me.TextBox336.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox336.Enabled = False
        Me.TextBox336.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677952), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox336.ForeColor = System.Drawing.Color.Black
        Me.TextBox336.Location = New System.Drawing.Point(71, 396)
        Me.TextBox336.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox336.MaxLength = 20
        Me.TextBox336.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(677996)
        Me.TextBox336.Size = New System.Drawing.Size(99, 17)
        Me.TextBox336.TabIndex = 713
        Me.TextBox336.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox337
        '
        Me.TextBox337.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox337.Enabled = False
        Me.TextBox337.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678020), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox337.ForeColor = System.Drawing.Color.Black
        Me.TextBox337.Location = New System.Drawing.Point(71, 413)
        Me.TextBox337.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox337.MaxLength = 20
        Me.TextBox337.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678064)
        Me.TextBox337.Size = New System.Drawing.Size(99, 17)
        Me.TextBox337.TabIndex = 712
        Me.TextBox337.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox338
        '
        Me.TextBox338.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox338.Enabled = False
        Me.TextBox338.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678088), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox338.ForeColor = System.Drawing.Color.Black
        Me.TextBox338.Location = New System.Drawing.Point(71, 430)
        Me.TextBox338.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox338.MaxLength = 20
        Me.TextBox338.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678132)
        Me.TextBox338.Size = New System.Drawing.Size(99, 17)
        Me.TextBox338.TabIndex = 711
        Me.TextBox338.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox339
        '
        Me.TextBox339.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox339.Enabled = False
        Me.TextBox339.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678156), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox339.ForeColor = System.Drawing.Color.Black
        Me.TextBox339.Location = New System.Drawing.Point(71, 447)
        Me.TextBox339.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox339.MaxLength = 20
        Me.TextBox339.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678200)
        Me.TextBox339.Size = New System.Drawing.Size(99, 17)
        Me.TextBox339.TabIndex = 710
        Me.TextBox339.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox340
        '
        Me.TextBox340.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox340.Enabled = False
        Me.TextBox340.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678224), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox340.ForeColor = System.Drawing.Color.Black
        Me.TextBox340.Location = New System.Drawing.Point(71, 464)
        Me.TextBox340.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox340.MaxLength = 20
        Me.TextBox340.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678268)
        Me.TextBox340.Size = New System.Drawing.Size(99, 17)
        Me.TextBox340.TabIndex = 709
        Me.TextBox340.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox341
        '
        Me.TextBox341.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox341.Enabled = False
        Me.TextBox341.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678292), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox341.ForeColor = System.Drawing.Color.Black
        Me.TextBox341.Location = New System.Drawing.Point(71, 481)
        Me.TextBox341.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox341.MaxLength = 20
        Me.TextBox341.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678336)
        Me.TextBox341.Size = New System.Drawing.Size(99, 17)
        Me.TextBox341.TabIndex = 708
        Me.TextBox341.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox342
        '
        Me.TextBox342.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox342.Enabled = False
        Me.TextBox342.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678360), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox342.ForeColor = System.Drawing.Color.Black
        Me.TextBox342.Location = New System.Drawing.Point(71, 498)
        Me.TextBox342.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox342.MaxLength = 20
        Me.TextBox342.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678404)
        Me.TextBox342.Size = New System.Drawing.Size(99, 17)
        Me.TextBox342.TabIndex = 707
        Me.TextBox342.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox343
        '
        Me.TextBox343.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox343.Enabled = False
        Me.TextBox343.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678428), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox343.ForeColor = System.Drawing.Color.Black
        Me.TextBox343.Location = New System.Drawing.Point(71, 515)
        Me.TextBox343.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox343.MaxLength = 20
        Me.TextBox343.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678472)
        Me.TextBox343.Size = New System.Drawing.Size(99, 17)
        Me.TextBox343.TabIndex = 706
        Me.TextBox343.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox344
        '
        Me.TextBox344.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox344.Enabled = False
        Me.TextBox344.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678496), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox344.ForeColor = System.Drawing.Color.Black
        Me.TextBox344.Location = New System.Drawing.Point(71, 532)
        Me.TextBox344.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox344.MaxLength = 20
        Me.TextBox344.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678540)
        Me.TextBox344.Size = New System.Drawing.Size(99, 17)
        Me.TextBox344.TabIndex = 705
        Me.TextBox344.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox345
        '
        Me.TextBox345.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox345.Enabled = False
        Me.TextBox345.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678564), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox345.ForeColor = System.Drawing.Color.Black
        Me.TextBox345.Location = New System.Drawing.Point(71, 549)
        Me.TextBox345.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox345.MaxLength = 20
        Me.TextBox345.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678608)
        Me.TextBox345.Size = New System.Drawing.Size(99, 17)
        Me.TextBox345.TabIndex = 704
        Me.TextBox345.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox346
        '
        Me.TextBox346.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox346.Enabled = False
        Me.TextBox346.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678632), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox346.ForeColor = System.Drawing.Color.Black
        Me.TextBox346.Location = New System.Drawing.Point(71, 566)
        Me.TextBox346.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox346.MaxLength = 20
        Me.TextBox346.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678676)
        Me.TextBox346.Size = New System.Drawing.Size(99, 17)
        Me.TextBox346.TabIndex = 703
        Me.TextBox346.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox347
        '
        Me.TextBox347.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox347.Enabled = False
        Me.TextBox347.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678700), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox347.ForeColor = System.Drawing.Color.Black
        Me.TextBox347.Location = New System.Drawing.Point(71, 583)
        Me.TextBox347.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox347.MaxLength = 20
        Me.TextBox347.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678744)
        Me.TextBox347.Size = New System.Drawing.Size(99, 17)
        Me.TextBox347.TabIndex = 702
        Me.TextBox347.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox348
        '
        Me.TextBox348.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox348.Enabled = False
        Me.TextBox348.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678768), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox348.ForeColor = System.Drawing.Color.Black
        Me.TextBox348.Location = New System.Drawing.Point(71, 600)
        Me.TextBox348.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox348.MaxLength = 20
        Me.TextBox348.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678812)
        Me.TextBox348.Size = New System.Drawing.Size(99, 17)
        Me.TextBox348.TabIndex = 701
        Me.TextBox348.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox349
        '
        Me.TextBox349.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox349.Enabled = False
        Me.TextBox349.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678836), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox349.ForeColor = System.Drawing.Color.Black
        Me.TextBox349.Location = New System.Drawing.Point(71, 617)
        Me.TextBox349.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox349.MaxLength = 20
        Me.TextBox349.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678880)
        Me.TextBox349.Size = New System.Drawing.Size(99, 17)
        Me.TextBox349.TabIndex = 700
        Me.TextBox349.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox350
        '
        Me.TextBox350.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox350.Enabled = False
        Me.TextBox350.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678904), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox350.ForeColor = System.Drawing.Color.Black
        Me.TextBox350.Location = New System.Drawing.Point(71, 634)
        Me.TextBox350.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox350.MaxLength = 20
        Me.TextBox350.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678948)
        Me.TextBox350.Size = New System.Drawing.Size(99, 17)
        Me.TextBox350.TabIndex = 699
        Me.TextBox350.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox321
        '
        Me.TextBox321.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox321.Enabled = False
        Me.TextBox321.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(678972), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox321.ForeColor = System.Drawing.Color.Black
        Me.TextBox321.Location = New System.Drawing.Point(690, 80)
        Me.TextBox321.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox321.MaxLength = 20
        Me.TextBox321.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(679016)
        Me.TextBox321.Size = New System.Drawing.Size(111, 17)
        Me.TextBox321.TabIndex = 698
        Me.TextBox321.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox322
        '
        Me.TextBox322.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox322.Enabled = False
        Me.TextBox322.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(679040), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox322.ForeColor = System.Drawing.Color.Black
        Me.TextBox322.Location = New System.Drawing.Point(690, 97)
        Me.TextBox322.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox322.MaxLength = 20
        Me.TextBox322.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(679084)
        Me.TextBox322.Size = New System.Drawing.Size(111, 17)
        Me.TextBox322.TabIndex = 697
        Me.TextBox322.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox323
        '
        Me.TextBox323.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox323.Enabled = False
        Me.TextBox323.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(679108), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
