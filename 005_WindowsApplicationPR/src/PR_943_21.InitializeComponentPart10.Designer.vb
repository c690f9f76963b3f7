Partial Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Me.TextBox289.MaxLength = 20
        Me.TextBox289.Name = "TextBox289"
        Me.TextBox289.Size = New System.Drawing.Size(99, 17)
        Me.TextBox289.TabIndex = 638
        Me.TextBox289.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox259
        '
        Me.TextBox259.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox259.Enabled = False
        Me.TextBox259.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox259.ForeColor = System.Drawing.Color.Black
        Me.TextBox259.Location = New System.Drawing.Point(190, 80)
        Me.TextBox259.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox259.MaxLength = 20
        Me.TextBox259.Name = "TextBox259"
        Me.TextBox259.Size = New System.Drawing.Size(111, 17)
        Me.TextBox259.TabIndex = 637
        Me.TextBox259.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox260
        '
        Me.TextBox260.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox260.Enabled = False
        Me.TextBox260.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox260.ForeColor = System.Drawing.Color.Black
        Me.TextBox260.Location = New System.Drawing.Point(190, 97)
        Me.TextBox260.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox260.MaxLength = 20
        Me.TextBox260.Name = "TextBox260"
        Me.TextBox260.Size = New System.Drawing.Size(111, 17)
        Me.TextBox260.TabIndex = 636
        Me.TextBox260.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox261
        '
        Me.TextBox261.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox261.Enabled = False
        Me.TextBox261.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox261.ForeColor = System.Drawing.Color.Black
        Me.TextBox261.Location = New System.Drawing.Point(190, 114)
        Me.TextBox261.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox261.MaxLength = 20
        Me.TextBox261.Name = "TextBox261"
        Me.TextBox261.Size = New System.Drawing.Size(111, 17)
        Me.TextBox261.TabIndex = 635
        Me.TextBox261.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox262
        '
        Me.TextBox262.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox262.Enabled = False
        Me.TextBox262.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox262.ForeColor = System.Drawing.Color.Black
        Me.TextBox262.Location = New System.Drawing.Point(190, 131)
        Me.TextBox262.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox262.MaxLength = 20
        Me.TextBox262.Name = "TextBox262"
        Me.TextBox262.Size = New System.Drawing.Size(111, 17)
        Me.TextBox262.TabIndex = 634
        Me.TextBox262.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox263
        '
        Me.TextBox263.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox263.Enabled = False
        Me.TextBox263.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox263.ForeColor = System.Drawing.Color.Black
        Me.TextBox263.Location = New System.Drawing.Point(190, 148)
        Me.TextBox263.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox263.MaxLength = 20
        Me.TextBox263.Name = "TextBox263"
        Me.TextBox263.Size = New System.Drawing.Size(111, 17)
        Me.TextBox263.TabIndex = 633
        Me.TextBox263.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox264
        '
        Me.TextBox264.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox264.Enabled = False
        Me.TextBox264.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox264.ForeColor = System.Drawing.Color.Black
        Me.TextBox264.Location = New System.Drawing.Point(190, 165)
        Me.TextBox264.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox264.MaxLength = 20
        Me.TextBox264.Name = "TextBox264"
        Me.TextBox264.Size = New System.Drawing.Size(111, 17)
        Me.TextBox264.TabIndex = 632
        Me.TextBox264.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox265
        '
        Me.TextBox265.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox265.Enabled = False
        Me.TextBox265.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox265.ForeColor = System.Drawing.Color.Black
        Me.TextBox265.Location = New System.Drawing.Point(190, 182)
        Me.TextBox265.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox265.MaxLength = 20
        Me.TextBox265.Name = "TextBox265"
        Me.TextBox265.Size = New System.Drawing.Size(111, 17)
        Me.TextBox265.TabIndex = 631
        Me.TextBox265.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox266
        '
        Me.TextBox266.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox266.Enabled = False
        Me.TextBox266.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox266.ForeColor = System.Drawing.Color.Black
        Me.TextBox266.Location = New System.Drawing.Point(190, 199)
        Me.TextBox266.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox266.MaxLength = 20
        Me.TextBox266.Name = "TextBox266"
        Me.TextBox266.Size = New System.Drawing.Size(111, 17)
        Me.TextBox266.TabIndex = 630
        Me.TextBox266.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox267
        '
        Me.TextBox267.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox267.Enabled = False
        Me.TextBox267.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox267.ForeColor = System.Drawing.Color.Black
        Me.TextBox267.Location = New System.Drawing.Point(190, 216)
        Me.TextBox267.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox267.MaxLength = 20
        Me.TextBox267.Name = "TextBox267"
        Me.TextBox267.Size = New System.Drawing.Size(111, 17)
        Me.TextBox267.TabIndex = 629
        Me.TextBox267.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox268
        '
        Me.TextBox268.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox268.Enabled = False
        Me.TextBox268.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox268.ForeColor = System.Drawing.Color.Black
        Me.TextBox268.Location = New System.Drawing.Point(190, 233)
        Me.TextBox268.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox268.MaxLength = 20
        Me.TextBox268.Name = "TextBox268"
        Me.TextBox268.Size = New System.Drawing.Size(111, 17)
        Me.TextBox268.TabIndex = 628
        Me.TextBox268.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox269
        '
        Me.TextBox269.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox269.Enabled = False
        Me.TextBox269.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox269.ForeColor = System.Drawing.Color.Black
        Me.TextBox269.Location = New System.Drawing.Point(190, 250)
        Me.TextBox269.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox269.MaxLength = 20
        Me.TextBox269.Name = "TextBox269"
        Me.TextBox269.Size = New System.Drawing.Size(111, 17)
        Me.TextBox269.TabIndex = 627
        Me.TextBox269.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox270
        '
        Me.TextBox270.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox270.Enabled = False
        Me.TextBox270.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox270.ForeColor = System.Drawing.Color.Black
        Me.TextBox270.Location = New System.Drawing.Point(190, 267)
        Me.TextBox270.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox270.MaxLength = 20
        Me.TextBox270.Name = "TextBox270"
        Me.TextBox270.Size = New System.Drawing.Size(111, 17)
        Me.TextBox270.TabIndex = 626
        Me.TextBox270.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox271
        '
        Me.TextBox271.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox271.Enabled = False
        Me.TextBox271.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox271.ForeColor = System.Drawing.Color.Black
        Me.TextBox271.Location = New System.Drawing.Point(190, 284)
        Me.TextBox271.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox271.MaxLength = 20
        Me.TextBox271.Name = "TextBox271"
        Me.TextBox271.Size = New System.Drawing.Size(111, 17)
        Me.TextBox271.TabIndex = 625
        Me.TextBox271.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox272
        '
        Me.TextBox272.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox272.Enabled = False
        Me.TextBox272.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox272.ForeColor = System.Drawing.Color.Black
        Me.TextBox272.Location = New System.Drawing.Point(190, 301)
        Me.TextBox272.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox272.MaxLength = 20
        Me.TextBox272.Name = "TextBox272"
        Me.TextBox272.Size = New System.Drawing.Size(111, 17)
        Me.TextBox272.TabIndex = 624
        Me.TextBox272.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox273
        '
        Me.TextBox273.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox273.Enabled = False
        Me.TextBox273.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox273.ForeColor = System.Drawing.Color.Black
        Me.TextBox273.Location = New System.Drawing.Point(190, 318)
        Me.TextBox273.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox273.MaxLength = 20
        Me.TextBox273.Name = "TextBox273"
        Me.TextBox273.Size = New System.Drawing.Size(111, 17)
        Me.TextBox273.TabIndex = 623
        Me.TextBox273.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox274
        '
        Me.TextBox274.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox274.Enabled = False
        Me.TextBox274.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox274.ForeColor = System.Drawing.Color.Black
        Me.TextBox274.Location = New System.Drawing.Point(190, 335)
        Me.TextBox274.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox274.MaxLength = 20
        Me.TextBox274.Name = "TextBox274"
        Me.TextBox274.Size = New System.Drawing.Size(111, 17)
        Me.TextBox274.TabIndex = 622
        Me.TextBox274.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox244
        '
        Me.TextBox244.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox244.Enabled = False
        Me.TextBox244.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox244.ForeColor = System.Drawing.Color.Black
        Me.TextBox244.Location = New System.Drawing.Point(71, 80)
        Me.TextBox244.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox244.MaxLength = 20
        Me.TextBox244.Name = "TextBox244"
        Me.TextBox244.Size = New System.Drawing.Size(99, 17)
        Me.TextBox244.TabIndex = 621
        Me.TextBox244.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox245
        '
        Me.TextBox245.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox245.Enabled = False
        Me.TextBox245.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox245.ForeColor = System.Drawing.Color.Black
        Me.TextBox245.Location = New System.Drawing.Point(71, 97)
        Me.TextBox245.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox245.MaxLength = 20
        Me.TextBox245.Name = "TextBox245"
        Me.TextBox245.Size = New System.Drawing.Size(99, 17)
        Me.TextBox245.TabIndex = 620
        Me.TextBox245.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox246
        '
        Me.TextBox246.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox246.Enabled = False
        Me.TextBox246.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox246.ForeColor = System.Drawing.Color.Black
        Me.TextBox246.Location = New System.Drawing.Point(71, 114)
        Me.TextBox246.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox246.MaxLength = 20
        Me.TextBox246.Name = "TextBox246"
        Me.TextBox246.Size = New System.Drawing.Size(99, 17)
        Me.TextBox246.TabIndex = 619
        Me.TextBox246.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox247
        '
        Me.TextBox247.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox247.Enabled = False
        Me.TextBox247.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox247.ForeColor = System.Drawing.Color.Black
        Me.TextBox247.Location = New System.Drawing.Point(71, 131)
        Me.TextBox247.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox247.MaxLength = 20
        Me.TextBox247.Name = "TextBox247"
        Me.TextBox247.Size = New System.Drawing.Size(99, 17)
        Me.TextBox247.TabIndex = 618
        Me.TextBox247.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox248
        '
        Me.TextBox248.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox248.Enabled = False
        Me.TextBox248.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox248.ForeColor = System.Drawing.Color.Black
        Me.TextBox248.Location = New System.Drawing.Point(71, 148)
        Me.TextBox248.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox248.MaxLength = 20
        Me.TextBox248.Name = "TextBox248"
        Me.TextBox248.Size = New System.Drawing.Size(99, 17)
        Me.TextBox248.TabIndex = 617
        Me.TextBox248.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox249
        '
        Me.TextBox249.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox249.Enabled = False
        Me.TextBox249.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox249.ForeColor = System.Drawing.Color.Black
        Me.TextBox249.Location = New System.Drawing.Point(71, 165)
        Me.TextBox249.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox249.MaxLength = 20
        Me.TextBox249.Name = "TextBox249"
        Me.TextBox249.Size = New System.Drawing.Size(99, 17)
        Me.TextBox249.TabIndex = 616
        Me.TextBox249.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox250
        '
        Me.TextBox250.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox250.Enabled = False
        Me.TextBox250.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox250.ForeColor = System.Drawing.Color.Black
        Me.TextBox250.Location = New System.Drawing.Point(71, 182)
        Me.TextBox250.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox250.MaxLength = 20
        Me.TextBox250.Name = "TextBox250"
        Me.TextBox250.Size = New System.Drawing.Size(99, 17)
        Me.TextBox250.TabIndex = 615
        Me.TextBox250.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox251
        '
        Me.TextBox251.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox251.Enabled = False
        Me.TextBox251.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox251.ForeColor = System.Drawing.Color.Black
        Me.TextBox251.Location = New System.Drawing.Point(71, 199)
        Me.TextBox251.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox251.MaxLength = 20
        Me.TextBox251.Name = "TextBox251"
        Me.TextBox251.Size = New System.Drawing.Size(99, 17)
        Me.TextBox251.TabIndex = 614
        Me.TextBox251.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox252
        '
        Me.TextBox252.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox252.Enabled = False
        Me.TextBox252.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox252.ForeColor = System.Drawing.Color.Black
        Me.TextBox252.Location = New System.Drawing.Point(71, 216)
        Me.TextBox252.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox252.MaxLength = 20
        Me.TextBox252.Name = "TextBox252"
        Me.TextBox252.Size = New System.Drawing.Size(99, 17)
        Me.TextBox252.TabIndex = 613
        Me.TextBox252.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox253
        '
        Me.TextBox253.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox253.Enabled = False
        Me.TextBox253.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox253.ForeColor = System.Drawing.Color.Black
        Me.TextBox253.Location = New System.Drawing.Point(71, 233)
        Me.TextBox253.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox253.MaxLength = 20
        Me.TextBox253.Name = "TextBox253"
        Me.TextBox253.Size = New System.Drawing.Size(99, 17)
        Me.TextBox253.TabIndex = 612
        Me.TextBox253.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox254
        '
        Me.TextBox254.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox254.Enabled = False
        Me.TextBox254.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox254.ForeColor = System.Drawing.Color.Black
        Me.TextBox254.Location = New System.Drawing.Point(71, 250)
        Me.TextBox254.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox254.MaxLength = 20
        Me.TextBox254.Name = "TextBox254"
        Me.TextBox254.Size = New System.Drawing.Size(99, 17)
        Me.TextBox254.TabIndex = 611
        Me.TextBox254.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox255
        '
        Me.TextBox255.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox255.Enabled = False
        Me.TextBox255.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox255.ForeColor = System.Drawing.Color.Black
        Me.TextBox255.Location = New System.Drawing.Point(71, 267)
        Me.TextBox255.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox255.MaxLength = 20
        Me.TextBox255.Name = "TextBox255"
        Me.TextBox255.Size = New System.Drawing.Size(99, 17)
        Me.TextBox255.TabIndex = 610
        Me.TextBox255.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox256
        '
        Me.TextBox256.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox256.Enabled = False
        Me.TextBox256.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox256.ForeColor = System.Drawing.Color.Black
        Me.TextBox256.Location = New System.Drawing.Point(71, 284)
        Me.TextBox256.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox256.MaxLength = 20
        Me.TextBox256.Name = "TextBox256"
        Me.TextBox256.Size = New System.Drawing.Size(99, 17)
        Me.TextBox256.TabIndex = 609
        Me.TextBox256.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox257
        '
        Me.TextBox257.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox257.Enabled = False
        Me.TextBox257.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox257.ForeColor = System.Drawing.Color.Black
        Me.TextBox257.Location = New System.Drawing.Point(71, 301)
        Me.TextBox257.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox257.MaxLength = 20
        Me.TextBox257.Name = "TextBox257"
        Me.TextBox257.Size = New System.Drawing.Size(99, 17)
        Me.TextBox257.TabIndex = 608
        Me.TextBox257.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox258
        '
        Me.TextBox258.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox258.Enabled = False
        Me.TextBox258.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox258.ForeColor = System.Drawing.Color.Black
        Me.TextBox258.Location = New System.Drawing.Point(71, 318)
        Me.TextBox258.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox258.MaxLength = 20
        Me.TextBox258.Name = "TextBox258"
        Me.TextBox258.Size = New System.Drawing.Size(99, 17)
        Me.TextBox258.TabIndex = 607
        Me.TextBox258.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1PictureBox6
        '
        Me.C1PictureBox6.BackgroundImage = My.Resources.Resources._20_f943a_2
        Me.C1PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox6.Name = "C1PictureBox6"
        Me.C1PictureBox6.Size = New System.Drawing.Size(843, 829)
        Me.C1PictureBox6.TabIndex = 606
        Me.C1PictureBox6.TabStop = False
        '
        'ActPrint
        '
        Me.ActPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActPrint.Location = New System.Drawing.Point(17, 11)
        Me.ActPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Size = New System.Drawing.Size(110, 35)
        Me.ActPrint.TabIndex = 0
        Me.ActPrint.Text = "Print..."
        Me.ActPrint.UseVisualStyleBackColor = True
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(17, 54)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 3
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'C1PdfDocument1
        '
        Me.C1PdfDocument1.ImageQuality = C1.C1Pdf.ImageQualityEnum.High
        Me.C1PdfDocument1.RotateAngle = 0.0!
        Me.C1PdfDocument1.UseFileCaching = False
        '
        'PR_943_21
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1012, 691)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_943_21"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PR_943_21"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.C1PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.C1PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.C1PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.C1PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.C1PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.C1PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
