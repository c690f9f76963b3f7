Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        '
        'TextBox397
        '
        Me.TextBox397.Location = New System.Drawing.Point(570, 396)
        Me.TextBox397.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox397.MaxLength = 20
        Me.TextBox397.Name = "TextBox397"
        Me.TextBox397.Size = New System.Drawing.Size(101, 17)
        Me.TextBox397.TabIndex = 790
        Me.TextBox397.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox413
        '
        Me.TextBox413.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox413.Enabled = False
        Me.TextBox413.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox413.ForeColor = System.Drawing.Color.Black
        Me.TextBox413.Location = New System.Drawing.Point(690, 413)
        Me.TextBox413.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox413.MaxLength = 20
        Me.TextBox413.Name = "TextBox413"
        Me.TextBox413.Size = New System.Drawing.Size(111, 17)
        Me.TextBox413.TabIndex = 789
        Me.TextBox413.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox414
        '
        Me.TextBox414.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox414.Enabled = False
        Me.TextBox414.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox414.ForeColor = System.Drawing.Color.Black
        Me.TextBox414.Location = New System.Drawing.Point(690, 430)
        Me.TextBox414.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox414.MaxLength = 20
        Me.TextBox414.Name = "TextBox414"
        Me.TextBox414.Size = New System.Drawing.Size(111, 17)
        Me.TextBox414.TabIndex = 788
        Me.TextBox414.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox415
        '
        Me.TextBox415.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox415.Enabled = False
        Me.TextBox415.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox415.ForeColor = System.Drawing.Color.Black
        Me.TextBox415.Location = New System.Drawing.Point(690, 447)
        Me.TextBox415.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox415.MaxLength = 20
        Me.TextBox415.Name = "TextBox415"
        Me.TextBox415.Size = New System.Drawing.Size(111, 17)
        Me.TextBox415.TabIndex = 787
        Me.TextBox415.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox416
        '
        Me.TextBox416.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox416.Enabled = False
        Me.TextBox416.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox416.ForeColor = System.Drawing.Color.Black
        Me.TextBox416.Location = New System.Drawing.Point(690, 464)
        Me.TextBox416.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox416.MaxLength = 20
        Me.TextBox416.Name = "TextBox416"
        Me.TextBox416.Size = New System.Drawing.Size(111, 17)
        Me.TextBox416.TabIndex = 786
        Me.TextBox416.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox417
        '
        Me.TextBox417.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox417.Enabled = False
        Me.TextBox417.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox417.ForeColor = System.Drawing.Color.Black
        Me.TextBox417.Location = New System.Drawing.Point(690, 481)
        Me.TextBox417.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox417.MaxLength = 20
        Me.TextBox417.Name = "TextBox417"
        Me.TextBox417.Size = New System.Drawing.Size(111, 17)
        Me.TextBox417.TabIndex = 785
        Me.TextBox417.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox418
        '
        Me.TextBox418.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox418.Enabled = False
        Me.TextBox418.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox418.ForeColor = System.Drawing.Color.Black
        Me.TextBox418.Location = New System.Drawing.Point(690, 498)
        Me.TextBox418.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox418.MaxLength = 20
        Me.TextBox418.Name = "TextBox418"
        Me.TextBox418.Size = New System.Drawing.Size(111, 17)
        Me.TextBox418.TabIndex = 784
        Me.TextBox418.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox419
        '
        Me.TextBox419.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox419.Enabled = False
        Me.TextBox419.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox419.ForeColor = System.Drawing.Color.Black
        Me.TextBox419.Location = New System.Drawing.Point(690, 515)
        Me.TextBox419.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox419.MaxLength = 20
        Me.TextBox419.Name = "TextBox419"
        Me.TextBox419.Size = New System.Drawing.Size(111, 17)
        Me.TextBox419.TabIndex = 783
        Me.TextBox419.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox420
        '
        Me.TextBox420.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox420.Enabled = False
        Me.TextBox420.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox420.ForeColor = System.Drawing.Color.Black
        Me.TextBox420.Location = New System.Drawing.Point(690, 532)
        Me.TextBox420.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox420.MaxLength = 20
        Me.TextBox420.Name = "TextBox420"
        Me.TextBox420.Size = New System.Drawing.Size(111, 17)
        Me.TextBox420.TabIndex = 782
        Me.TextBox420.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox421
        '
        Me.TextBox421.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox421.Enabled = False
        Me.TextBox421.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox421.ForeColor = System.Drawing.Color.Black
        Me.TextBox421.Location = New System.Drawing.Point(690, 549)
        Me.TextBox421.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox421.MaxLength = 20
        Me.TextBox421.Name = "TextBox421"
        Me.TextBox421.Size = New System.Drawing.Size(111, 17)
        Me.TextBox421.TabIndex = 781
        Me.TextBox421.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox422
        '
        Me.TextBox422.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox422.Enabled = False
        Me.TextBox422.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox422.ForeColor = System.Drawing.Color.Black
        Me.TextBox422.Location = New System.Drawing.Point(690, 566)
        Me.TextBox422.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox422.MaxLength = 20
        Me.TextBox422.Name = "TextBox422"
        Me.TextBox422.Size = New System.Drawing.Size(111, 17)
        Me.TextBox422.TabIndex = 780
        Me.TextBox422.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox423
        '
        Me.TextBox423.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox423.Enabled = False
        Me.TextBox423.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox423.ForeColor = System.Drawing.Color.Black
        Me.TextBox423.Location = New System.Drawing.Point(690, 583)
        Me.TextBox423.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox423.MaxLength = 20
        Me.TextBox423.Name = "TextBox423"
        Me.TextBox423.Size = New System.Drawing.Size(111, 17)
        Me.TextBox423.TabIndex = 779
        Me.TextBox423.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox424
        '
        Me.TextBox424.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox424.Enabled = False
        Me.TextBox424.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox424.ForeColor = System.Drawing.Color.Black
        Me.TextBox424.Location = New System.Drawing.Point(690, 600)
        Me.TextBox424.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox424.MaxLength = 20
        Me.TextBox424.Name = "TextBox424"
        Me.TextBox424.Size = New System.Drawing.Size(111, 17)
        Me.TextBox424.TabIndex = 778
        Me.TextBox424.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox425
        '
        Me.TextBox425.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox425.Enabled = False
        Me.TextBox425.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox425.ForeColor = System.Drawing.Color.Black
        Me.TextBox425.Location = New System.Drawing.Point(690, 617)
        Me.TextBox425.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox425.MaxLength = 20
        Me.TextBox425.Name = "TextBox425"
        Me.TextBox425.Size = New System.Drawing.Size(111, 17)
        Me.TextBox425.TabIndex = 777
        Me.TextBox425.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox426
        '
        Me.TextBox426.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox426.Enabled = False
        Me.TextBox426.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox426.ForeColor = System.Drawing.Color.Black
        Me.TextBox426.Location = New System.Drawing.Point(690, 634)
        Me.TextBox426.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox426.MaxLength = 20
        Me.TextBox426.Name = "TextBox426"
        Me.TextBox426.Size = New System.Drawing.Size(111, 17)
        Me.TextBox426.TabIndex = 776
        Me.TextBox426.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox427
        '
        Me.TextBox427.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox427.Enabled = False
        Me.TextBox427.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox427.ForeColor = System.Drawing.Color.Black
        Me.TextBox427.Location = New System.Drawing.Point(690, 651)
        Me.TextBox427.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox427.MaxLength = 20
        Me.TextBox427.Name = "TextBox427"
        Me.TextBox427.Size = New System.Drawing.Size(111, 17)
        Me.TextBox427.TabIndex = 775
        Me.TextBox427.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox398
        '
        Me.TextBox398.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox398.Enabled = False
        Me.TextBox398.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox398.ForeColor = System.Drawing.Color.Black
        Me.TextBox398.Location = New System.Drawing.Point(570, 413)
        Me.TextBox398.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox398.MaxLength = 20
        Me.TextBox398.Name = "TextBox398"
        Me.TextBox398.Size = New System.Drawing.Size(101, 17)
        Me.TextBox398.TabIndex = 774
        Me.TextBox398.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox399
        '
        Me.TextBox399.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox399.Enabled = False
        Me.TextBox399.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox399.ForeColor = System.Drawing.Color.Black
        Me.TextBox399.Location = New System.Drawing.Point(570, 430)
        Me.TextBox399.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox399.MaxLength = 20
        Me.TextBox399.Name = "TextBox399"
        Me.TextBox399.Size = New System.Drawing.Size(101, 17)
        Me.TextBox399.TabIndex = 773
        Me.TextBox399.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox400
        '
        Me.TextBox400.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox400.Enabled = False
        Me.TextBox400.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox400.ForeColor = System.Drawing.Color.Black
        Me.TextBox400.Location = New System.Drawing.Point(570, 447)
        Me.TextBox400.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox400.MaxLength = 20
        Me.TextBox400.Name = "TextBox400"
        Me.TextBox400.Size = New System.Drawing.Size(101, 17)
        Me.TextBox400.TabIndex = 772
        Me.TextBox400.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox401
        '
        Me.TextBox401.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox401.Enabled = False
        Me.TextBox401.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox401.ForeColor = System.Drawing.Color.Black
        Me.TextBox401.Location = New System.Drawing.Point(570, 464)
        Me.TextBox401.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox401.MaxLength = 20
        Me.TextBox401.Name = "TextBox401"
        Me.TextBox401.Size = New System.Drawing.Size(101, 17)
        Me.TextBox401.TabIndex = 771
        Me.TextBox401.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox402
        '
        Me.TextBox402.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox402.Enabled = False
        Me.TextBox402.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox402.ForeColor = System.Drawing.Color.Black
        Me.TextBox402.Location = New System.Drawing.Point(570, 481)
        Me.TextBox402.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox402.MaxLength = 20
        Me.TextBox402.Name = "TextBox402"
        Me.TextBox402.Size = New System.Drawing.Size(101, 17)
        Me.TextBox402.TabIndex = 770
        Me.TextBox402.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox403
        '
        Me.TextBox403.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox403.Enabled = False
        Me.TextBox403.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox403.ForeColor = System.Drawing.Color.Black
        Me.TextBox403.Location = New System.Drawing.Point(570, 498)
        Me.TextBox403.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox403.MaxLength = 20
        Me.TextBox403.Name = "TextBox403"
        Me.TextBox403.Size = New System.Drawing.Size(101, 17)
        Me.TextBox403.TabIndex = 769
        Me.TextBox403.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox404
        '
        Me.TextBox404.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox404.Enabled = False
        Me.TextBox404.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox404.ForeColor = System.Drawing.Color.Black
        Me.TextBox404.Location = New System.Drawing.Point(570, 515)
        Me.TextBox404.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox404.MaxLength = 20
        Me.TextBox404.Name = "TextBox404"
        Me.TextBox404.Size = New System.Drawing.Size(101, 17)
        Me.TextBox404.TabIndex = 768
        Me.TextBox404.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox405
        '
        Me.TextBox405.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox405.Enabled = False
        Me.TextBox405.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox405.ForeColor = System.Drawing.Color.Black
        Me.TextBox405.Location = New System.Drawing.Point(570, 532)
        Me.TextBox405.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox405.MaxLength = 20
        Me.TextBox405.Name = "TextBox405"
        Me.TextBox405.Size = New System.Drawing.Size(101, 17)
        Me.TextBox405.TabIndex = 767
        Me.TextBox405.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox406
        '
        Me.TextBox406.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox406.Enabled = False
        Me.TextBox406.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox406.ForeColor = System.Drawing.Color.Black
        Me.TextBox406.Location = New System.Drawing.Point(570, 549)
        Me.TextBox406.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox406.MaxLength = 20
        Me.TextBox406.Name = "TextBox406"
        Me.TextBox406.Size = New System.Drawing.Size(101, 17)
        Me.TextBox406.TabIndex = 766
        Me.TextBox406.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox407
        '
        Me.TextBox407.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox407.Enabled = False
        Me.TextBox407.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox407.ForeColor = System.Drawing.Color.Black
        Me.TextBox407.Location = New System.Drawing.Point(570, 566)
        Me.TextBox407.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox407.MaxLength = 20
        Me.TextBox407.Name = "TextBox407"
        Me.TextBox407.Size = New System.Drawing.Size(101, 17)
        Me.TextBox407.TabIndex = 765
        Me.TextBox407.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox408
        '
        Me.TextBox408.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox408.Enabled = False
        Me.TextBox408.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox408.ForeColor = System.Drawing.Color.Black
        Me.TextBox408.Location = New System.Drawing.Point(570, 583)
        Me.TextBox408.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox408.MaxLength = 20
        Me.TextBox408.Name = "TextBox408"
        Me.TextBox408.Size = New System.Drawing.Size(101, 17)
        Me.TextBox408.TabIndex = 764
        Me.TextBox408.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox409
        '
        Me.TextBox409.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox409.Enabled = False
        Me.TextBox409.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox409.ForeColor = System.Drawing.Color.Black
        Me.TextBox409.Location = New System.Drawing.Point(570, 600)
        Me.TextBox409.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox409.MaxLength = 20
        Me.TextBox409.Name = "TextBox409"
        Me.TextBox409.Size = New System.Drawing.Size(101, 17)
        Me.TextBox409.TabIndex = 763
        Me.TextBox409.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox410
        '
        Me.TextBox410.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox410.Enabled = False
        Me.TextBox410.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox410.ForeColor = System.Drawing.Color.Black
        Me.TextBox410.Location = New System.Drawing.Point(570, 617)
        Me.TextBox410.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox410.MaxLength = 20
        Me.TextBox410.Name = "TextBox410"
        Me.TextBox410.Size = New System.Drawing.Size(101, 17)
        Me.TextBox410.TabIndex = 762
        Me.TextBox410.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox411
        '
        Me.TextBox411.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox411.Enabled = False
        Me.TextBox411.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox411.ForeColor = System.Drawing.Color.Black
        Me.TextBox411.Location = New System.Drawing.Point(570, 634)
        Me.TextBox411.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox411.MaxLength = 20
        Me.TextBox411.Name = "TextBox411"
        Me.TextBox411.Size = New System.Drawing.Size(101, 17)
        Me.TextBox411.TabIndex = 761
        Me.TextBox411.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox412
        '
        Me.TextBox412.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox412.Enabled = False
        Me.TextBox412.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox412.ForeColor = System.Drawing.Color.Black
        Me.TextBox412.Location = New System.Drawing.Point(690, 396)
        Me.TextBox412.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox412.MaxLength = 20
        Me.TextBox412.Name = "TextBox412"
        Me.TextBox412.Size = New System.Drawing.Size(111, 17)
        Me.TextBox412.TabIndex = 760
        Me.TextBox412.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox382
        '
        Me.TextBox382.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox382.Enabled = False
        Me.TextBox382.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox382.ForeColor = System.Drawing.Color.Black
        Me.TextBox382.Location = New System.Drawing.Point(439, 396)
        Me.TextBox382.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox382.MaxLength = 20
        Me.TextBox382.Name = "TextBox382"
        Me.TextBox382.Size = New System.Drawing.Size(111, 17)
        Me.TextBox382.TabIndex = 759
        Me.TextBox382.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox383
        '
        Me.TextBox383.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox383.Enabled = False
        Me.TextBox383.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox383.ForeColor = System.Drawing.Color.Black
        Me.TextBox383.Location = New System.Drawing.Point(439, 413)
        Me.TextBox383.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox383.MaxLength = 20
        Me.TextBox383.Name = "TextBox383"
        Me.TextBox383.Size = New System.Drawing.Size(111, 17)
        Me.TextBox383.TabIndex = 758
        Me.TextBox383.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox384
        '
        Me.TextBox384.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox384.Enabled = False
        Me.TextBox384.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox384.ForeColor = System.Drawing.Color.Black
        Me.TextBox384.Location = New System.Drawing.Point(439, 430)
        Me.TextBox384.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox384.MaxLength = 20
        Me.TextBox384.Name = "TextBox384"
        Me.TextBox384.Size = New System.Drawing.Size(111, 17)
        Me.TextBox384.TabIndex = 757
        Me.TextBox384.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox385
        '
        Me.TextBox385.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox385.Enabled = False
        Me.TextBox385.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox385.ForeColor = System.Drawing.Color.Black
        Me.TextBox385.Location = New System.Drawing.Point(439, 447)
        Me.TextBox385.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox385.MaxLength = 20
        Me.TextBox385.Name = "TextBox385"
        Me.TextBox385.Size = New System.Drawing.Size(111, 17)
        Me.TextBox385.TabIndex = 756
        Me.TextBox385.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox386
        '
        Me.TextBox386.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox386.Enabled = False
        Me.TextBox386.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox386.ForeColor = System.Drawing.Color.Black
        Me.TextBox386.Location = New System.Drawing.Point(439, 464)
        Me.TextBox386.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox386.MaxLength = 20
        Me.TextBox386.Name = "TextBox386"
        Me.TextBox386.Size = New System.Drawing.Size(111, 17)
        Me.TextBox386.TabIndex = 755
        Me.TextBox386.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox387
        '
        Me.TextBox387.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox387.Enabled = False
        Me.TextBox387.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox387.ForeColor = System.Drawing.Color.Black
        Me.TextBox387.Location = New System.Drawing.Point(439, 481)
        Me.TextBox387.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox387.MaxLength = 20
        Me.TextBox387.Name = "TextBox387"
        Me.TextBox387.Size = New System.Drawing.Size(111, 17)
        Me.TextBox387.TabIndex = 754
        Me.TextBox387.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox388
        '
        Me.TextBox388.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox388.Enabled = False
        Me.TextBox388.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox388.ForeColor = System.Drawing.Color.Black
        Me.TextBox388.Location = New System.Drawing.Point(439, 498)
        Me.TextBox388.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox388.MaxLength = 20
        Me.TextBox388.Name = "TextBox388"
        Me.TextBox388.Size = New System.Drawing.Size(111, 17)
        Me.TextBox388.TabIndex = 753
        Me.TextBox388.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox389
        '
        Me.TextBox389.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox389.Enabled = False
        Me.TextBox389.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox389.ForeColor = System.Drawing.Color.Black
        Me.TextBox389.Location = New System.Drawing.Point(439, 515)
        Me.TextBox389.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox389.MaxLength = 20
        Me.TextBox389.Name = "TextBox389"
        Me.TextBox389.Size = New System.Drawing.Size(111, 17)
        Me.TextBox389.TabIndex = 752
        Me.TextBox389.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox390
        '
        Me.TextBox390.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox390.Enabled = False
        Me.TextBox390.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox390.ForeColor = System.Drawing.Color.Black
        Me.TextBox390.Location = New System.Drawing.Point(439, 532)
        Me.TextBox390.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox390.MaxLength = 20
        Me.TextBox390.Name = "TextBox390"
        Me.TextBox390.Size = New System.Drawing.Size(111, 17)
        Me.TextBox390.TabIndex = 751
        Me.TextBox390.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox391
        '
        Me.TextBox391.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox391.Enabled = False
        Me.TextBox391.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox391.ForeColor = System.Drawing.Color.Black
        Me.TextBox391.Location = New System.Drawing.Point(439, 549)
        Me.TextBox391.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox391.MaxLength = 20
        Me.TextBox391.Name = "TextBox391"
        Me.TextBox391.Size = New System.Drawing.Size(111, 17)
        Me.TextBox391.TabIndex = 750
        Me.TextBox391.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox392
        '
        Me.TextBox392.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox392.Enabled = False
        Me.TextBox392.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox392.ForeColor = System.Drawing.Color.Black
        Me.TextBox392.Location = New System.Drawing.Point(439, 566)
        Me.TextBox392.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox392.MaxLength = 20
        Me.TextBox392.Name = "TextBox392"
        Me.TextBox392.Size = New System.Drawing.Size(111, 17)
        Me.TextBox392.TabIndex = 749
        Me.TextBox392.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox393
        '
        Me.TextBox393.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox393.Enabled = False
        Me.TextBox393.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox393.ForeColor = System.Drawing.Color.Black
        Me.TextBox393.Location = New System.Drawing.Point(439, 583)
        Me.TextBox393.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox393.MaxLength = 20
        Me.TextBox393.Name = "TextBox393"
        Me.TextBox393.Size = New System.Drawing.Size(111, 17)
        Me.TextBox393.TabIndex = 748
        Me.TextBox393.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox394
        '
        Me.TextBox394.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox394.Enabled = False
        Me.TextBox394.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox394.ForeColor = System.Drawing.Color.Black
        Me.TextBox394.Location = New System.Drawing.Point(439, 600)
        Me.TextBox394.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox394.MaxLength = 20
        Me.TextBox394.Name = "TextBox394"
        Me.TextBox394.Size = New System.Drawing.Size(111, 17)
        Me.TextBox394.TabIndex = 747
        Me.TextBox394.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox395
        '
        Me.TextBox395.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox395.Enabled = False
        Me.TextBox395.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox395.ForeColor = System.Drawing.Color.Black
        Me.TextBox395.Location = New System.Drawing.Point(439, 617)
        Me.TextBox395.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox395.MaxLength = 20
        Me.TextBox395.Name = "TextBox395"
        Me.TextBox395.Size = New System.Drawing.Size(111, 17)
        Me.TextBox395.TabIndex = 746
        Me.TextBox395.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox396
        '
        Me.TextBox396.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox396.Enabled = False
        Me.TextBox396.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox396.ForeColor = System.Drawing.Color.Black
        Me.TextBox396.Location = New System.Drawing.Point(439, 634)
        Me.TextBox396.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox396.MaxLength = 20
        Me.TextBox396.Name = "TextBox396"
        Me.TextBox396.Size = New System.Drawing.Size(111, 17)
        Me.TextBox396.TabIndex = 745
        Me.TextBox396.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox367
        '
        Me.TextBox367.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox367.Enabled = False
        Me.TextBox367.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox367.ForeColor = System.Drawing.Color.Black
        Me.TextBox367.Location = New System.Drawing.Point(320, 396)
        Me.TextBox367.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox367.MaxLength = 20
        Me.TextBox367.Name = "TextBox367"
        Me.TextBox367.Size = New System.Drawing.Size(99, 17)
        Me.TextBox367.TabIndex = 744
        Me.TextBox367.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox368
        '
        Me.TextBox368.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox368.Enabled = False
        Me.TextBox368.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox368.ForeColor = System.Drawing.Color.Black
        Me.TextBox368.Location = New System.Drawing.Point(320, 413)
        Me.TextBox368.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox368.MaxLength = 20
        Me.TextBox368.Name = "TextBox368"
        Me.TextBox368.Size = New System.Drawing.Size(99, 17)
        Me.TextBox368.TabIndex = 743
        Me.TextBox368.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox369
        '
        Me.TextBox369.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox369.Enabled = False
        Me.TextBox369.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox369.ForeColor = System.Drawing.Color.Black
        Me.TextBox369.Location = New System.Drawing.Point(320, 430)
        Me.TextBox369.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox369.MaxLength = 20
        Me.TextBox369.Name = "TextBox369"
        Me.TextBox369.Size = New System.Drawing.Size(99, 17)
        Me.TextBox369.TabIndex = 742
        Me.TextBox369.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox370
        '
        Me.TextBox370.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox370.Enabled = False
        Me.TextBox370.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox370.ForeColor = System.Drawing.Color.Black
        Me.TextBox370.Location = New System.Drawing.Point(320, 447)
        Me.TextBox370.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox370.MaxLength = 20
        Me.TextBox370.Name = "TextBox370"
        Me.TextBox370.Size = New System.Drawing.Size(99, 17)
        Me.TextBox370.TabIndex = 741
        Me.TextBox370.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox371
        '
        Me.TextBox371.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox371.Enabled = False
        Me.TextBox371.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox371.ForeColor = System.Drawing.Color.Black
        Me.TextBox371.Location = New System.Drawing.Point(320, 464)
        Me.TextBox371.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox371.MaxLength = 20
        Me.TextBox371.Name = "TextBox371"
        Me.TextBox371.Size = New System.Drawing.Size(99, 17)
        Me.TextBox371.TabIndex = 740
        Me.TextBox371.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox372
        '
        Me.TextBox372.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox372.Enabled = False
        Me.TextBox372.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox372.ForeColor = System.Drawing.Color.Black
        Me.TextBox372.Location = New System.Drawing.Point(320, 481)
        Me.TextBox372.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox372.MaxLength = 20
        Me.TextBox372.Name = "TextBox372"
        Me.TextBox372.Size = New System.Drawing.Size(99, 17)
        Me.TextBox372.TabIndex = 739
        Me.TextBox372.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox373
        '
        Me.TextBox373.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox373.Enabled = False
        Me.TextBox373.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox373.ForeColor = System.Drawing.Color.Black
        Me.TextBox373.Location = New System.Drawing.Point(320, 498)
        Me.TextBox373.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox373.MaxLength = 20
        Me.TextBox373.Name = "TextBox373"
        Me.TextBox373.Size = New System.Drawing.Size(99, 17)
        Me.TextBox373.TabIndex = 738
        Me.TextBox373.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox374
        '
        Me.TextBox374.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox374.Enabled = False
        Me.TextBox374.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox374.ForeColor = System.Drawing.Color.Black
        Me.TextBox374.Location = New System.Drawing.Point(320, 515)
        Me.TextBox374.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox374.MaxLength = 20
        Me.TextBox374.Name = "TextBox374"
        Me.TextBox374.Size = New System.Drawing.Size(99, 17)
        Me.TextBox374.TabIndex = 737
        Me.TextBox374.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox375
        '
        Me.TextBox375.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox375.Enabled = False
        Me.TextBox375.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox375.ForeColor = System.Drawing.Color.Black
        Me.TextBox375.Location = New System.Drawing.Point(320, 532)
        Me.TextBox375.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox375.MaxLength = 20
        Me.TextBox375.Name = "TextBox375"
        Me.TextBox375.Size = New System.Drawing.Size(99, 17)
        Me.TextBox375.TabIndex = 736
        Me.TextBox375.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox376
        '
        Me.TextBox376.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox376.Enabled = False
        Me.TextBox376.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox376.ForeColor = System.Drawing.Color.Black
        Me.TextBox376.Location = New System.Drawing.Point(320, 549)
        Me.TextBox376.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox376.MaxLength = 20
        Me.TextBox376.Name = "TextBox376"
        Me.TextBox376.Size = New System.Drawing.Size(99, 17)
        Me.TextBox376.TabIndex = 735
        Me.TextBox376.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox377
        '
        Me.TextBox377.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox377.Enabled = False
        Me.TextBox377.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox377.ForeColor = System.Drawing.Color.Black
        Me.TextBox377.Location = New System.Drawing.Point(320, 566)
        Me.TextBox377.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox377.MaxLength = 20
        Me.TextBox377.Name = "TextBox377"
        Me.TextBox377.Size = New System.Drawing.Size(99, 17)
        Me.TextBox377.TabIndex = 734
        Me.TextBox377.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox378
        '
        Me.TextBox378.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox378.Enabled = False
        Me.TextBox378.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox378.ForeColor = System.Drawing.Color.Black
        Me.TextBox378.Location = New System.Drawing.Point(320, 583)
        Me.TextBox378.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox378.MaxLength = 20
        Me.TextBox378.Name = "TextBox378"
        Me.TextBox378.Size = New System.Drawing.Size(99, 17)
        Me.TextBox378.TabIndex = 733
        Me.TextBox378.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox379
        '
        Me.TextBox379.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox379.Enabled = False
        Me.TextBox379.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox379.ForeColor = System.Drawing.Color.Black
        Me.TextBox379.Location = New System.Drawing.Point(320, 600)
        Me.TextBox379.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox379.MaxLength = 20

    End Sub

End Class
