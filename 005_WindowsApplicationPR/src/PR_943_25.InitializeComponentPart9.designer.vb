Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        'TextBox316
        '
        Me.TextBox316.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox316.Enabled = False
        Me.TextBox316.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox317.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox318.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox319.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox320.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox290.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox291.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox292.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox293.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox294.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox295.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox296.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox297.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox298.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox299.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox300.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox301.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox302.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox303.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox304.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox305.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox275.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox276.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox277.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox278.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox279.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox280.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox281.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox282.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox283.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox284.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox285.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox286.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox287.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox288.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox289.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox289.ForeColor = System.Drawing.Color.Black
        Me.TextBox289.Location = New System.Drawing.Point(320, 318)
        Me.TextBox289.Margin = New System.Windows.Forms.Padding(4)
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
        Me.TextBox259.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox260.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox261.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox262.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox263.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox264.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox265.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox266.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox267.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox268.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox269.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox270.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox271.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox272.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox273.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox274.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox244.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox245.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox246.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox247.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox248.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox249.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TextBox250.Font = New System.Drawing.Font("新細明體", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox250.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
