Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'TextBox379
        '
        Me.TextBox379.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(780744)
        Me.TextBox379.Size = New System.Drawing.Size(99, 17)
        Me.TextBox379.TabIndex = 732
        Me.TextBox379.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox380
        '
        Me.TextBox380.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox380.Enabled = False
        Me.TextBox380.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(780768), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox380.ForeColor = System.Drawing.Color.Black
        Me.TextBox380.Location = New System.Drawing.Point(320, 617)
        Me.TextBox380.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox380.MaxLength = 20
        Me.TextBox380.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(780812)
        Me.TextBox380.Size = New System.Drawing.Size(99, 17)
        Me.TextBox380.TabIndex = 731
        Me.TextBox380.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox381
        '
        Me.TextBox381.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox381.Enabled = False
        Me.TextBox381.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(780836), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox381.ForeColor = System.Drawing.Color.Black
        Me.TextBox381.Location = New System.Drawing.Point(320, 634)
        Me.TextBox381.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox381.MaxLength = 20
        Me.TextBox381.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(780880)
        Me.TextBox381.Size = New System.Drawing.Size(99, 17)
        Me.TextBox381.TabIndex = 730
        Me.TextBox381.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox351
        '
        Me.TextBox351.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox351.Enabled = False
        Me.TextBox351.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(780904), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox351.ForeColor = System.Drawing.Color.Black
        Me.TextBox351.Location = New System.Drawing.Point(190, 396)
        Me.TextBox351.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox351.MaxLength = 20
        Me.TextBox351.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(780948)
        Me.TextBox351.Size = New System.Drawing.Size(111, 17)
        Me.TextBox351.TabIndex = 729
        Me.TextBox351.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox352
        '
        Me.TextBox352.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox352.Enabled = False
        Me.TextBox352.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(780972), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox352.ForeColor = System.Drawing.Color.Black
        Me.TextBox352.Location = New System.Drawing.Point(190, 413)
        Me.TextBox352.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox352.MaxLength = 20
        Me.TextBox352.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781016)
        Me.TextBox352.Size = New System.Drawing.Size(111, 17)
        Me.TextBox352.TabIndex = 728
        Me.TextBox352.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox353
        '
        Me.TextBox353.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox353.Enabled = False
        Me.TextBox353.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781040), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox353.ForeColor = System.Drawing.Color.Black
        Me.TextBox353.Location = New System.Drawing.Point(190, 430)
        Me.TextBox353.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox353.MaxLength = 20
        Me.TextBox353.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781084)
        Me.TextBox353.Size = New System.Drawing.Size(111, 17)
        Me.TextBox353.TabIndex = 727
        Me.TextBox353.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox354
        '
        Me.TextBox354.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox354.Enabled = False
        Me.TextBox354.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781108), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox354.ForeColor = System.Drawing.Color.Black
        Me.TextBox354.Location = New System.Drawing.Point(190, 447)
        Me.TextBox354.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox354.MaxLength = 20
        Me.TextBox354.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781152)
        Me.TextBox354.Size = New System.Drawing.Size(111, 17)
        Me.TextBox354.TabIndex = 726
        Me.TextBox354.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox355
        '
        Me.TextBox355.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox355.Enabled = False
        Me.TextBox355.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781176), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox355.ForeColor = System.Drawing.Color.Black
        Me.TextBox355.Location = New System.Drawing.Point(190, 464)
        Me.TextBox355.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox355.MaxLength = 20
        Me.TextBox355.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781220)
        Me.TextBox355.Size = New System.Drawing.Size(111, 17)
        Me.TextBox355.TabIndex = 725
        Me.TextBox355.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox356
        '
        Me.TextBox356.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox356.Enabled = False
        Me.TextBox356.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781244), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox356.ForeColor = System.Drawing.Color.Black
        Me.TextBox356.Location = New System.Drawing.Point(190, 481)
        Me.TextBox356.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox356.MaxLength = 20
        Me.TextBox356.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781288)
        Me.TextBox356.Size = New System.Drawing.Size(111, 17)
        Me.TextBox356.TabIndex = 724
        Me.TextBox356.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox357
        '
        Me.TextBox357.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox357.Enabled = False
        Me.TextBox357.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781312), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox357.ForeColor = System.Drawing.Color.Black
        Me.TextBox357.Location = New System.Drawing.Point(190, 498)
        Me.TextBox357.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox357.MaxLength = 20
        Me.TextBox357.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781356)
        Me.TextBox357.Size = New System.Drawing.Size(111, 17)
        Me.TextBox357.TabIndex = 723
        Me.TextBox357.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox358
        '
        Me.TextBox358.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox358.Enabled = False
        Me.TextBox358.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781380), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox358.ForeColor = System.Drawing.Color.Black
        Me.TextBox358.Location = New System.Drawing.Point(190, 515)
        Me.TextBox358.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox358.MaxLength = 20
        Me.TextBox358.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781424)
        Me.TextBox358.Size = New System.Drawing.Size(111, 17)
        Me.TextBox358.TabIndex = 722
        Me.TextBox358.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox359
        '
        Me.TextBox359.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox359.Enabled = False
        Me.TextBox359.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781448), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox359.ForeColor = System.Drawing.Color.Black
        Me.TextBox359.Location = New System.Drawing.Point(190, 532)
        Me.TextBox359.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox359.MaxLength = 20
        Me.TextBox359.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781492)
        Me.TextBox359.Size = New System.Drawing.Size(111, 17)
        Me.TextBox359.TabIndex = 721
        Me.TextBox359.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox360
        '
        Me.TextBox360.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox360.Enabled = False
        Me.TextBox360.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781516), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox360.ForeColor = System.Drawing.Color.Black
        Me.TextBox360.Location = New System.Drawing.Point(190, 549)
        Me.TextBox360.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox360.MaxLength = 20
        Me.TextBox360.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781560)
        Me.TextBox360.Size = New System.Drawing.Size(111, 17)
        Me.TextBox360.TabIndex = 720
        Me.TextBox360.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox361
        '
        Me.TextBox361.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox361.Enabled = False
        Me.TextBox361.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781584), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox361.ForeColor = System.Drawing.Color.Black
        Me.TextBox361.Location = New System.Drawing.Point(190, 566)
        Me.TextBox361.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox361.MaxLength = 20
        Me.TextBox361.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781628)
        Me.TextBox361.Size = New System.Drawing.Size(111, 17)
        Me.TextBox361.TabIndex = 719
        Me.TextBox361.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox362
        '
        Me.TextBox362.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox362.Enabled = False
        Me.TextBox362.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781652), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox362.ForeColor = System.Drawing.Color.Black
        Me.TextBox362.Location = New System.Drawing.Point(190, 583)
        Me.TextBox362.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox362.MaxLength = 20
        Me.TextBox362.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781696)
        Me.TextBox362.Size = New System.Drawing.Size(111, 17)
        Me.TextBox362.TabIndex = 718
        Me.TextBox362.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox363
        '
        Me.TextBox363.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox363.Enabled = False
        Me.TextBox363.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781720), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox363.ForeColor = System.Drawing.Color.Black
        Me.TextBox363.Location = New System.Drawing.Point(190, 600)
        Me.TextBox363.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox363.MaxLength = 20
        Me.TextBox363.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781764)
        Me.TextBox363.Size = New System.Drawing.Size(111, 17)
        Me.TextBox363.TabIndex = 717
        Me.TextBox363.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox364
        '
        Me.TextBox364.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox364.Enabled = False
        Me.TextBox364.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781788), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox364.ForeColor = System.Drawing.Color.Black
        Me.TextBox364.Location = New System.Drawing.Point(190, 617)
        Me.TextBox364.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox364.MaxLength = 20
        Me.TextBox364.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781832)
        Me.TextBox364.Size = New System.Drawing.Size(111, 17)
        Me.TextBox364.TabIndex = 716
        Me.TextBox364.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox365
        '
        Me.TextBox365.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox365.Enabled = False
        Me.TextBox365.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781856), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox365.ForeColor = System.Drawing.Color.Black
        Me.TextBox365.Location = New System.Drawing.Point(190, 634)
        Me.TextBox365.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox365.MaxLength = 20
        Me.TextBox365.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781900)
        Me.TextBox365.Size = New System.Drawing.Size(111, 17)
        Me.TextBox365.TabIndex = 715
        Me.TextBox365.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox366
        '
        Me.TextBox366.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox366.Enabled = False
        Me.TextBox366.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781924), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox366.ForeColor = System.Drawing.Color.Black
        Me.TextBox366.Location = New System.Drawing.Point(190, 651)
        Me.TextBox366.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox366.MaxLength = 20
        Me.TextBox366.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781968)
        Me.TextBox366.Size = New System.Drawing.Size(111, 17)
        Me.TextBox366.TabIndex = 714
        Me.TextBox366.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox336
        '
        Me.TextBox336.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox336.Enabled = False
        Me.TextBox336.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(781992), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox336.ForeColor = System.Drawing.Color.Black
        Me.TextBox336.Location = New System.Drawing.Point(71, 396)
        Me.TextBox336.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox336.MaxLength = 20
        Me.TextBox336.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782036)
        Me.TextBox336.Size = New System.Drawing.Size(99, 17)
        Me.TextBox336.TabIndex = 713
        Me.TextBox336.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox337
        '
        Me.TextBox337.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox337.Enabled = False
        Me.TextBox337.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782060), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox337.ForeColor = System.Drawing.Color.Black
        Me.TextBox337.Location = New System.Drawing.Point(71, 413)
        Me.TextBox337.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox337.MaxLength = 20
        Me.TextBox337.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782104)
        Me.TextBox337.Size = New System.Drawing.Size(99, 17)
        Me.TextBox337.TabIndex = 712
        Me.TextBox337.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox338
        '
        Me.TextBox338.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox338.Enabled = False
        Me.TextBox338.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782128), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox338.ForeColor = System.Drawing.Color.Black
        Me.TextBox338.Location = New System.Drawing.Point(71, 430)
        Me.TextBox338.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox338.MaxLength = 20
        Me.TextBox338.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782172)
        Me.TextBox338.Size = New System.Drawing.Size(99, 17)
        Me.TextBox338.TabIndex = 711
        Me.TextBox338.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox339
        '
        Me.TextBox339.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox339.Enabled = False
        Me.TextBox339.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782196), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox339.ForeColor = System.Drawing.Color.Black
        Me.TextBox339.Location = New System.Drawing.Point(71, 447)
        Me.TextBox339.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox339.MaxLength = 20
        Me.TextBox339.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782240)
        Me.TextBox339.Size = New System.Drawing.Size(99, 17)
        Me.TextBox339.TabIndex = 710
        Me.TextBox339.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox340
        '
        Me.TextBox340.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox340.Enabled = False
        Me.TextBox340.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782264), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox340.ForeColor = System.Drawing.Color.Black
        Me.TextBox340.Location = New System.Drawing.Point(71, 464)
        Me.TextBox340.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox340.MaxLength = 20
        Me.TextBox340.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782308)
        Me.TextBox340.Size = New System.Drawing.Size(99, 17)
        Me.TextBox340.TabIndex = 709
        Me.TextBox340.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox341
        '
        Me.TextBox341.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox341.Enabled = False
        Me.TextBox341.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782332), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox341.ForeColor = System.Drawing.Color.Black
        Me.TextBox341.Location = New System.Drawing.Point(71, 481)
        Me.TextBox341.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox341.MaxLength = 20
        Me.TextBox341.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782376)
        Me.TextBox341.Size = New System.Drawing.Size(99, 17)
        Me.TextBox341.TabIndex = 708
        Me.TextBox341.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox342
        '
        Me.TextBox342.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox342.Enabled = False
        Me.TextBox342.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782400), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox342.ForeColor = System.Drawing.Color.Black
        Me.TextBox342.Location = New System.Drawing.Point(71, 498)
        Me.TextBox342.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox342.MaxLength = 20
        Me.TextBox342.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782444)
        Me.TextBox342.Size = New System.Drawing.Size(99, 17)
        Me.TextBox342.TabIndex = 707
        Me.TextBox342.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox343
        '
        Me.TextBox343.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox343.Enabled = False
        Me.TextBox343.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782468), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox343.ForeColor = System.Drawing.Color.Black
        Me.TextBox343.Location = New System.Drawing.Point(71, 515)
        Me.TextBox343.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox343.MaxLength = 20
        Me.TextBox343.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782512)
        Me.TextBox343.Size = New System.Drawing.Size(99, 17)
        Me.TextBox343.TabIndex = 706
        Me.TextBox343.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox344
        '
        Me.TextBox344.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox344.Enabled = False
        Me.TextBox344.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782536), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox344.ForeColor = System.Drawing.Color.Black
        Me.TextBox344.Location = New System.Drawing.Point(71, 532)
        Me.TextBox344.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox344.MaxLength = 20
        Me.TextBox344.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782580)
        Me.TextBox344.Size = New System.Drawing.Size(99, 17)
        Me.TextBox344.TabIndex = 705
        Me.TextBox344.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox345
        '
        Me.TextBox345.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox345.Enabled = False
        Me.TextBox345.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782604), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox345.ForeColor = System.Drawing.Color.Black
        Me.TextBox345.Location = New System.Drawing.Point(71, 549)
        Me.TextBox345.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox345.MaxLength = 20
        Me.TextBox345.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782648)
        Me.TextBox345.Size = New System.Drawing.Size(99, 17)
        Me.TextBox345.TabIndex = 704
        Me.TextBox345.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox346
        '
        Me.TextBox346.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox346.Enabled = False
        Me.TextBox346.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782672), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox346.ForeColor = System.Drawing.Color.Black
        Me.TextBox346.Location = New System.Drawing.Point(71, 566)
        Me.TextBox346.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox346.MaxLength = 20
        Me.TextBox346.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782716)
        Me.TextBox346.Size = New System.Drawing.Size(99, 17)
        Me.TextBox346.TabIndex = 703
        Me.TextBox346.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox347
        '
        Me.TextBox347.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox347.Enabled = False
        Me.TextBox347.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782740), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox347.ForeColor = System.Drawing.Color.Black
        Me.TextBox347.Location = New System.Drawing.Point(71, 583)
        Me.TextBox347.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox347.MaxLength = 20
        Me.TextBox347.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782784)
        Me.TextBox347.Size = New System.Drawing.Size(99, 17)
        Me.TextBox347.TabIndex = 702
        Me.TextBox347.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox348
        '
        Me.TextBox348.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox348.Enabled = False
        Me.TextBox348.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782808), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox348.ForeColor = System.Drawing.Color.Black
        Me.TextBox348.Location = New System.Drawing.Point(71, 600)
        Me.TextBox348.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox348.MaxLength = 20
        Me.TextBox348.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782852)
        Me.TextBox348.Size = New System.Drawing.Size(99, 17)
        Me.TextBox348.TabIndex = 701
        Me.TextBox348.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox349
        '
        Me.TextBox349.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox349.Enabled = False
        Me.TextBox349.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782876), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox349.ForeColor = System.Drawing.Color.Black
        Me.TextBox349.Location = New System.Drawing.Point(71, 617)
        Me.TextBox349.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox349.MaxLength = 20
        Me.TextBox349.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782920)
        Me.TextBox349.Size = New System.Drawing.Size(99, 17)
        Me.TextBox349.TabIndex = 700
        Me.TextBox349.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox350
        '
        Me.TextBox350.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox350.Enabled = False
        Me.TextBox350.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782944), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox350.ForeColor = System.Drawing.Color.Black
        Me.TextBox350.Location = New System.Drawing.Point(71, 634)
        Me.TextBox350.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox350.MaxLength = 20
        Me.TextBox350.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(782988)
        Me.TextBox350.Size = New System.Drawing.Size(99, 17)
        Me.TextBox350.TabIndex = 699
        Me.TextBox350.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox321
        '
        Me.TextBox321.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox321.Enabled = False
        Me.TextBox321.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783012), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox321.ForeColor = System.Drawing.Color.Black
        Me.TextBox321.Location = New System.Drawing.Point(690, 80)
        Me.TextBox321.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox321.MaxLength = 20
        Me.TextBox321.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783056)
        Me.TextBox321.Size = New System.Drawing.Size(111, 17)
        Me.TextBox321.TabIndex = 698
        Me.TextBox321.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox322
        '
        Me.TextBox322.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox322.Enabled = False
        Me.TextBox322.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783080), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox322.ForeColor = System.Drawing.Color.Black
        Me.TextBox322.Location = New System.Drawing.Point(690, 97)
        Me.TextBox322.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox322.MaxLength = 20
        Me.TextBox322.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783124)
        Me.TextBox322.Size = New System.Drawing.Size(111, 17)
        Me.TextBox322.TabIndex = 697
        Me.TextBox322.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox323
        '
        Me.TextBox323.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox323.Enabled = False
        Me.TextBox323.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783148), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox323.ForeColor = System.Drawing.Color.Black
        Me.TextBox323.Location = New System.Drawing.Point(690, 114)
        Me.TextBox323.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox323.MaxLength = 20
        Me.TextBox323.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783192)
        Me.TextBox323.Size = New System.Drawing.Size(111, 17)
        Me.TextBox323.TabIndex = 696
        Me.TextBox323.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox324
        '
        Me.TextBox324.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox324.Enabled = False
        Me.TextBox324.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783216), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox324.ForeColor = System.Drawing.Color.Black
        Me.TextBox324.Location = New System.Drawing.Point(690, 131)
        Me.TextBox324.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox324.MaxLength = 20
        Me.TextBox324.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783260)
        Me.TextBox324.Size = New System.Drawing.Size(111, 17)
        Me.TextBox324.TabIndex = 695
        Me.TextBox324.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox325
        '
        Me.TextBox325.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox325.Enabled = False
        Me.TextBox325.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783284), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox325.ForeColor = System.Drawing.Color.Black
        Me.TextBox325.Location = New System.Drawing.Point(690, 148)
        Me.TextBox325.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox325.MaxLength = 20
        Me.TextBox325.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783328)
        Me.TextBox325.Size = New System.Drawing.Size(111, 17)
        Me.TextBox325.TabIndex = 694
        Me.TextBox325.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox326
        '
        Me.TextBox326.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox326.Enabled = False
        Me.TextBox326.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783352), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox326.ForeColor = System.Drawing.Color.Black
        Me.TextBox326.Location = New System.Drawing.Point(690, 165)
        Me.TextBox326.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox326.MaxLength = 20
        Me.TextBox326.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783396)
        Me.TextBox326.Size = New System.Drawing.Size(111, 17)
        Me.TextBox326.TabIndex = 693
        Me.TextBox326.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox327
        '
        Me.TextBox327.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox327.Enabled = False
        Me.TextBox327.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783420), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox327.ForeColor = System.Drawing.Color.Black
        Me.TextBox327.Location = New System.Drawing.Point(690, 182)
        Me.TextBox327.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox327.MaxLength = 20
        Me.TextBox327.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783464)
        Me.TextBox327.Size = New System.Drawing.Size(111, 17)
        Me.TextBox327.TabIndex = 692
        Me.TextBox327.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox328
        '
        Me.TextBox328.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox328.Enabled = False
        Me.TextBox328.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783488), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox328.ForeColor = System.Drawing.Color.Black
        Me.TextBox328.Location = New System.Drawing.Point(690, 199)
        Me.TextBox328.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox328.MaxLength = 20
        Me.TextBox328.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783532)
        Me.TextBox328.Size = New System.Drawing.Size(111, 17)
        Me.TextBox328.TabIndex = 691
        Me.TextBox328.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox329
        '
        Me.TextBox329.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox329.Enabled = False
        Me.TextBox329.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783556), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox329.ForeColor = System.Drawing.Color.Black
        Me.TextBox329.Location = New System.Drawing.Point(690, 216)
        Me.TextBox329.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox329.MaxLength = 20
        Me.TextBox329.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783600)
        Me.TextBox329.Size = New System.Drawing.Size(111, 17)
        Me.TextBox329.TabIndex = 690
        Me.TextBox329.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox330
        '
        Me.TextBox330.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox330.Enabled = False
        Me.TextBox330.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783624), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox330.ForeColor = System.Drawing.Color.Black
        Me.TextBox330.Location = New System.Drawing.Point(690, 233)
        Me.TextBox330.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox330.MaxLength = 20
        Me.TextBox330.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783668)
        Me.TextBox330.Size = New System.Drawing.Size(111, 17)
        Me.TextBox330.TabIndex = 689
        Me.TextBox330.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox331
        '
        Me.TextBox331.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox331.Enabled = False
        Me.TextBox331.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783692), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox331.ForeColor = System.Drawing.Color.Black
        Me.TextBox331.Location = New System.Drawing.Point(690, 250)
        Me.TextBox331.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox331.MaxLength = 20
        Me.TextBox331.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783736)
        Me.TextBox331.Size = New System.Drawing.Size(111, 17)
        Me.TextBox331.TabIndex = 688
        Me.TextBox331.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox332
        '
        Me.TextBox332.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox332.Enabled = False
        Me.TextBox332.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783760), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox332.ForeColor = System.Drawing.Color.Black
        Me.TextBox332.Location = New System.Drawing.Point(690, 267)
        Me.TextBox332.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox332.MaxLength = 20
        Me.TextBox332.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783804)
        Me.TextBox332.Size = New System.Drawing.Size(111, 17)
        Me.TextBox332.TabIndex = 687
        Me.TextBox332.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox333
        '
        Me.TextBox333.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox333.Enabled = False
        Me.TextBox333.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783828), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox333.ForeColor = System.Drawing.Color.Black
        Me.TextBox333.Location = New System.Drawing.Point(690, 284)
        Me.TextBox333.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox333.MaxLength = 20
        Me.TextBox333.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783872)
        Me.TextBox333.Size = New System.Drawing.Size(111, 17)
        Me.TextBox333.TabIndex = 686
        Me.TextBox333.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox334
        '
        Me.TextBox334.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox334.Enabled = False
        Me.TextBox334.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783896), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox334.ForeColor = System.Drawing.Color.Black
        Me.TextBox334.Location = New System.Drawing.Point(690, 301)
        Me.TextBox334.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox334.MaxLength = 20
        Me.TextBox334.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783940)
        Me.TextBox334.Size = New System.Drawing.Size(111, 17)
        Me.TextBox334.TabIndex = 685
        Me.TextBox334.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox335
        '
        Me.TextBox335.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox335.Enabled = False
        Me.TextBox335.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(783964), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox335.ForeColor = System.Drawing.Color.Black
        Me.TextBox335.Location = New System.Drawing.Point(690, 318)
        Me.TextBox335.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox335.MaxLength = 20
        Me.TextBox335.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784008)
        Me.TextBox335.Size = New System.Drawing.Size(111, 17)
        Me.TextBox335.TabIndex = 684
        Me.TextBox335.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox306
        '
        Me.TextBox306.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox306.Enabled = False
        Me.TextBox306.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784032), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox306.ForeColor = System.Drawing.Color.Black
        Me.TextBox306.Location = New System.Drawing.Point(570, 80)
        Me.TextBox306.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox306.MaxLength = 20
        Me.TextBox306.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784076)
        Me.TextBox306.Size = New System.Drawing.Size(101, 17)
        Me.TextBox306.TabIndex = 683
        Me.TextBox306.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox307
        '
        Me.TextBox307.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox307.Enabled = False
        Me.TextBox307.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784100), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox307.ForeColor = System.Drawing.Color.Black
        Me.TextBox307.Location = New System.Drawing.Point(570, 97)
        Me.TextBox307.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox307.MaxLength = 20
        Me.TextBox307.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784144)
        Me.TextBox307.Size = New System.Drawing.Size(101, 17)
        Me.TextBox307.TabIndex = 682
        Me.TextBox307.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox308
        '
        Me.TextBox308.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox308.Enabled = False
        Me.TextBox308.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784168), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox308.ForeColor = System.Drawing.Color.Black
        Me.TextBox308.Location = New System.Drawing.Point(570, 114)
        Me.TextBox308.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox308.MaxLength = 20
        Me.TextBox308.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784212)
        Me.TextBox308.Size = New System.Drawing.Size(101, 17)
        Me.TextBox308.TabIndex = 681
        Me.TextBox308.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox309
        '
        Me.TextBox309.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox309.Enabled = False
        Me.TextBox309.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784236), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox309.ForeColor = System.Drawing.Color.Black
        Me.TextBox309.Location = New System.Drawing.Point(570, 131)
        Me.TextBox309.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox309.MaxLength = 20
        Me.TextBox309.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784280)
        Me.TextBox309.Size = New System.Drawing.Size(101, 17)
        Me.TextBox309.TabIndex = 680
        Me.TextBox309.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox310
        '
        Me.TextBox310.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox310.Enabled = False
        Me.TextBox310.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784304), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox310.ForeColor = System.Drawing.Color.Black
        Me.TextBox310.Location = New System.Drawing.Point(570, 148)
        Me.TextBox310.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox310.MaxLength = 20
        Me.TextBox310.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784348)
        Me.TextBox310.Size = New System.Drawing.Size(101, 17)
        Me.TextBox310.TabIndex = 679
        Me.TextBox310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox311
        '
        Me.TextBox311.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox311.Enabled = False
        Me.TextBox311.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784372), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox311.ForeColor = System.Drawing.Color.Black
        Me.TextBox311.Location = New System.Drawing.Point(570, 165)
        Me.TextBox311.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox311.MaxLength = 20
        Me.TextBox311.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784416)
        Me.TextBox311.Size = New System.Drawing.Size(101, 17)
        Me.TextBox311.TabIndex = 678
        Me.TextBox311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox312
        '
        Me.TextBox312.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox312.Enabled = False
        Me.TextBox312.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784440), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox312.ForeColor = System.Drawing.Color.Black
        Me.TextBox312.Location = New System.Drawing.Point(570, 182)
        Me.TextBox312.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox312.MaxLength = 20
        Me.TextBox312.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784484)
        Me.TextBox312.Size = New System.Drawing.Size(101, 17)
        Me.TextBox312.TabIndex = 677
        Me.TextBox312.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox313
        '
        Me.TextBox313.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox313.Enabled = False
        Me.TextBox313.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784508), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox313.ForeColor = System.Drawing.Color.Black
        Me.TextBox313.Location = New System.Drawing.Point(570, 199)
        Me.TextBox313.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox313.MaxLength = 20
        Me.TextBox313.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784552)
        Me.TextBox313.Size = New System.Drawing.Size(101, 17)
        Me.TextBox313.TabIndex = 676
        Me.TextBox313.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox314
        '
        Me.TextBox314.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox314.Enabled = False
        Me.TextBox314.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784576), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox314.ForeColor = System.Drawing.Color.Black
        Me.TextBox314.Location = New System.Drawing.Point(570, 216)
        Me.TextBox314.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox314.MaxLength = 20
        Me.TextBox314.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784620)
        Me.TextBox314.Size = New System.Drawing.Size(101, 17)
        Me.TextBox314.TabIndex = 675
        Me.TextBox314.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox315
        '
        Me.TextBox315.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox315.Enabled = False
        Me.TextBox315.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784644), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox315.ForeColor = System.Drawing.Color.Black
        Me.TextBox315.Location = New System.Drawing.Point(570, 233)
        Me.TextBox315.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox315.MaxLength = 20
        Me.TextBox315.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(784688)
        Me.TextBox315.Size = New System.Drawing.Size(101, 17)
        Me.TextBox315.TabIndex = 674
        Me.TextBox315.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
    End Sub
End Class
