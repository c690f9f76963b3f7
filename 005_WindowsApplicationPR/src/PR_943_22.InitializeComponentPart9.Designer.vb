Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        '
        'TextBox323
        '
        Me.TextBox323.ForeColor = System.Drawing.Color.Black
        Me.TextBox323.Location = New System.Drawing.Point(690, 114)
        Me.TextBox323.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox323.MaxLength = 20
        Me.TextBox323.Name = "TextBox323"
        Me.TextBox323.Size = New System.Drawing.Size(111, 17)
        Me.TextBox323.TabIndex = 696
        Me.TextBox323.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox324
        '
        Me.TextBox324.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox324.Enabled = False
        Me.TextBox324.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox324.ForeColor = System.Drawing.Color.Black
        Me.TextBox324.Location = New System.Drawing.Point(690, 131)
        Me.TextBox324.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox324.MaxLength = 20
        Me.TextBox324.Name = "TextBox324"
        Me.TextBox324.Size = New System.Drawing.Size(111, 17)
        Me.TextBox324.TabIndex = 695
        Me.TextBox324.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox325
        '
        Me.TextBox325.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox325.Enabled = False
        Me.TextBox325.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox325.ForeColor = System.Drawing.Color.Black
        Me.TextBox325.Location = New System.Drawing.Point(690, 148)
        Me.TextBox325.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox325.MaxLength = 20
        Me.TextBox325.Name = "TextBox325"
        Me.TextBox325.Size = New System.Drawing.Size(111, 17)
        Me.TextBox325.TabIndex = 694
        Me.TextBox325.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox326
        '
        Me.TextBox326.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox326.Enabled = False
        Me.TextBox326.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox326.ForeColor = System.Drawing.Color.Black
        Me.TextBox326.Location = New System.Drawing.Point(690, 165)
        Me.TextBox326.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox326.MaxLength = 20
        Me.TextBox326.Name = "TextBox326"
        Me.TextBox326.Size = New System.Drawing.Size(111, 17)
        Me.TextBox326.TabIndex = 693
        Me.TextBox326.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox327
        '
        Me.TextBox327.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox327.Enabled = False
        Me.TextBox327.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox327.ForeColor = System.Drawing.Color.Black
        Me.TextBox327.Location = New System.Drawing.Point(690, 182)
        Me.TextBox327.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox327.MaxLength = 20
        Me.TextBox327.Name = "TextBox327"
        Me.TextBox327.Size = New System.Drawing.Size(111, 17)
        Me.TextBox327.TabIndex = 692
        Me.TextBox327.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox328
        '
        Me.TextBox328.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox328.Enabled = False
        Me.TextBox328.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox328.ForeColor = System.Drawing.Color.Black
        Me.TextBox328.Location = New System.Drawing.Point(690, 199)
        Me.TextBox328.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox328.MaxLength = 20
        Me.TextBox328.Name = "TextBox328"
        Me.TextBox328.Size = New System.Drawing.Size(111, 17)
        Me.TextBox328.TabIndex = 691
        Me.TextBox328.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox329
        '
        Me.TextBox329.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox329.Enabled = False
        Me.TextBox329.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox329.ForeColor = System.Drawing.Color.Black
        Me.TextBox329.Location = New System.Drawing.Point(690, 216)
        Me.TextBox329.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox329.MaxLength = 20
        Me.TextBox329.Name = "TextBox329"
        Me.TextBox329.Size = New System.Drawing.Size(111, 17)
        Me.TextBox329.TabIndex = 690
        Me.TextBox329.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox330
        '
        Me.TextBox330.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox330.Enabled = False
        Me.TextBox330.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox330.ForeColor = System.Drawing.Color.Black
        Me.TextBox330.Location = New System.Drawing.Point(690, 233)
        Me.TextBox330.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox330.MaxLength = 20
        Me.TextBox330.Name = "TextBox330"
        Me.TextBox330.Size = New System.Drawing.Size(111, 17)
        Me.TextBox330.TabIndex = 689
        Me.TextBox330.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox331
        '
        Me.TextBox331.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox331.Enabled = False
        Me.TextBox331.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox331.ForeColor = System.Drawing.Color.Black
        Me.TextBox331.Location = New System.Drawing.Point(690, 250)
        Me.TextBox331.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox331.MaxLength = 20
        Me.TextBox331.Name = "TextBox331"
        Me.TextBox331.Size = New System.Drawing.Size(111, 17)
        Me.TextBox331.TabIndex = 688
        Me.TextBox331.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox332
        '
        Me.TextBox332.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox332.Enabled = False
        Me.TextBox332.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox332.ForeColor = System.Drawing.Color.Black
        Me.TextBox332.Location = New System.Drawing.Point(690, 267)
        Me.TextBox332.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox332.MaxLength = 20
        Me.TextBox332.Name = "TextBox332"
        Me.TextBox332.Size = New System.Drawing.Size(111, 17)
        Me.TextBox332.TabIndex = 687
        Me.TextBox332.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox333
        '
        Me.TextBox333.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox333.Enabled = False
        Me.TextBox333.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox333.ForeColor = System.Drawing.Color.Black
        Me.TextBox333.Location = New System.Drawing.Point(690, 284)
        Me.TextBox333.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox333.MaxLength = 20
        Me.TextBox333.Name = "TextBox333"
        Me.TextBox333.Size = New System.Drawing.Size(111, 17)
        Me.TextBox333.TabIndex = 686
        Me.TextBox333.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox334
        '
        Me.TextBox334.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox334.Enabled = False
        Me.TextBox334.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox334.ForeColor = System.Drawing.Color.Black
        Me.TextBox334.Location = New System.Drawing.Point(690, 301)
        Me.TextBox334.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox334.MaxLength = 20
        Me.TextBox334.Name = "TextBox334"
        Me.TextBox334.Size = New System.Drawing.Size(111, 17)
        Me.TextBox334.TabIndex = 685
        Me.TextBox334.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox335
        '
        Me.TextBox335.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox335.Enabled = False
        Me.TextBox335.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox335.ForeColor = System.Drawing.Color.Black
        Me.TextBox335.Location = New System.Drawing.Point(690, 318)
        Me.TextBox335.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox335.MaxLength = 20
        Me.TextBox335.Name = "TextBox335"
        Me.TextBox335.Size = New System.Drawing.Size(111, 17)
        Me.TextBox335.TabIndex = 684
        Me.TextBox335.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox306
        '
        Me.TextBox306.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox306.Enabled = False
        Me.TextBox306.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox306.ForeColor = System.Drawing.Color.Black
        Me.TextBox306.Location = New System.Drawing.Point(570, 80)
        Me.TextBox306.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox306.MaxLength = 20
        Me.TextBox306.Name = "TextBox306"
        Me.TextBox306.Size = New System.Drawing.Size(101, 17)
        Me.TextBox306.TabIndex = 683
        Me.TextBox306.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox307
        '
        Me.TextBox307.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox307.Enabled = False
        Me.TextBox307.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox307.ForeColor = System.Drawing.Color.Black
        Me.TextBox307.Location = New System.Drawing.Point(570, 97)
        Me.TextBox307.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox307.MaxLength = 20
        Me.TextBox307.Name = "TextBox307"
        Me.TextBox307.Size = New System.Drawing.Size(101, 17)
        Me.TextBox307.TabIndex = 682
        Me.TextBox307.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox308
        '
        Me.TextBox308.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox308.Enabled = False
        Me.TextBox308.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox308.ForeColor = System.Drawing.Color.Black
        Me.TextBox308.Location = New System.Drawing.Point(570, 114)
        Me.TextBox308.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox308.MaxLength = 20
        Me.TextBox308.Name = "TextBox308"
        Me.TextBox308.Size = New System.Drawing.Size(101, 17)
        Me.TextBox308.TabIndex = 681
        Me.TextBox308.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox309
        '
        Me.TextBox309.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox309.Enabled = False
        Me.TextBox309.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox309.ForeColor = System.Drawing.Color.Black
        Me.TextBox309.Location = New System.Drawing.Point(570, 131)
        Me.TextBox309.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox309.MaxLength = 20
        Me.TextBox309.Name = "TextBox309"
        Me.TextBox309.Size = New System.Drawing.Size(101, 17)
        Me.TextBox309.TabIndex = 680
        Me.TextBox309.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox310
        '
        Me.TextBox310.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox310.Enabled = False
        Me.TextBox310.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox310.ForeColor = System.Drawing.Color.Black
        Me.TextBox310.Location = New System.Drawing.Point(570, 148)
        Me.TextBox310.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox310.MaxLength = 20
        Me.TextBox310.Name = "TextBox310"
        Me.TextBox310.Size = New System.Drawing.Size(101, 17)
        Me.TextBox310.TabIndex = 679
        Me.TextBox310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox311
        '
        Me.TextBox311.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox311.Enabled = False
        Me.TextBox311.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox311.ForeColor = System.Drawing.Color.Black
        Me.TextBox311.Location = New System.Drawing.Point(570, 165)
        Me.TextBox311.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox311.MaxLength = 20
        Me.TextBox311.Name = "TextBox311"
        Me.TextBox311.Size = New System.Drawing.Size(101, 17)
        Me.TextBox311.TabIndex = 678
        Me.TextBox311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox312
        '
        Me.TextBox312.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox312.Enabled = False
        Me.TextBox312.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox312.ForeColor = System.Drawing.Color.Black
        Me.TextBox312.Location = New System.Drawing.Point(570, 182)
        Me.TextBox312.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox312.MaxLength = 20
        Me.TextBox312.Name = "TextBox312"
        Me.TextBox312.Size = New System.Drawing.Size(101, 17)
        Me.TextBox312.TabIndex = 677
        Me.TextBox312.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox313
        '
        Me.TextBox313.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox313.Enabled = False
        Me.TextBox313.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox313.ForeColor = System.Drawing.Color.Black
        Me.TextBox313.Location = New System.Drawing.Point(570, 199)
        Me.TextBox313.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox313.MaxLength = 20
        Me.TextBox313.Name = "TextBox313"
        Me.TextBox313.Size = New System.Drawing.Size(101, 17)
        Me.TextBox313.TabIndex = 676
        Me.TextBox313.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox314
        '
        Me.TextBox314.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox314.Enabled = False
        Me.TextBox314.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox314.ForeColor = System.Drawing.Color.Black
        Me.TextBox314.Location = New System.Drawing.Point(570, 216)
        Me.TextBox314.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox314.MaxLength = 20
        Me.TextBox314.Name = "TextBox314"
        Me.TextBox314.Size = New System.Drawing.Size(101, 17)
        Me.TextBox314.TabIndex = 675
        Me.TextBox314.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox315
        '
        Me.TextBox315.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox315.Enabled = False
        Me.TextBox315.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox315.ForeColor = System.Drawing.Color.Black
        Me.TextBox315.Location = New System.Drawing.Point(570, 233)
        Me.TextBox315.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox315.MaxLength = 20
        Me.TextBox315.Name = "TextBox315"
        Me.TextBox315.Size = New System.Drawing.Size(101, 17)
        Me.TextBox315.TabIndex = 674
        Me.TextBox315.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox316
        '
        Me.TextBox316.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox316.Enabled = False
        Me.TextBox316.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox316.ForeColor = System.Drawing.Color.Black
        Me.TextBox316.Location = New System.Drawing.Point(570, 250)
        Me.TextBox316.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox316.MaxLength = 20
        Me.TextBox316.Name = "TextBox316"
        Me.TextBox316.Size = New System.Drawing.Size(101, 17)
        Me.TextBox316.TabIndex = 673
        Me.TextBox316.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox317
        '
        Me.TextBox317.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox317.Enabled = False
        Me.TextBox317.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox317.ForeColor = System.Drawing.Color.Black
        Me.TextBox317.Location = New System.Drawing.Point(570, 267)
        Me.TextBox317.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox317.MaxLength = 20
        Me.TextBox317.Name = "TextBox317"
        Me.TextBox317.Size = New System.Drawing.Size(101, 17)
        Me.TextBox317.TabIndex = 672
        Me.TextBox317.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox318
        '
        Me.TextBox318.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox318.Enabled = False
        Me.TextBox318.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox318.ForeColor = System.Drawing.Color.Black
        Me.TextBox318.Location = New System.Drawing.Point(570, 284)
        Me.TextBox318.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox318.MaxLength = 20
        Me.TextBox318.Name = "TextBox318"
        Me.TextBox318.Size = New System.Drawing.Size(101, 17)
        Me.TextBox318.TabIndex = 671
        Me.TextBox318.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox319
        '
        Me.TextBox319.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox319.Enabled = False
        Me.TextBox319.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox319.ForeColor = System.Drawing.Color.Black
        Me.TextBox319.Location = New System.Drawing.Point(570, 301)
        Me.TextBox319.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox319.MaxLength = 20
        Me.TextBox319.Name = "TextBox319"
        Me.TextBox319.Size = New System.Drawing.Size(101, 17)
        Me.TextBox319.TabIndex = 670
        Me.TextBox319.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox320
        '
        Me.TextBox320.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox320.Enabled = False
        Me.TextBox320.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox320.ForeColor = System.Drawing.Color.Black
        Me.TextBox320.Location = New System.Drawing.Point(570, 318)
        Me.TextBox320.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox320.MaxLength = 20
        Me.TextBox320.Name = "TextBox320"
        Me.TextBox320.Size = New System.Drawing.Size(101, 17)
        Me.TextBox320.TabIndex = 669
        Me.TextBox320.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox290
        '
        Me.TextBox290.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox290.Enabled = False
        Me.TextBox290.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox290.ForeColor = System.Drawing.Color.Black
        Me.TextBox290.Location = New System.Drawing.Point(439, 80)
        Me.TextBox290.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox290.MaxLength = 20
        Me.TextBox290.Name = "TextBox290"
        Me.TextBox290.Size = New System.Drawing.Size(111, 17)
        Me.TextBox290.TabIndex = 668
        Me.TextBox290.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox291
        '
        Me.TextBox291.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox291.Enabled = False
        Me.TextBox291.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox291.ForeColor = System.Drawing.Color.Black
        Me.TextBox291.Location = New System.Drawing.Point(439, 97)
        Me.TextBox291.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox291.MaxLength = 20
        Me.TextBox291.Name = "TextBox291"
        Me.TextBox291.Size = New System.Drawing.Size(111, 17)
        Me.TextBox291.TabIndex = 667
        Me.TextBox291.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox292
        '
        Me.TextBox292.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox292.Enabled = False
        Me.TextBox292.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox292.ForeColor = System.Drawing.Color.Black
        Me.TextBox292.Location = New System.Drawing.Point(439, 114)
        Me.TextBox292.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox292.MaxLength = 20
        Me.TextBox292.Name = "TextBox292"
        Me.TextBox292.Size = New System.Drawing.Size(111, 17)
        Me.TextBox292.TabIndex = 666
        Me.TextBox292.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox293
        '
        Me.TextBox293.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox293.Enabled = False
        Me.TextBox293.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox293.ForeColor = System.Drawing.Color.Black
        Me.TextBox293.Location = New System.Drawing.Point(439, 131)
        Me.TextBox293.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox293.MaxLength = 20
        Me.TextBox293.Name = "TextBox293"
        Me.TextBox293.Size = New System.Drawing.Size(111, 17)
        Me.TextBox293.TabIndex = 665
        Me.TextBox293.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox294
        '
        Me.TextBox294.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox294.Enabled = False
        Me.TextBox294.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox294.ForeColor = System.Drawing.Color.Black
        Me.TextBox294.Location = New System.Drawing.Point(439, 148)
        Me.TextBox294.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox294.MaxLength = 20
        Me.TextBox294.Name = "TextBox294"
        Me.TextBox294.Size = New System.Drawing.Size(111, 17)
        Me.TextBox294.TabIndex = 664
        Me.TextBox294.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox295
        '
        Me.TextBox295.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox295.Enabled = False
        Me.TextBox295.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox295.ForeColor = System.Drawing.Color.Black
        Me.TextBox295.Location = New System.Drawing.Point(439, 165)
        Me.TextBox295.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox295.MaxLength = 20
        Me.TextBox295.Name = "TextBox295"
        Me.TextBox295.Size = New System.Drawing.Size(111, 17)
        Me.TextBox295.TabIndex = 663
        Me.TextBox295.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox296
        '
        Me.TextBox296.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox296.Enabled = False
        Me.TextBox296.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox296.ForeColor = System.Drawing.Color.Black
        Me.TextBox296.Location = New System.Drawing.Point(439, 182)
        Me.TextBox296.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox296.MaxLength = 20
        Me.TextBox296.Name = "TextBox296"
        Me.TextBox296.Size = New System.Drawing.Size(111, 17)
        Me.TextBox296.TabIndex = 662
        Me.TextBox296.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox297
        '
        Me.TextBox297.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox297.Enabled = False
        Me.TextBox297.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox297.ForeColor = System.Drawing.Color.Black
        Me.TextBox297.Location = New System.Drawing.Point(439, 199)
        Me.TextBox297.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox297.MaxLength = 20
        Me.TextBox297.Name = "TextBox297"
        Me.TextBox297.Size = New System.Drawing.Size(111, 17)
        Me.TextBox297.TabIndex = 661
        Me.TextBox297.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox298
        '
        Me.TextBox298.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox298.Enabled = False
        Me.TextBox298.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox298.ForeColor = System.Drawing.Color.Black
        Me.TextBox298.Location = New System.Drawing.Point(439, 216)
        Me.TextBox298.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox298.MaxLength = 20
        Me.TextBox298.Name = "TextBox298"
        Me.TextBox298.Size = New System.Drawing.Size(111, 17)
        Me.TextBox298.TabIndex = 660
        Me.TextBox298.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox299
        '
        Me.TextBox299.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox299.Enabled = False
        Me.TextBox299.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox299.ForeColor = System.Drawing.Color.Black
        Me.TextBox299.Location = New System.Drawing.Point(439, 233)
        Me.TextBox299.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox299.MaxLength = 20
        Me.TextBox299.Name = "TextBox299"
        Me.TextBox299.Size = New System.Drawing.Size(111, 17)
        Me.TextBox299.TabIndex = 659
        Me.TextBox299.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox300
        '
        Me.TextBox300.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox300.Enabled = False
        Me.TextBox300.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox300.ForeColor = System.Drawing.Color.Black
        Me.TextBox300.Location = New System.Drawing.Point(439, 250)
        Me.TextBox300.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox300.MaxLength = 20
        Me.TextBox300.Name = "TextBox300"
        Me.TextBox300.Size = New System.Drawing.Size(111, 17)
        Me.TextBox300.TabIndex = 658
        Me.TextBox300.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox301
        '
        Me.TextBox301.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox301.Enabled = False
        Me.TextBox301.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox301.ForeColor = System.Drawing.Color.Black
        Me.TextBox301.Location = New System.Drawing.Point(439, 267)
        Me.TextBox301.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox301.MaxLength = 20
        Me.TextBox301.Name = "TextBox301"
        Me.TextBox301.Size = New System.Drawing.Size(111, 17)
        Me.TextBox301.TabIndex = 657
        Me.TextBox301.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox302
        '
        Me.TextBox302.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox302.Enabled = False
        Me.TextBox302.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox302.ForeColor = System.Drawing.Color.Black
        Me.TextBox302.Location = New System.Drawing.Point(439, 284)
        Me.TextBox302.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox302.MaxLength = 20
        Me.TextBox302.Name = "TextBox302"
        Me.TextBox302.Size = New System.Drawing.Size(111, 17)
        Me.TextBox302.TabIndex = 656
        Me.TextBox302.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox303
        '
        Me.TextBox303.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox303.Enabled = False
        Me.TextBox303.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox303.ForeColor = System.Drawing.Color.Black
        Me.TextBox303.Location = New System.Drawing.Point(439, 301)
        Me.TextBox303.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox303.MaxLength = 20
        Me.TextBox303.Name = "TextBox303"
        Me.TextBox303.Size = New System.Drawing.Size(111, 17)
        Me.TextBox303.TabIndex = 655
        Me.TextBox303.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox304
        '
        Me.TextBox304.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox304.Enabled = False
        Me.TextBox304.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox304.ForeColor = System.Drawing.Color.Black
        Me.TextBox304.Location = New System.Drawing.Point(439, 318)
        Me.TextBox304.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox304.MaxLength = 20
        Me.TextBox304.Name = "TextBox304"
        Me.TextBox304.Size = New System.Drawing.Size(111, 17)
        Me.TextBox304.TabIndex = 654
        Me.TextBox304.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox305
        '
        Me.TextBox305.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox305.Enabled = False
        Me.TextBox305.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox305.ForeColor = System.Drawing.Color.Black
        Me.TextBox305.Location = New System.Drawing.Point(439, 335)
        Me.TextBox305.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox305.MaxLength = 20
        Me.TextBox305.Name = "TextBox305"
        Me.TextBox305.Size = New System.Drawing.Size(111, 17)
        Me.TextBox305.TabIndex = 653
        Me.TextBox305.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox275
        '
        Me.TextBox275.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox275.Enabled = False
        Me.TextBox275.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox275.ForeColor = System.Drawing.Color.Black
        Me.TextBox275.Location = New System.Drawing.Point(320, 80)
        Me.TextBox275.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox275.MaxLength = 20
        Me.TextBox275.Name = "TextBox275"
        Me.TextBox275.Size = New System.Drawing.Size(99, 17)
        Me.TextBox275.TabIndex = 652
        Me.TextBox275.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox276
        '
        Me.TextBox276.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox276.Enabled = False
        Me.TextBox276.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox276.ForeColor = System.Drawing.Color.Black
        Me.TextBox276.Location = New System.Drawing.Point(320, 97)
        Me.TextBox276.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox276.MaxLength = 20
        Me.TextBox276.Name = "TextBox276"
        Me.TextBox276.Size = New System.Drawing.Size(99, 17)
        Me.TextBox276.TabIndex = 651
        Me.TextBox276.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox277
        '
        Me.TextBox277.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox277.Enabled = False
        Me.TextBox277.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox277.ForeColor = System.Drawing.Color.Black
        Me.TextBox277.Location = New System.Drawing.Point(320, 114)
        Me.TextBox277.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox277.MaxLength = 20
        Me.TextBox277.Name = "TextBox277"
        Me.TextBox277.Size = New System.Drawing.Size(99, 17)
        Me.TextBox277.TabIndex = 650
        Me.TextBox277.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox278
        '
        Me.TextBox278.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox278.Enabled = False
        Me.TextBox278.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox278.ForeColor = System.Drawing.Color.Black
        Me.TextBox278.Location = New System.Drawing.Point(320, 131)
        Me.TextBox278.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox278.MaxLength = 20
        Me.TextBox278.Name = "TextBox278"
        Me.TextBox278.Size = New System.Drawing.Size(99, 17)
        Me.TextBox278.TabIndex = 649
        Me.TextBox278.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox279
        '
        Me.TextBox279.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox279.Enabled = False
        Me.TextBox279.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox279.ForeColor = System.Drawing.Color.Black
        Me.TextBox279.Location = New System.Drawing.Point(320, 148)
        Me.TextBox279.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox279.MaxLength = 20
        Me.TextBox279.Name = "TextBox279"
        Me.TextBox279.Size = New System.Drawing.Size(99, 17)
        Me.TextBox279.TabIndex = 648
        Me.TextBox279.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox280
        '
        Me.TextBox280.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox280.Enabled = False
        Me.TextBox280.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox280.ForeColor = System.Drawing.Color.Black
        Me.TextBox280.Location = New System.Drawing.Point(320, 165)
        Me.TextBox280.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox280.MaxLength = 20
        Me.TextBox280.Name = "TextBox280"
        Me.TextBox280.Size = New System.Drawing.Size(99, 17)
        Me.TextBox280.TabIndex = 647
        Me.TextBox280.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox281
        '
        Me.TextBox281.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox281.Enabled = False
        Me.TextBox281.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox281.ForeColor = System.Drawing.Color.Black
        Me.TextBox281.Location = New System.Drawing.Point(320, 182)
        Me.TextBox281.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox281.MaxLength = 20
        Me.TextBox281.Name = "TextBox281"
        Me.TextBox281.Size = New System.Drawing.Size(99, 17)
        Me.TextBox281.TabIndex = 646
        Me.TextBox281.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox282
        '
        Me.TextBox282.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox282.Enabled = False
        Me.TextBox282.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox282.ForeColor = System.Drawing.Color.Black
        Me.TextBox282.Location = New System.Drawing.Point(320, 199)
        Me.TextBox282.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox282.MaxLength = 20
        Me.TextBox282.Name = "TextBox282"
        Me.TextBox282.Size = New System.Drawing.Size(99, 17)
        Me.TextBox282.TabIndex = 645
        Me.TextBox282.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox283
        '
        Me.TextBox283.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox283.Enabled = False
        Me.TextBox283.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox283.ForeColor = System.Drawing.Color.Black
        Me.TextBox283.Location = New System.Drawing.Point(320, 216)
        Me.TextBox283.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox283.MaxLength = 20
        Me.TextBox283.Name = "TextBox283"
        Me.TextBox283.Size = New System.Drawing.Size(99, 17)
        Me.TextBox283.TabIndex = 644
        Me.TextBox283.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox284
        '
        Me.TextBox284.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox284.Enabled = False
        Me.TextBox284.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox284.ForeColor = System.Drawing.Color.Black
        Me.TextBox284.Location = New System.Drawing.Point(320, 233)
        Me.TextBox284.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox284.MaxLength = 20
        Me.TextBox284.Name = "TextBox284"
        Me.TextBox284.Size = New System.Drawing.Size(99, 17)
        Me.TextBox284.TabIndex = 643
        Me.TextBox284.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox285
        '
        Me.TextBox285.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox285.Enabled = False
        Me.TextBox285.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox285.ForeColor = System.Drawing.Color.Black
        Me.TextBox285.Location = New System.Drawing.Point(320, 250)
        Me.TextBox285.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox285.MaxLength = 20
        Me.TextBox285.Name = "TextBox285"
        Me.TextBox285.Size = New System.Drawing.Size(99, 17)
        Me.TextBox285.TabIndex = 642
        Me.TextBox285.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox286
        '
        Me.TextBox286.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox286.Enabled = False
        Me.TextBox286.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox286.ForeColor = System.Drawing.Color.Black
        Me.TextBox286.Location = New System.Drawing.Point(320, 267)
        Me.TextBox286.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox286.MaxLength = 20
        Me.TextBox286.Name = "TextBox286"
        Me.TextBox286.Size = New System.Drawing.Size(99, 17)
        Me.TextBox286.TabIndex = 641
        Me.TextBox286.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox287
        '
        Me.TextBox287.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox287.Enabled = False
        Me.TextBox287.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox287.ForeColor = System.Drawing.Color.Black
        Me.TextBox287.Location = New System.Drawing.Point(320, 284)
        Me.TextBox287.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox287.MaxLength = 20
        Me.TextBox287.Name = "TextBox287"
        Me.TextBox287.Size = New System.Drawing.Size(99, 17)
        Me.TextBox287.TabIndex = 640
        Me.TextBox287.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox288
        '
        Me.TextBox288.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox288.Enabled = False
        Me.TextBox288.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox288.ForeColor = System.Drawing.Color.Black
        Me.TextBox288.Location = New System.Drawing.Point(320, 301)
        Me.TextBox288.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox288.MaxLength = 20
        Me.TextBox288.Name = "TextBox288"
        Me.TextBox288.Size = New System.Drawing.Size(99, 17)
        Me.TextBox288.TabIndex = 639
        Me.TextBox288.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox289
        '
        Me.TextBox289.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox289.Enabled = False
        Me.TextBox289.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox289.ForeColor = System.Drawing.Color.Black
        Me.TextBox289.Location = New System.Drawing.Point(320, 318)
        Me.TextBox289.Margin = New System.Windows.Forms.Padding(4)
    End Sub

End Class
