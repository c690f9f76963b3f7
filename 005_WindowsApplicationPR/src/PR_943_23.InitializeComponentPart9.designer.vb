Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        TextBox335.Name = "TextBox335"
        TextBox335.Size = New System.Drawing.Size(111, 17)
        TextBox335.TabIndex = 684
        TextBox335.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox306
        '
        TextBox306.BackColor = System.Drawing.SystemColors.Info
        TextBox306.Enabled = False
        TextBox306.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox306.ForeColor = System.Drawing.Color.Black
        TextBox306.Location = New System.Drawing.Point(570, 80)
        TextBox306.Margin = New System.Windows.Forms.Padding(4)
        TextBox306.MaxLength = 20
        TextBox306.Name = "TextBox306"
        TextBox306.Size = New System.Drawing.Size(101, 17)
        TextBox306.TabIndex = 683
        TextBox306.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox307
        '
        TextBox307.BackColor = System.Drawing.SystemColors.Info
        TextBox307.Enabled = False
        TextBox307.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox307.ForeColor = System.Drawing.Color.Black
        TextBox307.Location = New System.Drawing.Point(570, 97)
        TextBox307.Margin = New System.Windows.Forms.Padding(4)
        TextBox307.MaxLength = 20
        TextBox307.Name = "TextBox307"
        TextBox307.Size = New System.Drawing.Size(101, 17)
        TextBox307.TabIndex = 682
        TextBox307.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox308
        '
        TextBox308.BackColor = System.Drawing.SystemColors.Info
        TextBox308.Enabled = False
        TextBox308.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox308.ForeColor = System.Drawing.Color.Black
        TextBox308.Location = New System.Drawing.Point(570, 114)
        TextBox308.Margin = New System.Windows.Forms.Padding(4)
        TextBox308.MaxLength = 20
        TextBox308.Name = "TextBox308"
        TextBox308.Size = New System.Drawing.Size(101, 17)
        TextBox308.TabIndex = 681
        TextBox308.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox309
        '
        TextBox309.BackColor = System.Drawing.SystemColors.Info
        TextBox309.Enabled = False
        TextBox309.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox309.ForeColor = System.Drawing.Color.Black
        TextBox309.Location = New System.Drawing.Point(570, 131)
        TextBox309.Margin = New System.Windows.Forms.Padding(4)
        TextBox309.MaxLength = 20
        TextBox309.Name = "TextBox309"
        TextBox309.Size = New System.Drawing.Size(101, 17)
        TextBox309.TabIndex = 680
        TextBox309.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox310
        '
        TextBox310.BackColor = System.Drawing.SystemColors.Info
        TextBox310.Enabled = False
        TextBox310.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox310.ForeColor = System.Drawing.Color.Black
        TextBox310.Location = New System.Drawing.Point(570, 148)
        TextBox310.Margin = New System.Windows.Forms.Padding(4)
        TextBox310.MaxLength = 20
        TextBox310.Name = "TextBox310"
        TextBox310.Size = New System.Drawing.Size(101, 17)
        TextBox310.TabIndex = 679
        TextBox310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox311
        '
        TextBox311.BackColor = System.Drawing.SystemColors.Info
        TextBox311.Enabled = False
        TextBox311.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox311.ForeColor = System.Drawing.Color.Black
        TextBox311.Location = New System.Drawing.Point(570, 165)
        TextBox311.Margin = New System.Windows.Forms.Padding(4)
        TextBox311.MaxLength = 20
        TextBox311.Name = "TextBox311"
        TextBox311.Size = New System.Drawing.Size(101, 17)
        TextBox311.TabIndex = 678
        TextBox311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox312
        '
        TextBox312.BackColor = System.Drawing.SystemColors.Info
        TextBox312.Enabled = False
        TextBox312.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox312.ForeColor = System.Drawing.Color.Black
        TextBox312.Location = New System.Drawing.Point(570, 182)
        TextBox312.Margin = New System.Windows.Forms.Padding(4)
        TextBox312.MaxLength = 20
        TextBox312.Name = "TextBox312"
        TextBox312.Size = New System.Drawing.Size(101, 17)
        TextBox312.TabIndex = 677
        TextBox312.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox313
        '
        TextBox313.BackColor = System.Drawing.SystemColors.Info
        TextBox313.Enabled = False
        TextBox313.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox313.ForeColor = System.Drawing.Color.Black
        TextBox313.Location = New System.Drawing.Point(570, 199)
        TextBox313.Margin = New System.Windows.Forms.Padding(4)
        TextBox313.MaxLength = 20
        TextBox313.Name = "TextBox313"
        TextBox313.Size = New System.Drawing.Size(101, 17)
        TextBox313.TabIndex = 676
        TextBox313.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox314
        '
        TextBox314.BackColor = System.Drawing.SystemColors.Info
        TextBox314.Enabled = False
        TextBox314.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox314.ForeColor = System.Drawing.Color.Black
        TextBox314.Location = New System.Drawing.Point(570, 216)
        TextBox314.Margin = New System.Windows.Forms.Padding(4)
        TextBox314.MaxLength = 20
        TextBox314.Name = "TextBox314"
        TextBox314.Size = New System.Drawing.Size(101, 17)
        TextBox314.TabIndex = 675
        TextBox314.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox315
        '
        TextBox315.BackColor = System.Drawing.SystemColors.Info
        TextBox315.Enabled = False
        TextBox315.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox315.ForeColor = System.Drawing.Color.Black
        TextBox315.Location = New System.Drawing.Point(570, 233)
        TextBox315.Margin = New System.Windows.Forms.Padding(4)
        TextBox315.MaxLength = 20
        TextBox315.Name = "TextBox315"
        TextBox315.Size = New System.Drawing.Size(101, 17)
        TextBox315.TabIndex = 674
        TextBox315.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox316
        '
        TextBox316.BackColor = System.Drawing.SystemColors.Info
        TextBox316.Enabled = False
        TextBox316.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox316.ForeColor = System.Drawing.Color.Black
        TextBox316.Location = New System.Drawing.Point(570, 250)
        TextBox316.Margin = New System.Windows.Forms.Padding(4)
        TextBox316.MaxLength = 20
        TextBox316.Name = "TextBox316"
        TextBox316.Size = New System.Drawing.Size(101, 17)
        TextBox316.TabIndex = 673
        TextBox316.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox317
        '
        TextBox317.BackColor = System.Drawing.SystemColors.Info
        TextBox317.Enabled = False
        TextBox317.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox317.ForeColor = System.Drawing.Color.Black
        TextBox317.Location = New System.Drawing.Point(570, 267)
        TextBox317.Margin = New System.Windows.Forms.Padding(4)
        TextBox317.MaxLength = 20
        TextBox317.Name = "TextBox317"
        TextBox317.Size = New System.Drawing.Size(101, 17)
        TextBox317.TabIndex = 672
        TextBox317.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox318
        '
        TextBox318.BackColor = System.Drawing.SystemColors.Info
        TextBox318.Enabled = False
        TextBox318.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox318.ForeColor = System.Drawing.Color.Black
        TextBox318.Location = New System.Drawing.Point(570, 284)
        TextBox318.Margin = New System.Windows.Forms.Padding(4)
        TextBox318.MaxLength = 20
        TextBox318.Name = "TextBox318"
        TextBox318.Size = New System.Drawing.Size(101, 17)
        TextBox318.TabIndex = 671
        TextBox318.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox319
        '
        TextBox319.BackColor = System.Drawing.SystemColors.Info
        TextBox319.Enabled = False
        TextBox319.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox319.ForeColor = System.Drawing.Color.Black
        TextBox319.Location = New System.Drawing.Point(570, 301)
        TextBox319.Margin = New System.Windows.Forms.Padding(4)
        TextBox319.MaxLength = 20
        TextBox319.Name = "TextBox319"
        TextBox319.Size = New System.Drawing.Size(101, 17)
        TextBox319.TabIndex = 670
        TextBox319.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox320
        '
        TextBox320.BackColor = System.Drawing.SystemColors.Info
        TextBox320.Enabled = False
        TextBox320.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox320.ForeColor = System.Drawing.Color.Black
        TextBox320.Location = New System.Drawing.Point(570, 318)
        TextBox320.Margin = New System.Windows.Forms.Padding(4)
        TextBox320.MaxLength = 20
        TextBox320.Name = "TextBox320"
        TextBox320.Size = New System.Drawing.Size(101, 17)
        TextBox320.TabIndex = 669
        TextBox320.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox290
        '
        TextBox290.BackColor = System.Drawing.SystemColors.Info
        TextBox290.Enabled = False
        TextBox290.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox290.ForeColor = System.Drawing.Color.Black
        TextBox290.Location = New System.Drawing.Point(439, 80)
        TextBox290.Margin = New System.Windows.Forms.Padding(4)
        TextBox290.MaxLength = 20
        TextBox290.Name = "TextBox290"
        TextBox290.Size = New System.Drawing.Size(111, 17)
        TextBox290.TabIndex = 668
        TextBox290.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox291
        '
        TextBox291.BackColor = System.Drawing.SystemColors.Info
        TextBox291.Enabled = False
        TextBox291.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox291.ForeColor = System.Drawing.Color.Black
        TextBox291.Location = New System.Drawing.Point(439, 97)
        TextBox291.Margin = New System.Windows.Forms.Padding(4)
        TextBox291.MaxLength = 20
        TextBox291.Name = "TextBox291"
        TextBox291.Size = New System.Drawing.Size(111, 17)
        TextBox291.TabIndex = 667
        TextBox291.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox292
        '
        TextBox292.BackColor = System.Drawing.SystemColors.Info
        TextBox292.Enabled = False
        TextBox292.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox292.ForeColor = System.Drawing.Color.Black
        TextBox292.Location = New System.Drawing.Point(439, 114)
        TextBox292.Margin = New System.Windows.Forms.Padding(4)
        TextBox292.MaxLength = 20
        TextBox292.Name = "TextBox292"
        TextBox292.Size = New System.Drawing.Size(111, 17)
        TextBox292.TabIndex = 666
        TextBox292.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox293
        '
        TextBox293.BackColor = System.Drawing.SystemColors.Info
        TextBox293.Enabled = False
        TextBox293.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox293.ForeColor = System.Drawing.Color.Black
        TextBox293.Location = New System.Drawing.Point(439, 131)
        TextBox293.Margin = New System.Windows.Forms.Padding(4)
        TextBox293.MaxLength = 20
        TextBox293.Name = "TextBox293"
        TextBox293.Size = New System.Drawing.Size(111, 17)
        TextBox293.TabIndex = 665
        TextBox293.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox294
        '
        TextBox294.BackColor = System.Drawing.SystemColors.Info
        TextBox294.Enabled = False
        TextBox294.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox294.ForeColor = System.Drawing.Color.Black
        TextBox294.Location = New System.Drawing.Point(439, 148)
        TextBox294.Margin = New System.Windows.Forms.Padding(4)
        TextBox294.MaxLength = 20
        TextBox294.Name = "TextBox294"
        TextBox294.Size = New System.Drawing.Size(111, 17)
        TextBox294.TabIndex = 664
        TextBox294.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox295
        '
        TextBox295.BackColor = System.Drawing.SystemColors.Info
        TextBox295.Enabled = False
        TextBox295.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox295.ForeColor = System.Drawing.Color.Black
        TextBox295.Location = New System.Drawing.Point(439, 165)
        TextBox295.Margin = New System.Windows.Forms.Padding(4)
        TextBox295.MaxLength = 20
        TextBox295.Name = "TextBox295"
        TextBox295.Size = New System.Drawing.Size(111, 17)
        TextBox295.TabIndex = 663
        TextBox295.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox296
        '
        TextBox296.BackColor = System.Drawing.SystemColors.Info
        TextBox296.Enabled = False
        TextBox296.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox296.ForeColor = System.Drawing.Color.Black
        TextBox296.Location = New System.Drawing.Point(439, 182)
        TextBox296.Margin = New System.Windows.Forms.Padding(4)
        TextBox296.MaxLength = 20
        TextBox296.Name = "TextBox296"
        TextBox296.Size = New System.Drawing.Size(111, 17)
        TextBox296.TabIndex = 662
        TextBox296.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox297
        '
        TextBox297.BackColor = System.Drawing.SystemColors.Info
        TextBox297.Enabled = False
        TextBox297.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox297.ForeColor = System.Drawing.Color.Black
        TextBox297.Location = New System.Drawing.Point(439, 199)
        TextBox297.Margin = New System.Windows.Forms.Padding(4)
        TextBox297.MaxLength = 20
        TextBox297.Name = "TextBox297"
        TextBox297.Size = New System.Drawing.Size(111, 17)
        TextBox297.TabIndex = 661
        TextBox297.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox298
        '
        TextBox298.BackColor = System.Drawing.SystemColors.Info
        TextBox298.Enabled = False
        TextBox298.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox298.ForeColor = System.Drawing.Color.Black
        TextBox298.Location = New System.Drawing.Point(439, 216)
        TextBox298.Margin = New System.Windows.Forms.Padding(4)
        TextBox298.MaxLength = 20
        TextBox298.Name = "TextBox298"
        TextBox298.Size = New System.Drawing.Size(111, 17)
        TextBox298.TabIndex = 660
        TextBox298.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox299
        '
        TextBox299.BackColor = System.Drawing.SystemColors.Info
        TextBox299.Enabled = False
        TextBox299.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox299.ForeColor = System.Drawing.Color.Black
        TextBox299.Location = New System.Drawing.Point(439, 233)
        TextBox299.Margin = New System.Windows.Forms.Padding(4)
        TextBox299.MaxLength = 20
        TextBox299.Name = "TextBox299"
        TextBox299.Size = New System.Drawing.Size(111, 17)
        TextBox299.TabIndex = 659
        TextBox299.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox300
        '
        TextBox300.BackColor = System.Drawing.SystemColors.Info
        TextBox300.Enabled = False
        TextBox300.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox300.ForeColor = System.Drawing.Color.Black
        TextBox300.Location = New System.Drawing.Point(439, 250)
        TextBox300.Margin = New System.Windows.Forms.Padding(4)
        TextBox300.MaxLength = 20
        TextBox300.Name = "TextBox300"
        TextBox300.Size = New System.Drawing.Size(111, 17)
        TextBox300.TabIndex = 658
        TextBox300.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox301
        '
        TextBox301.BackColor = System.Drawing.SystemColors.Info
        TextBox301.Enabled = False
        TextBox301.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox301.ForeColor = System.Drawing.Color.Black
        TextBox301.Location = New System.Drawing.Point(439, 267)
        TextBox301.Margin = New System.Windows.Forms.Padding(4)
        TextBox301.MaxLength = 20
        TextBox301.Name = "TextBox301"
        TextBox301.Size = New System.Drawing.Size(111, 17)
        TextBox301.TabIndex = 657
        TextBox301.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox302
        '
        TextBox302.BackColor = System.Drawing.SystemColors.Info
        TextBox302.Enabled = False
        TextBox302.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox302.ForeColor = System.Drawing.Color.Black
        TextBox302.Location = New System.Drawing.Point(439, 284)
        TextBox302.Margin = New System.Windows.Forms.Padding(4)
        TextBox302.MaxLength = 20
        TextBox302.Name = "TextBox302"
        TextBox302.Size = New System.Drawing.Size(111, 17)
        TextBox302.TabIndex = 656
        TextBox302.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox303
        '
        TextBox303.BackColor = System.Drawing.SystemColors.Info
        TextBox303.Enabled = False
        TextBox303.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox303.ForeColor = System.Drawing.Color.Black
        TextBox303.Location = New System.Drawing.Point(439, 301)
        TextBox303.Margin = New System.Windows.Forms.Padding(4)
        TextBox303.MaxLength = 20
        TextBox303.Name = "TextBox303"
        TextBox303.Size = New System.Drawing.Size(111, 17)
        TextBox303.TabIndex = 655
        TextBox303.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox304
        '
        TextBox304.BackColor = System.Drawing.SystemColors.Info
        TextBox304.Enabled = False
        TextBox304.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox304.ForeColor = System.Drawing.Color.Black
        TextBox304.Location = New System.Drawing.Point(439, 318)
        TextBox304.Margin = New System.Windows.Forms.Padding(4)
        TextBox304.MaxLength = 20
        TextBox304.Name = "TextBox304"
        TextBox304.Size = New System.Drawing.Size(111, 17)
        TextBox304.TabIndex = 654
        TextBox304.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox305
        '
        TextBox305.BackColor = System.Drawing.SystemColors.Info
        TextBox305.Enabled = False
        TextBox305.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox305.ForeColor = System.Drawing.Color.Black
        TextBox305.Location = New System.Drawing.Point(439, 335)
        TextBox305.Margin = New System.Windows.Forms.Padding(4)
        TextBox305.MaxLength = 20
        TextBox305.Name = "TextBox305"
        TextBox305.Size = New System.Drawing.Size(111, 17)
        TextBox305.TabIndex = 653
        TextBox305.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox275
        '
        TextBox275.BackColor = System.Drawing.SystemColors.Info
        TextBox275.Enabled = False
        TextBox275.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox275.ForeColor = System.Drawing.Color.Black
        TextBox275.Location = New System.Drawing.Point(320, 80)
        TextBox275.Margin = New System.Windows.Forms.Padding(4)
        TextBox275.MaxLength = 20
        TextBox275.Name = "TextBox275"
        TextBox275.Size = New System.Drawing.Size(99, 17)
        TextBox275.TabIndex = 652
        TextBox275.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox276
        '
        TextBox276.BackColor = System.Drawing.SystemColors.Info
        TextBox276.Enabled = False
        TextBox276.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox276.ForeColor = System.Drawing.Color.Black
        TextBox276.Location = New System.Drawing.Point(320, 97)
        TextBox276.Margin = New System.Windows.Forms.Padding(4)
        TextBox276.MaxLength = 20
        TextBox276.Name = "TextBox276"
        TextBox276.Size = New System.Drawing.Size(99, 17)
        TextBox276.TabIndex = 651
        TextBox276.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox277
        '
        TextBox277.BackColor = System.Drawing.SystemColors.Info
        TextBox277.Enabled = False
        TextBox277.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox277.ForeColor = System.Drawing.Color.Black
        TextBox277.Location = New System.Drawing.Point(320, 114)
        TextBox277.Margin = New System.Windows.Forms.Padding(4)
        TextBox277.MaxLength = 20
        TextBox277.Name = "TextBox277"
        TextBox277.Size = New System.Drawing.Size(99, 17)
        TextBox277.TabIndex = 650
        TextBox277.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox278
        '
        TextBox278.BackColor = System.Drawing.SystemColors.Info
        TextBox278.Enabled = False
        TextBox278.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox278.ForeColor = System.Drawing.Color.Black
        TextBox278.Location = New System.Drawing.Point(320, 131)
        TextBox278.Margin = New System.Windows.Forms.Padding(4)
        TextBox278.MaxLength = 20
        TextBox278.Name = "TextBox278"
        TextBox278.Size = New System.Drawing.Size(99, 17)
        TextBox278.TabIndex = 649
        TextBox278.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox279
        '
        TextBox279.BackColor = System.Drawing.SystemColors.Info
        TextBox279.Enabled = False
        TextBox279.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox279.ForeColor = System.Drawing.Color.Black
        TextBox279.Location = New System.Drawing.Point(320, 148)
        TextBox279.Margin = New System.Windows.Forms.Padding(4)
        TextBox279.MaxLength = 20
        TextBox279.Name = "TextBox279"
        TextBox279.Size = New System.Drawing.Size(99, 17)
        TextBox279.TabIndex = 648
        TextBox279.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox280
        '
        TextBox280.BackColor = System.Drawing.SystemColors.Info
        TextBox280.Enabled = False
        TextBox280.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox280.ForeColor = System.Drawing.Color.Black
        TextBox280.Location = New System.Drawing.Point(320, 165)
        TextBox280.Margin = New System.Windows.Forms.Padding(4)
        TextBox280.MaxLength = 20
        TextBox280.Name = "TextBox280"
        TextBox280.Size = New System.Drawing.Size(99, 17)
        TextBox280.TabIndex = 647
        TextBox280.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox281
        '
        TextBox281.BackColor = System.Drawing.SystemColors.Info
        TextBox281.Enabled = False
        TextBox281.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox281.ForeColor = System.Drawing.Color.Black
        TextBox281.Location = New System.Drawing.Point(320, 182)
        TextBox281.Margin = New System.Windows.Forms.Padding(4)
        TextBox281.MaxLength = 20
        TextBox281.Name = "TextBox281"
        TextBox281.Size = New System.Drawing.Size(99, 17)
        TextBox281.TabIndex = 646
        TextBox281.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox282
        '
        TextBox282.BackColor = System.Drawing.SystemColors.Info
        TextBox282.Enabled = False
        TextBox282.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox282.ForeColor = System.Drawing.Color.Black
        TextBox282.Location = New System.Drawing.Point(320, 199)
        TextBox282.Margin = New System.Windows.Forms.Padding(4)
        TextBox282.MaxLength = 20
        TextBox282.Name = "TextBox282"
        TextBox282.Size = New System.Drawing.Size(99, 17)
        TextBox282.TabIndex = 645
        TextBox282.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox283
        '
        TextBox283.BackColor = System.Drawing.SystemColors.Info
        TextBox283.Enabled = False
        TextBox283.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox283.ForeColor = System.Drawing.Color.Black
        TextBox283.Location = New System.Drawing.Point(320, 216)
        TextBox283.Margin = New System.Windows.Forms.Padding(4)
        TextBox283.MaxLength = 20
        TextBox283.Name = "TextBox283"
        TextBox283.Size = New System.Drawing.Size(99, 17)
        TextBox283.TabIndex = 644
        TextBox283.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox284
        '
        TextBox284.BackColor = System.Drawing.SystemColors.Info
        TextBox284.Enabled = False
        TextBox284.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox284.ForeColor = System.Drawing.Color.Black
        TextBox284.Location = New System.Drawing.Point(320, 233)
        TextBox284.Margin = New System.Windows.Forms.Padding(4)
        TextBox284.MaxLength = 20
        TextBox284.Name = "TextBox284"
        TextBox284.Size = New System.Drawing.Size(99, 17)
        TextBox284.TabIndex = 643
        TextBox284.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox285
        '
        TextBox285.BackColor = System.Drawing.SystemColors.Info
        TextBox285.Enabled = False
        TextBox285.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox285.ForeColor = System.Drawing.Color.Black
        TextBox285.Location = New System.Drawing.Point(320, 250)
        TextBox285.Margin = New System.Windows.Forms.Padding(4)
        TextBox285.MaxLength = 20
        TextBox285.Name = "TextBox285"
        TextBox285.Size = New System.Drawing.Size(99, 17)
        TextBox285.TabIndex = 642
        TextBox285.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox286
        '
        TextBox286.BackColor = System.Drawing.SystemColors.Info
        TextBox286.Enabled = False
        TextBox286.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox286.ForeColor = System.Drawing.Color.Black
        TextBox286.Location = New System.Drawing.Point(320, 267)
        TextBox286.Margin = New System.Windows.Forms.Padding(4)
        TextBox286.MaxLength = 20
        TextBox286.Name = "TextBox286"
        TextBox286.Size = New System.Drawing.Size(99, 17)
        TextBox286.TabIndex = 641
        TextBox286.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox287
        '
        TextBox287.BackColor = System.Drawing.SystemColors.Info
        TextBox287.Enabled = False
        TextBox287.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox287.ForeColor = System.Drawing.Color.Black
        TextBox287.Location = New System.Drawing.Point(320, 284)
        TextBox287.Margin = New System.Windows.Forms.Padding(4)
        TextBox287.MaxLength = 20
        TextBox287.Name = "TextBox287"
        TextBox287.Size = New System.Drawing.Size(99, 17)
        TextBox287.TabIndex = 640
        TextBox287.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox288
        '
        TextBox288.BackColor = System.Drawing.SystemColors.Info
        TextBox288.Enabled = False
        TextBox288.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox288.ForeColor = System.Drawing.Color.Black
        TextBox288.Location = New System.Drawing.Point(320, 301)
        TextBox288.Margin = New System.Windows.Forms.Padding(4)
        TextBox288.MaxLength = 20
        TextBox288.Name = "TextBox288"
        TextBox288.Size = New System.Drawing.Size(99, 17)
        TextBox288.TabIndex = 639
        TextBox288.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox289
        '
        TextBox289.BackColor = System.Drawing.SystemColors.Info
        TextBox289.Enabled = False
        TextBox289.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox289.ForeColor = System.Drawing.Color.Black
        TextBox289.Location = New System.Drawing.Point(320, 318)
        TextBox289.Margin = New System.Windows.Forms.Padding(4)
        TextBox289.MaxLength = 20
        TextBox289.Name = "TextBox289"
        TextBox289.Size = New System.Drawing.Size(99, 17)
        TextBox289.TabIndex = 638
        TextBox289.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox259
        '
        TextBox259.BackColor = System.Drawing.SystemColors.Info
        TextBox259.Enabled = False
        TextBox259.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox259.ForeColor = System.Drawing.Color.Black
        TextBox259.Location = New System.Drawing.Point(190, 80)
        TextBox259.Margin = New System.Windows.Forms.Padding(4)
        TextBox259.MaxLength = 20
        TextBox259.Name = "TextBox259"
        TextBox259.Size = New System.Drawing.Size(111, 17)
        TextBox259.TabIndex = 637
        TextBox259.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox260
        '
        TextBox260.BackColor = System.Drawing.SystemColors.Info
        TextBox260.Enabled = False
        TextBox260.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox260.ForeColor = System.Drawing.Color.Black
        TextBox260.Location = New System.Drawing.Point(190, 97)
        TextBox260.Margin = New System.Windows.Forms.Padding(4)
        TextBox260.MaxLength = 20
        TextBox260.Name = "TextBox260"
        TextBox260.Size = New System.Drawing.Size(111, 17)
        TextBox260.TabIndex = 636
        TextBox260.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox261
        '
        TextBox261.BackColor = System.Drawing.SystemColors.Info
        TextBox261.Enabled = False
        TextBox261.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox261.ForeColor = System.Drawing.Color.Black
        TextBox261.Location = New System.Drawing.Point(190, 114)
        TextBox261.Margin = New System.Windows.Forms.Padding(4)
        TextBox261.MaxLength = 20
        TextBox261.Name = "TextBox261"
        TextBox261.Size = New System.Drawing.Size(111, 17)
        TextBox261.TabIndex = 635
        TextBox261.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox262
        '
        TextBox262.BackColor = System.Drawing.SystemColors.Info
        TextBox262.Enabled = False
        TextBox262.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox262.ForeColor = System.Drawing.Color.Black
        TextBox262.Location = New System.Drawing.Point(190, 131)
        TextBox262.Margin = New System.Windows.Forms.Padding(4)
        TextBox262.MaxLength = 20
        TextBox262.Name = "TextBox262"
        TextBox262.Size = New System.Drawing.Size(111, 17)
        TextBox262.TabIndex = 634
        TextBox262.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox263
        '
        TextBox263.BackColor = System.Drawing.SystemColors.Info
        TextBox263.Enabled = False
        TextBox263.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox263.ForeColor = System.Drawing.Color.Black
        TextBox263.Location = New System.Drawing.Point(190, 148)
        TextBox263.Margin = New System.Windows.Forms.Padding(4)
        TextBox263.MaxLength = 20
        TextBox263.Name = "TextBox263"
        TextBox263.Size = New System.Drawing.Size(111, 17)
        TextBox263.TabIndex = 633
        TextBox263.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox264
        '
        TextBox264.BackColor = System.Drawing.SystemColors.Info
        TextBox264.Enabled = False
        TextBox264.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox264.ForeColor = System.Drawing.Color.Black
        TextBox264.Location = New System.Drawing.Point(190, 165)
        TextBox264.Margin = New System.Windows.Forms.Padding(4)
        TextBox264.MaxLength = 20
        TextBox264.Name = "TextBox264"
        TextBox264.Size = New System.Drawing.Size(111, 17)
        TextBox264.TabIndex = 632
        TextBox264.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox265
        '
        TextBox265.BackColor = System.Drawing.SystemColors.Info
        TextBox265.Enabled = False
        TextBox265.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox265.ForeColor = System.Drawing.Color.Black
        TextBox265.Location = New System.Drawing.Point(190, 182)
        TextBox265.Margin = New System.Windows.Forms.Padding(4)
        TextBox265.MaxLength = 20
        TextBox265.Name = "TextBox265"
        TextBox265.Size = New System.Drawing.Size(111, 17)
        TextBox265.TabIndex = 631
        TextBox265.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox266
        '
        TextBox266.BackColor = System.Drawing.SystemColors.Info
        TextBox266.Enabled = False
        TextBox266.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox266.ForeColor = System.Drawing.Color.Black
        TextBox266.Location = New System.Drawing.Point(190, 199)
        TextBox266.Margin = New System.Windows.Forms.Padding(4)
        TextBox266.MaxLength = 20
        TextBox266.Name = "TextBox266"
        TextBox266.Size = New System.Drawing.Size(111, 17)
        TextBox266.TabIndex = 630
        TextBox266.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox267
        '
        TextBox267.BackColor = System.Drawing.SystemColors.Info
        TextBox267.Enabled = False
        TextBox267.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox267.ForeColor = System.Drawing.Color.Black
        TextBox267.Location = New System.Drawing.Point(190, 216)
        TextBox267.Margin = New System.Windows.Forms.Padding(4)
        TextBox267.MaxLength = 20
        TextBox267.Name = "TextBox267"
        TextBox267.Size = New System.Drawing.Size(111, 17)
        TextBox267.TabIndex = 629
        TextBox267.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox268
        '
        TextBox268.BackColor = System.Drawing.SystemColors.Info
        TextBox268.Enabled = False
        TextBox268.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox268.ForeColor = System.Drawing.Color.Black
        TextBox268.Location = New System.Drawing.Point(190, 233)
        TextBox268.Margin = New System.Windows.Forms.Padding(4)
        TextBox268.MaxLength = 20
        TextBox268.Name = "TextBox268"
        TextBox268.Size = New System.Drawing.Size(111, 17)
        TextBox268.TabIndex = 628
        TextBox268.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox269
        '
        TextBox269.BackColor = System.Drawing.SystemColors.Info
        TextBox269.Enabled = False
        TextBox269.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox269.ForeColor = System.Drawing.Color.Black
        TextBox269.Location = New System.Drawing.Point(190, 250)
        TextBox269.Margin = New System.Windows.Forms.Padding(4)
        TextBox269.MaxLength = 20
        TextBox269.Name = "TextBox269"
        TextBox269.Size = New System.Drawing.Size(111, 17)
        TextBox269.TabIndex = 627
        TextBox269.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox270
        '
        TextBox270.BackColor = System.Drawing.SystemColors.Info
        TextBox270.Enabled = False
        TextBox270.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox270.ForeColor = System.Drawing.Color.Black
        TextBox270.Location = New System.Drawing.Point(190, 267)
        TextBox270.Margin = New System.Windows.Forms.Padding(4)
        TextBox270.MaxLength = 20
        TextBox270.Name = "TextBox270"
        TextBox270.Size = New System.Drawing.Size(111, 17)
        TextBox270.TabIndex = 626
        TextBox270.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

    End Sub

End Class
