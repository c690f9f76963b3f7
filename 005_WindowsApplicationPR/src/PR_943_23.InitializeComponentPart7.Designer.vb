Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Panel6.Controls.Add(Me.TextBox286)
        Panel6.Controls.Add(Me.TextBox287)
        Panel6.Controls.Add(Me.TextBox288)
        Panel6.Controls.Add(Me.TextBox289)
        Panel6.Controls.Add(Me.TextBox259)
        Panel6.Controls.Add(Me.TextBox260)
        Panel6.Controls.Add(Me.TextBox261)
        Panel6.Controls.Add(Me.TextBox262)
        Panel6.Controls.Add(Me.TextBox263)
        Panel6.Controls.Add(Me.TextBox264)
        Panel6.Controls.Add(Me.TextBox265)
        Panel6.Controls.Add(Me.TextBox266)
        Panel6.Controls.Add(Me.TextBox267)
        Panel6.Controls.Add(Me.TextBox268)
        Panel6.Controls.Add(Me.TextBox269)
        Panel6.Controls.Add(Me.TextBox270)
        Panel6.Controls.Add(Me.TextBox271)
        Panel6.Controls.Add(Me.TextBox272)
        Panel6.Controls.Add(Me.TextBox273)
        Panel6.Controls.Add(Me.TextBox274)
        Panel6.Controls.Add(Me.TextBox244)
        Panel6.Controls.Add(Me.TextBox245)
        Panel6.Controls.Add(Me.TextBox246)
        Panel6.Controls.Add(Me.TextBox247)
        Panel6.Controls.Add(Me.TextBox248)
        Panel6.Controls.Add(Me.TextBox249)
        Panel6.Controls.Add(Me.TextBox250)
        Panel6.Controls.Add(Me.TextBox251)
        Panel6.Controls.Add(Me.TextBox252)
        Panel6.Controls.Add(Me.TextBox253)
        Panel6.Controls.Add(Me.TextBox254)
        Panel6.Controls.Add(Me.TextBox255)
        Panel6.Controls.Add(Me.TextBox256)
        Panel6.Controls.Add(Me.TextBox257)
        Panel6.Controls.Add(Me.TextBox258)
        Panel6.Controls.Add(Me.C1PictureBox6)
        Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Panel6.Location = New System.Drawing.Point(0, 0)
        Panel6.Name = Global.StringStore.TextTable.GetText(707548)
        Panel6.Size = New System.Drawing.Size(860, 660)
        Panel6.TabIndex = 0
        '
        'TextBox440
        '
        TextBox440.BackColor = System.Drawing.SystemColors.Info
        TextBox440.Enabled = False
        TextBox440.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(707564), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox440.ForeColor = System.Drawing.Color.Black
        TextBox440.Location = New System.Drawing.Point(570, 683)
        TextBox440.Margin = New System.Windows.Forms.Padding(4)
        TextBox440.MaxLength = 20
        TextBox440.Name = Global.StringStore.TextTable.GetText(707608)
        TextBox440.Size = New System.Drawing.Size(111, 17)
        TextBox440.TabIndex = 797
        TextBox440.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox439
        '
        TextBox439.BackColor = System.Drawing.SystemColors.Info
        TextBox439.Enabled = False
        TextBox439.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(707632), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox439.ForeColor = System.Drawing.Color.Black
        TextBox439.Location = New System.Drawing.Point(690, 670)
        TextBox439.Margin = New System.Windows.Forms.Padding(4)
        TextBox439.MaxLength = 20
        TextBox439.Name = Global.StringStore.TextTable.GetText(707676)
        TextBox439.Size = New System.Drawing.Size(111, 17)
        TextBox439.TabIndex = 796
        TextBox439.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox438
        '
        TextBox438.BackColor = System.Drawing.SystemColors.Info
        TextBox438.Enabled = False
        TextBox438.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(707700), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox438.ForeColor = System.Drawing.Color.Black
        TextBox438.Location = New System.Drawing.Point(439, 670)
        TextBox438.Margin = New System.Windows.Forms.Padding(4)
        TextBox438.MaxLength = 20
        TextBox438.Name = Global.StringStore.TextTable.GetText(707744)
        TextBox438.Size = New System.Drawing.Size(111, 17)
        TextBox438.TabIndex = 795
        TextBox438.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox437
        '
        TextBox437.BackColor = System.Drawing.SystemColors.Info
        TextBox437.Enabled = False
        TextBox437.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(707768), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox437.ForeColor = System.Drawing.Color.Black
        TextBox437.Location = New System.Drawing.Point(190, 670)
        TextBox437.Margin = New System.Windows.Forms.Padding(4)
        TextBox437.MaxLength = 20
        TextBox437.Name = Global.StringStore.TextTable.GetText(707812)
        TextBox437.Size = New System.Drawing.Size(111, 17)
        TextBox437.TabIndex = 794
        TextBox437.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox436
        '
        TextBox436.BackColor = System.Drawing.SystemColors.Info
        TextBox436.Enabled = False
        TextBox436.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(707836), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox436.ForeColor = System.Drawing.Color.Black
        TextBox436.Location = New System.Drawing.Point(690, 353)
        TextBox436.Margin = New System.Windows.Forms.Padding(4)
        TextBox436.MaxLength = 20
        TextBox436.Name = Global.StringStore.TextTable.GetText(707880)
        TextBox436.Size = New System.Drawing.Size(111, 17)
        TextBox436.TabIndex = 793
        TextBox436.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox435
        '
        TextBox435.BackColor = System.Drawing.SystemColors.Info
        TextBox435.Enabled = False
        TextBox435.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(707904), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox435.ForeColor = System.Drawing.Color.Black
        TextBox435.Location = New System.Drawing.Point(439, 353)
        TextBox435.Margin = New System.Windows.Forms.Padding(4)
        TextBox435.MaxLength = 20
        TextBox435.Name = Global.StringStore.TextTable.GetText(707948)
        TextBox435.Size = New System.Drawing.Size(111, 17)
        TextBox435.TabIndex = 792
        TextBox435.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox434
        '
        TextBox434.BackColor = System.Drawing.SystemColors.Info
        TextBox434.Enabled = False
        TextBox434.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(707972), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox434.ForeColor = System.Drawing.Color.Black
        TextBox434.Location = New System.Drawing.Point(190, 353)
        TextBox434.Margin = New System.Windows.Forms.Padding(4)
        TextBox434.MaxLength = 20
        TextBox434.Name = Global.StringStore.TextTable.GetText(708016)
        TextBox434.Size = New System.Drawing.Size(111, 17)
        TextBox434.TabIndex = 791
        TextBox434.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox397
        '
        TextBox397.BackColor = System.Drawing.SystemColors.Info
        TextBox397.Enabled = False
        TextBox397.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708040), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox397.ForeColor = System.Drawing.Color.Black
        TextBox397.Location = New System.Drawing.Point(570, 396)
        TextBox397.Margin = New System.Windows.Forms.Padding(4)
        TextBox397.MaxLength = 20
        TextBox397.Name = Global.StringStore.TextTable.GetText(708084)
        TextBox397.Size = New System.Drawing.Size(101, 17)
        TextBox397.TabIndex = 790
        TextBox397.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox413
        '
        TextBox413.BackColor = System.Drawing.SystemColors.Info
        TextBox413.Enabled = False
        TextBox413.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708108), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox413.ForeColor = System.Drawing.Color.Black
        TextBox413.Location = New System.Drawing.Point(690, 413)
        TextBox413.Margin = New System.Windows.Forms.Padding(4)
        TextBox413.MaxLength = 20
        TextBox413.Name = Global.StringStore.TextTable.GetText(708152)
        TextBox413.Size = New System.Drawing.Size(111, 17)
        TextBox413.TabIndex = 789
        TextBox413.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox414
        '
        TextBox414.BackColor = System.Drawing.SystemColors.Info
        TextBox414.Enabled = False
        TextBox414.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708176), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox414.ForeColor = System.Drawing.Color.Black
        TextBox414.Location = New System.Drawing.Point(690, 430)
        TextBox414.Margin = New System.Windows.Forms.Padding(4)
        TextBox414.MaxLength = 20
        TextBox414.Name = Global.StringStore.TextTable.GetText(708220)
        TextBox414.Size = New System.Drawing.Size(111, 17)
        TextBox414.TabIndex = 788
        TextBox414.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox415
        '
        TextBox415.BackColor = System.Drawing.SystemColors.Info
        TextBox415.Enabled = False
        TextBox415.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708244), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox415.ForeColor = System.Drawing.Color.Black
        TextBox415.Location = New System.Drawing.Point(690, 447)
        TextBox415.Margin = New System.Windows.Forms.Padding(4)
        TextBox415.MaxLength = 20
        TextBox415.Name = Global.StringStore.TextTable.GetText(708288)
        TextBox415.Size = New System.Drawing.Size(111, 17)
        TextBox415.TabIndex = 787
        TextBox415.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox416
        '
        TextBox416.BackColor = System.Drawing.SystemColors.Info
        TextBox416.Enabled = False
        TextBox416.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708312), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox416.ForeColor = System.Drawing.Color.Black
        TextBox416.Location = New System.Drawing.Point(690, 464)
        TextBox416.Margin = New System.Windows.Forms.Padding(4)
        TextBox416.MaxLength = 20
        TextBox416.Name = Global.StringStore.TextTable.GetText(708356)
        TextBox416.Size = New System.Drawing.Size(111, 17)
        TextBox416.TabIndex = 786
        TextBox416.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox417
        '
        TextBox417.BackColor = System.Drawing.SystemColors.Info
        TextBox417.Enabled = False
        TextBox417.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708380), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox417.ForeColor = System.Drawing.Color.Black
        TextBox417.Location = New System.Drawing.Point(690, 481)
        TextBox417.Margin = New System.Windows.Forms.Padding(4)
        TextBox417.MaxLength = 20
        TextBox417.Name = Global.StringStore.TextTable.GetText(708424)
        TextBox417.Size = New System.Drawing.Size(111, 17)
        TextBox417.TabIndex = 785
        TextBox417.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox418
        '
        TextBox418.BackColor = System.Drawing.SystemColors.Info
        TextBox418.Enabled = False
        TextBox418.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708448), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox418.ForeColor = System.Drawing.Color.Black
        TextBox418.Location = New System.Drawing.Point(690, 498)
        TextBox418.Margin = New System.Windows.Forms.Padding(4)
        TextBox418.MaxLength = 20
        TextBox418.Name = Global.StringStore.TextTable.GetText(708492)
        TextBox418.Size = New System.Drawing.Size(111, 17)
        TextBox418.TabIndex = 784
        TextBox418.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox419
        '
        TextBox419.BackColor = System.Drawing.SystemColors.Info
        TextBox419.Enabled = False
        TextBox419.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708516), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox419.ForeColor = System.Drawing.Color.Black
        TextBox419.Location = New System.Drawing.Point(690, 515)
        TextBox419.Margin = New System.Windows.Forms.Padding(4)
        TextBox419.MaxLength = 20
        TextBox419.Name = Global.StringStore.TextTable.GetText(708560)
        TextBox419.Size = New System.Drawing.Size(111, 17)
        TextBox419.TabIndex = 783
        TextBox419.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox420
        '
        TextBox420.BackColor = System.Drawing.SystemColors.Info
        TextBox420.Enabled = False
        TextBox420.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708584), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox420.ForeColor = System.Drawing.Color.Black
        TextBox420.Location = New System.Drawing.Point(690, 532)
        TextBox420.Margin = New System.Windows.Forms.Padding(4)
        TextBox420.MaxLength = 20
        TextBox420.Name = Global.StringStore.TextTable.GetText(708628)
        TextBox420.Size = New System.Drawing.Size(111, 17)
        TextBox420.TabIndex = 782
        TextBox420.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox421
        '
        TextBox421.BackColor = System.Drawing.SystemColors.Info
        TextBox421.Enabled = False
        TextBox421.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708652), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox421.ForeColor = System.Drawing.Color.Black
        TextBox421.Location = New System.Drawing.Point(690, 549)
        TextBox421.Margin = New System.Windows.Forms.Padding(4)
        TextBox421.MaxLength = 20
        TextBox421.Name = Global.StringStore.TextTable.GetText(708696)
        TextBox421.Size = New System.Drawing.Size(111, 17)
        TextBox421.TabIndex = 781
        TextBox421.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox422
        '
        TextBox422.BackColor = System.Drawing.SystemColors.Info
        TextBox422.Enabled = False
        TextBox422.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708720), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox422.ForeColor = System.Drawing.Color.Black
        TextBox422.Location = New System.Drawing.Point(690, 566)
        TextBox422.Margin = New System.Windows.Forms.Padding(4)
        TextBox422.MaxLength = 20
        TextBox422.Name = Global.StringStore.TextTable.GetText(708764)
        TextBox422.Size = New System.Drawing.Size(111, 17)
        TextBox422.TabIndex = 780
        TextBox422.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox423
        '
        TextBox423.BackColor = System.Drawing.SystemColors.Info
        TextBox423.Enabled = False
        TextBox423.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708788), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox423.ForeColor = System.Drawing.Color.Black
        TextBox423.Location = New System.Drawing.Point(690, 583)
        TextBox423.Margin = New System.Windows.Forms.Padding(4)
        TextBox423.MaxLength = 20
        TextBox423.Name = Global.StringStore.TextTable.GetText(708832)
        TextBox423.Size = New System.Drawing.Size(111, 17)
        TextBox423.TabIndex = 779
        TextBox423.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox424
        '
        TextBox424.BackColor = System.Drawing.SystemColors.Info
        TextBox424.Enabled = False
        TextBox424.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708856), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox424.ForeColor = System.Drawing.Color.Black
        TextBox424.Location = New System.Drawing.Point(690, 600)
        TextBox424.Margin = New System.Windows.Forms.Padding(4)
        TextBox424.MaxLength = 20
        TextBox424.Name = Global.StringStore.TextTable.GetText(708900)
        TextBox424.Size = New System.Drawing.Size(111, 17)
        TextBox424.TabIndex = 778
        TextBox424.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox425
        '
        TextBox425.BackColor = System.Drawing.SystemColors.Info
        TextBox425.Enabled = False
        TextBox425.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708924), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox425.ForeColor = System.Drawing.Color.Black
        TextBox425.Location = New System.Drawing.Point(690, 617)
        TextBox425.Margin = New System.Windows.Forms.Padding(4)
        TextBox425.MaxLength = 20
        TextBox425.Name = Global.StringStore.TextTable.GetText(708968)
        TextBox425.Size = New System.Drawing.Size(111, 17)
        TextBox425.TabIndex = 777
        TextBox425.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox426
        '
        TextBox426.BackColor = System.Drawing.SystemColors.Info
        TextBox426.Enabled = False
        TextBox426.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(708992), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox426.ForeColor = System.Drawing.Color.Black
        TextBox426.Location = New System.Drawing.Point(690, 634)
        TextBox426.Margin = New System.Windows.Forms.Padding(4)
        TextBox426.MaxLength = 20
        TextBox426.Name = Global.StringStore.TextTable.GetText(709036)
        TextBox426.Size = New System.Drawing.Size(111, 17)
        TextBox426.TabIndex = 776
        TextBox426.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox427
        '
        TextBox427.BackColor = System.Drawing.SystemColors.Info
        TextBox427.Enabled = False
        TextBox427.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709060), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox427.ForeColor = System.Drawing.Color.Black
        TextBox427.Location = New System.Drawing.Point(690, 651)
        TextBox427.Margin = New System.Windows.Forms.Padding(4)
        TextBox427.MaxLength = 20
        TextBox427.Name = Global.StringStore.TextTable.GetText(709104)
        TextBox427.Size = New System.Drawing.Size(111, 17)
        TextBox427.TabIndex = 775
        TextBox427.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox398
        '
        TextBox398.BackColor = System.Drawing.SystemColors.Info
        TextBox398.Enabled = False
        TextBox398.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709128), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox398.ForeColor = System.Drawing.Color.Black
        TextBox398.Location = New System.Drawing.Point(570, 413)
        TextBox398.Margin = New System.Windows.Forms.Padding(4)
        TextBox398.MaxLength = 20
        TextBox398.Name = Global.StringStore.TextTable.GetText(709172)
        TextBox398.Size = New System.Drawing.Size(101, 17)
        TextBox398.TabIndex = 774
        TextBox398.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox399
        '
        TextBox399.BackColor = System.Drawing.SystemColors.Info
        TextBox399.Enabled = False
        TextBox399.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709196), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox399.ForeColor = System.Drawing.Color.Black
        TextBox399.Location = New System.Drawing.Point(570, 430)
        TextBox399.Margin = New System.Windows.Forms.Padding(4)
        TextBox399.MaxLength = 20
        TextBox399.Name = Global.StringStore.TextTable.GetText(709240)
        TextBox399.Size = New System.Drawing.Size(101, 17)
        TextBox399.TabIndex = 773
        TextBox399.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox400
        '
        TextBox400.BackColor = System.Drawing.SystemColors.Info
        TextBox400.Enabled = False
        TextBox400.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709264), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox400.ForeColor = System.Drawing.Color.Black
        TextBox400.Location = New System.Drawing.Point(570, 447)
        TextBox400.Margin = New System.Windows.Forms.Padding(4)
        TextBox400.MaxLength = 20
        TextBox400.Name = Global.StringStore.TextTable.GetText(709308)
        TextBox400.Size = New System.Drawing.Size(101, 17)
        TextBox400.TabIndex = 772
        TextBox400.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox401
        '
        TextBox401.BackColor = System.Drawing.SystemColors.Info
        TextBox401.Enabled = False
        TextBox401.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709332), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox401.ForeColor = System.Drawing.Color.Black
        TextBox401.Location = New System.Drawing.Point(570, 464)
        TextBox401.Margin = New System.Windows.Forms.Padding(4)
        TextBox401.MaxLength = 20
        TextBox401.Name = Global.StringStore.TextTable.GetText(709376)
        TextBox401.Size = New System.Drawing.Size(101, 17)
        TextBox401.TabIndex = 771
        TextBox401.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox402
        '
        TextBox402.BackColor = System.Drawing.SystemColors.Info
        TextBox402.Enabled = False
        TextBox402.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709400), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox402.ForeColor = System.Drawing.Color.Black
        TextBox402.Location = New System.Drawing.Point(570, 481)
        TextBox402.Margin = New System.Windows.Forms.Padding(4)
        TextBox402.MaxLength = 20
        TextBox402.Name = Global.StringStore.TextTable.GetText(709444)
        TextBox402.Size = New System.Drawing.Size(101, 17)
        TextBox402.TabIndex = 770
        TextBox402.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox403
        '
        TextBox403.BackColor = System.Drawing.SystemColors.Info
        TextBox403.Enabled = False
        TextBox403.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709468), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox403.ForeColor = System.Drawing.Color.Black
        TextBox403.Location = New System.Drawing.Point(570, 498)
        TextBox403.Margin = New System.Windows.Forms.Padding(4)
        TextBox403.MaxLength = 20
        TextBox403.Name = Global.StringStore.TextTable.GetText(709512)
        TextBox403.Size = New System.Drawing.Size(101, 17)
        TextBox403.TabIndex = 769
        TextBox403.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox404
        '
        TextBox404.BackColor = System.Drawing.SystemColors.Info
        TextBox404.Enabled = False
        TextBox404.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709536), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox404.ForeColor = System.Drawing.Color.Black
        TextBox404.Location = New System.Drawing.Point(570, 515)
        TextBox404.Margin = New System.Windows.Forms.Padding(4)
        TextBox404.MaxLength = 20
        TextBox404.Name = Global.StringStore.TextTable.GetText(709580)
        TextBox404.Size = New System.Drawing.Size(101, 17)
        TextBox404.TabIndex = 768
        TextBox404.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox405
        '
        TextBox405.BackColor = System.Drawing.SystemColors.Info
        TextBox405.Enabled = False
        TextBox405.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709604), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox405.ForeColor = System.Drawing.Color.Black
        TextBox405.Location = New System.Drawing.Point(570, 532)
        TextBox405.Margin = New System.Windows.Forms.Padding(4)
        TextBox405.MaxLength = 20
        TextBox405.Name = Global.StringStore.TextTable.GetText(709648)
        TextBox405.Size = New System.Drawing.Size(101, 17)
        TextBox405.TabIndex = 767
        TextBox405.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox406
        '
        TextBox406.BackColor = System.Drawing.SystemColors.Info
        TextBox406.Enabled = False
        TextBox406.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709672), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox406.ForeColor = System.Drawing.Color.Black
        TextBox406.Location = New System.Drawing.Point(570, 549)
        TextBox406.Margin = New System.Windows.Forms.Padding(4)
        TextBox406.MaxLength = 20
        TextBox406.Name = Global.StringStore.TextTable.GetText(709716)
        TextBox406.Size = New System.Drawing.Size(101, 17)
        TextBox406.TabIndex = 766
        TextBox406.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox407
        '
        TextBox407.BackColor = System.Drawing.SystemColors.Info
        TextBox407.Enabled = False
        TextBox407.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709740), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox407.ForeColor = System.Drawing.Color.Black
        TextBox407.Location = New System.Drawing.Point(570, 566)
        TextBox407.Margin = New System.Windows.Forms.Padding(4)
        TextBox407.MaxLength = 20
        TextBox407.Name = Global.StringStore.TextTable.GetText(709784)
        TextBox407.Size = New System.Drawing.Size(101, 17)
        TextBox407.TabIndex = 765
        TextBox407.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox408
        '
        TextBox408.BackColor = System.Drawing.SystemColors.Info
        TextBox408.Enabled = False
        TextBox408.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709808), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox408.ForeColor = System.Drawing.Color.Black
        TextBox408.Location = New System.Drawing.Point(570, 583)
        TextBox408.Margin = New System.Windows.Forms.Padding(4)
        TextBox408.MaxLength = 20
        TextBox408.Name = Global.StringStore.TextTable.GetText(709852)
        TextBox408.Size = New System.Drawing.Size(101, 17)
        TextBox408.TabIndex = 764
        TextBox408.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox409
        '
        TextBox409.BackColor = System.Drawing.SystemColors.Info
        TextBox409.Enabled = False
        TextBox409.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709876), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox409.ForeColor = System.Drawing.Color.Black
        TextBox409.Location = New System.Drawing.Point(570, 600)
        TextBox409.Margin = New System.Windows.Forms.Padding(4)
        TextBox409.MaxLength = 20
        TextBox409.Name = Global.StringStore.TextTable.GetText(709920)
        TextBox409.Size = New System.Drawing.Size(101, 17)
        TextBox409.TabIndex = 763
        TextBox409.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox410
        '
        TextBox410.BackColor = System.Drawing.SystemColors.Info
        TextBox410.Enabled = False
        TextBox410.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(709944), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox410.ForeColor = System.Drawing.Color.Black
        TextBox410.Location = New System.Drawing.Point(570, 617)
        TextBox410.Margin = New System.Windows.Forms.Padding(4)
        TextBox410.MaxLength = 20
        TextBox410.Name = Global.StringStore.TextTable.GetText(709988)
        TextBox410.Size = New System.Drawing.Size(101, 17)
        TextBox410.TabIndex = 762
        TextBox410.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox411
        '
        TextBox411.BackColor = System.Drawing.SystemColors.Info
        TextBox411.Enabled = False
        TextBox411.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710012), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox411.ForeColor = System.Drawing.Color.Black
        TextBox411.Location = New System.Drawing.Point(570, 634)
        TextBox411.Margin = New System.Windows.Forms.Padding(4)
        TextBox411.MaxLength = 20
        TextBox411.Name = Global.StringStore.TextTable.GetText(710056)
        TextBox411.Size = New System.Drawing.Size(101, 17)
        TextBox411.TabIndex = 761
        TextBox411.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox412
        '
        TextBox412.BackColor = System.Drawing.SystemColors.Info
        TextBox412.Enabled = False
        TextBox412.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710080), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox412.ForeColor = System.Drawing.Color.Black
        TextBox412.Location = New System.Drawing.Point(690, 396)
        TextBox412.Margin = New System.Windows.Forms.Padding(4)
        TextBox412.MaxLength = 20
        TextBox412.Name = Global.StringStore.TextTable.GetText(710124)
        TextBox412.Size = New System.Drawing.Size(111, 17)
        TextBox412.TabIndex = 760
        TextBox412.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox382
        '
        TextBox382.BackColor = System.Drawing.SystemColors.Info
        TextBox382.Enabled = False
        TextBox382.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710148), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox382.ForeColor = System.Drawing.Color.Black
        TextBox382.Location = New System.Drawing.Point(439, 396)
        TextBox382.Margin = New System.Windows.Forms.Padding(4)
        TextBox382.MaxLength = 20
        TextBox382.Name = Global.StringStore.TextTable.GetText(710192)
        TextBox382.Size = New System.Drawing.Size(111, 17)
        TextBox382.TabIndex = 759
        TextBox382.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox383
        '
        TextBox383.BackColor = System.Drawing.SystemColors.Info
        TextBox383.Enabled = False
        TextBox383.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710216), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox383.ForeColor = System.Drawing.Color.Black
        TextBox383.Location = New System.Drawing.Point(439, 413)
        TextBox383.Margin = New System.Windows.Forms.Padding(4)
        TextBox383.MaxLength = 20
        TextBox383.Name = Global.StringStore.TextTable.GetText(710260)
        TextBox383.Size = New System.Drawing.Size(111, 17)
        TextBox383.TabIndex = 758
        TextBox383.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox384
        '
        TextBox384.BackColor = System.Drawing.SystemColors.Info
        TextBox384.Enabled = False
        TextBox384.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710284), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox384.ForeColor = System.Drawing.Color.Black
        TextBox384.Location = New System.Drawing.Point(439, 430)
        TextBox384.Margin = New System.Windows.Forms.Padding(4)
        TextBox384.MaxLength = 20
        TextBox384.Name = Global.StringStore.TextTable.GetText(710328)
        TextBox384.Size = New System.Drawing.Size(111, 17)
        TextBox384.TabIndex = 757
        TextBox384.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox385
        '
        TextBox385.BackColor = System.Drawing.SystemColors.Info
        TextBox385.Enabled = False
        TextBox385.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710352), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox385.ForeColor = System.Drawing.Color.Black
        TextBox385.Location = New System.Drawing.Point(439, 447)
        TextBox385.Margin = New System.Windows.Forms.Padding(4)
        TextBox385.MaxLength = 20
        TextBox385.Name = Global.StringStore.TextTable.GetText(710396)
        TextBox385.Size = New System.Drawing.Size(111, 17)
        TextBox385.TabIndex = 756
        TextBox385.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox386
        '
        TextBox386.BackColor = System.Drawing.SystemColors.Info
        TextBox386.Enabled = False
        TextBox386.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710420), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox386.ForeColor = System.Drawing.Color.Black
        TextBox386.Location = New System.Drawing.Point(439, 464)
        TextBox386.Margin = New System.Windows.Forms.Padding(4)
        TextBox386.MaxLength = 20
        TextBox386.Name = Global.StringStore.TextTable.GetText(710464)
        TextBox386.Size = New System.Drawing.Size(111, 17)
        TextBox386.TabIndex = 755
        TextBox386.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox387
        '
        TextBox387.BackColor = System.Drawing.SystemColors.Info
        TextBox387.Enabled = False
        TextBox387.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710488), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox387.ForeColor = System.Drawing.Color.Black
        TextBox387.Location = New System.Drawing.Point(439, 481)
        TextBox387.Margin = New System.Windows.Forms.Padding(4)
        TextBox387.MaxLength = 20
        TextBox387.Name = Global.StringStore.TextTable.GetText(710532)
        TextBox387.Size = New System.Drawing.Size(111, 17)
        TextBox387.TabIndex = 754
        TextBox387.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox388
        '
        TextBox388.BackColor = System.Drawing.SystemColors.Info
        TextBox388.Enabled = False
        TextBox388.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710556), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox388.ForeColor = System.Drawing.Color.Black
        TextBox388.Location = New System.Drawing.Point(439, 498)
        TextBox388.Margin = New System.Windows.Forms.Padding(4)
        TextBox388.MaxLength = 20
        TextBox388.Name = Global.StringStore.TextTable.GetText(710600)
        TextBox388.Size = New System.Drawing.Size(111, 17)
        TextBox388.TabIndex = 753
        TextBox388.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox389
        '
        TextBox389.BackColor = System.Drawing.SystemColors.Info
        TextBox389.Enabled = False
        TextBox389.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710624), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox389.ForeColor = System.Drawing.Color.Black
        TextBox389.Location = New System.Drawing.Point(439, 515)
        TextBox389.Margin = New System.Windows.Forms.Padding(4)
        TextBox389.MaxLength = 20
        TextBox389.Name = Global.StringStore.TextTable.GetText(710668)
        TextBox389.Size = New System.Drawing.Size(111, 17)
        TextBox389.TabIndex = 752
        TextBox389.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox390
        '
        TextBox390.BackColor = System.Drawing.SystemColors.Info
        TextBox390.Enabled = False
        TextBox390.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710692), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox390.ForeColor = System.Drawing.Color.Black
        TextBox390.Location = New System.Drawing.Point(439, 532)
        TextBox390.Margin = New System.Windows.Forms.Padding(4)
        TextBox390.MaxLength = 20
        TextBox390.Name = Global.StringStore.TextTable.GetText(710736)
        TextBox390.Size = New System.Drawing.Size(111, 17)
        TextBox390.TabIndex = 751
        TextBox390.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox391
        '
        TextBox391.BackColor = System.Drawing.SystemColors.Info
        TextBox391.Enabled = False
        TextBox391.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710760), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox391.ForeColor = System.Drawing.Color.Black
        TextBox391.Location = New System.Drawing.Point(439, 549)
        TextBox391.Margin = New System.Windows.Forms.Padding(4)
        TextBox391.MaxLength = 20
        TextBox391.Name = Global.StringStore.TextTable.GetText(710804)
        TextBox391.Size = New System.Drawing.Size(111, 17)
        TextBox391.TabIndex = 750
        TextBox391.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox392
        '
        TextBox392.BackColor = System.Drawing.SystemColors.Info
        TextBox392.Enabled = False
        TextBox392.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710828), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox392.ForeColor = System.Drawing.Color.Black
        TextBox392.Location = New System.Drawing.Point(439, 566)
        TextBox392.Margin = New System.Windows.Forms.Padding(4)
        TextBox392.MaxLength = 20
        TextBox392.Name = Global.StringStore.TextTable.GetText(710872)
        TextBox392.Size = New System.Drawing.Size(111, 17)
        TextBox392.TabIndex = 749
        TextBox392.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox393
        '
        TextBox393.BackColor = System.Drawing.SystemColors.Info
        TextBox393.Enabled = False
        TextBox393.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710896), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox393.ForeColor = System.Drawing.Color.Black
        TextBox393.Location = New System.Drawing.Point(439, 583)
        TextBox393.Margin = New System.Windows.Forms.Padding(4)
        TextBox393.MaxLength = 20
        TextBox393.Name = Global.StringStore.TextTable.GetText(710940)
        TextBox393.Size = New System.Drawing.Size(111, 17)
        TextBox393.TabIndex = 748
        TextBox393.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox394
        '
        TextBox394.BackColor = System.Drawing.SystemColors.Info
        TextBox394.Enabled = False
        TextBox394.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(710964), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox394.ForeColor = System.Drawing.Color.Black
        TextBox394.Location = New System.Drawing.Point(439, 600)
        TextBox394.Margin = New System.Windows.Forms.Padding(4)
        TextBox394.MaxLength = 20
        TextBox394.Name = Global.StringStore.TextTable.GetText(711008)
        TextBox394.Size = New System.Drawing.Size(111, 17)
        TextBox394.TabIndex = 747
        TextBox394.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox395
        '
        TextBox395.BackColor = System.Drawing.SystemColors.Info
        TextBox395.Enabled = False
        TextBox395.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(711032), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox395.ForeColor = System.Drawing.Color.Black
        TextBox395.Location = New System.Drawing.Point(439, 617)
        TextBox395.Margin = New System.Windows.Forms.Padding(4)
        TextBox395.MaxLength = 20
        TextBox395.Name = Global.StringStore.TextTable.GetText(711076)
        TextBox395.Size = New System.Drawing.Size(111, 17)
        TextBox395.TabIndex = 746
        TextBox395.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox396
        '
        TextBox396.BackColor = System.Drawing.SystemColors.Info
        TextBox396.Enabled = False
        TextBox396.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(711100), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox396.ForeColor = System.Drawing.Color.Black
        TextBox396.Location = New System.Drawing.Point(439, 634)
        TextBox396.Margin = New System.Windows.Forms.Padding(4)
        TextBox396.MaxLength = 20
        TextBox396.Name = Global.StringStore.TextTable.GetText(711144)
        TextBox396.Size = New System.Drawing.Size(111, 17)
        TextBox396.TabIndex = 745
        TextBox396.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox367
        '
        TextBox367.BackColor = System.Drawing.SystemColors.Info
        TextBox367.Enabled = False
        TextBox367.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(711168), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox367.ForeColor = System.Drawing.Color.Black
        TextBox367.Location = New System.Drawing.Point(320, 396)
        TextBox367.Margin = New System.Windows.Forms.Padding(4)
        TextBox367.MaxLength = 20
        TextBox367.Name = Global.StringStore.TextTable.GetText(711212)
        TextBox367.Size = New System.Drawing.Size(99, 17)
        TextBox367.TabIndex = 744
        TextBox367.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox368
        '
        TextBox368.BackColor = System.Drawing.SystemColors.Info
        TextBox368.Enabled = False
        TextBox368.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(711236), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox368.ForeColor = System.Drawing.Color.Black
        TextBox368.Location = New System.Drawing.Point(320, 413)
        TextBox368.Margin = New System.Windows.Forms.Padding(4)
        TextBox368.MaxLength = 20
        TextBox368.Name = Global.StringStore.TextTable.GetText(711280)
        TextBox368.Size = New System.Drawing.Size(99, 17)
        TextBox368.TabIndex = 743
        TextBox368.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox369
        '
        TextBox369.BackColor = System.Drawing.SystemColors.Info
        TextBox369.Enabled = False
        TextBox369.Font = New System.Drawing.Font(Global.StringStore.TextTable.GetText(711304), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub

End Class
