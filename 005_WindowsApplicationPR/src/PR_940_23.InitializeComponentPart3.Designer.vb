Partial Class PR_940_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.TextBox247.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox247.Enabled = False
        Me.TextBox247.Font = New System.Drawing.Font(StringVault.Strings.Lookup(438586), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox247.ForeColor = System.Drawing.Color.Black
        Me.TextBox247.Location = New System.Drawing.Point(616, 494)
        Me.TextBox247.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox247.MaxLength = 1
        Me.TextBox247.Name = StringVault.Strings.Lookup(438630)
        Me.TextBox247.Size = New System.Drawing.Size(43, 21)
        Me.TextBox247.TabIndex = 574
        Me.TextBox247.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox246
        '
        Me.TextBox246.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox246.Enabled = False
        Me.TextBox246.Font = New System.Drawing.Font(StringVault.Strings.Lookup(438654), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox246.ForeColor = System.Drawing.Color.Black
        Me.TextBox246.Location = New System.Drawing.Point(244, 419)
        Me.TextBox246.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox246.MaxLength = 1
        Me.TextBox246.Name = StringVault.Strings.Lookup(438698)
        Me.TextBox246.Size = New System.Drawing.Size(43, 21)
        Me.TextBox246.TabIndex = 573
        Me.TextBox246.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox236
        '
        Me.TextBox236.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox236.Enabled = False
        Me.TextBox236.Font = New System.Drawing.Font(StringVault.Strings.Lookup(438722), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox236.ForeColor = System.Drawing.Color.Black
        Me.TextBox236.Location = New System.Drawing.Point(632, 1004)
        Me.TextBox236.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox236.MaxLength = 20
        Me.TextBox236.Name = StringVault.Strings.Lookup(438766)
        Me.TextBox236.Size = New System.Drawing.Size(153, 21)
        Me.TextBox236.TabIndex = 572
        Me.TextBox236.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox235
        '
        Me.TextBox235.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox235.Enabled = False
        Me.TextBox235.Font = New System.Drawing.Font(StringVault.Strings.Lookup(438790), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox235.ForeColor = System.Drawing.Color.Black
        Me.TextBox235.Location = New System.Drawing.Point(667, 944)
        Me.TextBox235.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox235.MaxLength = 20
        Me.TextBox235.Name = StringVault.Strings.Lookup(438834)
        Me.TextBox235.Size = New System.Drawing.Size(118, 21)
        Me.TextBox235.TabIndex = 571
        Me.TextBox235.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox234
        '
        Me.TextBox234.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox234.Enabled = False
        Me.TextBox234.Font = New System.Drawing.Font(StringVault.Strings.Lookup(438858), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox234.ForeColor = System.Drawing.Color.Black
        Me.TextBox234.Location = New System.Drawing.Point(667, 919)
        Me.TextBox234.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox234.MaxLength = 20
        Me.TextBox234.Name = StringVault.Strings.Lookup(438902)
        Me.TextBox234.Size = New System.Drawing.Size(118, 21)
        Me.TextBox234.TabIndex = 570
        Me.TextBox234.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox233
        '
        Me.TextBox233.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox233.Enabled = False
        Me.TextBox233.Font = New System.Drawing.Font(StringVault.Strings.Lookup(438926), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox233.ForeColor = System.Drawing.Color.Black
        Me.TextBox233.Location = New System.Drawing.Point(667, 894)
        Me.TextBox233.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox233.MaxLength = 20
        Me.TextBox233.Name = StringVault.Strings.Lookup(438970)
        Me.TextBox233.Size = New System.Drawing.Size(118, 21)
        Me.TextBox233.TabIndex = 569
        Me.TextBox233.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox232
        '
        Me.TextBox232.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox232.Enabled = False
        Me.TextBox232.Font = New System.Drawing.Font(StringVault.Strings.Lookup(438994), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox232.ForeColor = System.Drawing.Color.Black
        Me.TextBox232.Location = New System.Drawing.Point(667, 869)
        Me.TextBox232.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox232.MaxLength = 20
        Me.TextBox232.Name = StringVault.Strings.Lookup(439038)
        Me.TextBox232.Size = New System.Drawing.Size(118, 21)
        Me.TextBox232.TabIndex = 568
        Me.TextBox232.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox231
        '
        Me.TextBox231.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox231.Enabled = False
        Me.TextBox231.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439062), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox231.ForeColor = System.Drawing.Color.Black
        Me.TextBox231.Location = New System.Drawing.Point(667, 844)
        Me.TextBox231.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox231.MaxLength = 20
        Me.TextBox231.Name = StringVault.Strings.Lookup(439106)
        Me.TextBox231.Size = New System.Drawing.Size(118, 21)
        Me.TextBox231.TabIndex = 567
        Me.TextBox231.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox230
        '
        Me.TextBox230.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox230.Enabled = False
        Me.TextBox230.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439130), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox230.ForeColor = System.Drawing.Color.Black
        Me.TextBox230.Location = New System.Drawing.Point(667, 819)
        Me.TextBox230.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox230.MaxLength = 20
        Me.TextBox230.Name = StringVault.Strings.Lookup(439174)
        Me.TextBox230.Size = New System.Drawing.Size(118, 21)
        Me.TextBox230.TabIndex = 566
        Me.TextBox230.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox229
        '
        Me.TextBox229.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox229.Enabled = False
        Me.TextBox229.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439198), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox229.ForeColor = System.Drawing.Color.Black
        Me.TextBox229.Location = New System.Drawing.Point(667, 794)
        Me.TextBox229.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox229.MaxLength = 20
        Me.TextBox229.Name = StringVault.Strings.Lookup(439242)
        Me.TextBox229.Size = New System.Drawing.Size(118, 21)
        Me.TextBox229.TabIndex = 565
        Me.TextBox229.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox228
        '
        Me.TextBox228.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox228.Enabled = False
        Me.TextBox228.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439266), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox228.ForeColor = System.Drawing.Color.Black
        Me.TextBox228.Location = New System.Drawing.Point(667, 769)
        Me.TextBox228.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox228.MaxLength = 20
        Me.TextBox228.Name = StringVault.Strings.Lookup(439310)
        Me.TextBox228.Size = New System.Drawing.Size(118, 21)
        Me.TextBox228.TabIndex = 564
        Me.TextBox228.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox227
        '
        Me.TextBox227.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox227.Enabled = False
        Me.TextBox227.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439334), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox227.ForeColor = System.Drawing.Color.Black
        Me.TextBox227.Location = New System.Drawing.Point(667, 744)
        Me.TextBox227.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox227.MaxLength = 20
        Me.TextBox227.Name = StringVault.Strings.Lookup(439378)
        Me.TextBox227.Size = New System.Drawing.Size(118, 21)
        Me.TextBox227.TabIndex = 563
        Me.TextBox227.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox226
        '
        Me.TextBox226.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox226.Enabled = False
        Me.TextBox226.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439402), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox226.ForeColor = System.Drawing.Color.Black
        Me.TextBox226.Location = New System.Drawing.Point(667, 719)
        Me.TextBox226.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox226.MaxLength = 20
        Me.TextBox226.Name = StringVault.Strings.Lookup(439446)
        Me.TextBox226.Size = New System.Drawing.Size(118, 21)
        Me.TextBox226.TabIndex = 562
        Me.TextBox226.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox225
        '
        Me.TextBox225.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox225.Enabled = False
        Me.TextBox225.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439470), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox225.ForeColor = System.Drawing.Color.Black
        Me.TextBox225.Location = New System.Drawing.Point(667, 694)
        Me.TextBox225.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox225.MaxLength = 20
        Me.TextBox225.Name = StringVault.Strings.Lookup(439514)
        Me.TextBox225.Size = New System.Drawing.Size(118, 21)
        Me.TextBox225.TabIndex = 561
        Me.TextBox225.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox224
        '
        Me.TextBox224.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox224.Enabled = False
        Me.TextBox224.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439538), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox224.ForeColor = System.Drawing.Color.Black
        Me.TextBox224.Location = New System.Drawing.Point(667, 669)
        Me.TextBox224.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox224.MaxLength = 20
        Me.TextBox224.Name = StringVault.Strings.Lookup(439582)
        Me.TextBox224.Size = New System.Drawing.Size(118, 21)
        Me.TextBox224.TabIndex = 560
        Me.TextBox224.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox223
        '
        Me.TextBox223.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox223.Enabled = False
        Me.TextBox223.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439606), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox223.ForeColor = System.Drawing.Color.Black
        Me.TextBox223.Location = New System.Drawing.Point(667, 644)
        Me.TextBox223.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox223.MaxLength = 20
        Me.TextBox223.Name = StringVault.Strings.Lookup(439650)
        Me.TextBox223.Size = New System.Drawing.Size(118, 21)
        Me.TextBox223.TabIndex = 559
        Me.TextBox223.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox222
        '
        Me.TextBox222.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox222.Enabled = False
        Me.TextBox222.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439674), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox222.ForeColor = System.Drawing.Color.Black
        Me.TextBox222.Location = New System.Drawing.Point(667, 619)
        Me.TextBox222.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox222.MaxLength = 20
        Me.TextBox222.Name = StringVault.Strings.Lookup(439718)
        Me.TextBox222.Size = New System.Drawing.Size(118, 21)
        Me.TextBox222.TabIndex = 558
        Me.TextBox222.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox221
        '
        Me.TextBox221.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox221.Enabled = False
        Me.TextBox221.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439742), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox221.ForeColor = System.Drawing.Color.Black
        Me.TextBox221.Location = New System.Drawing.Point(667, 594)
        Me.TextBox221.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox221.MaxLength = 20
        Me.TextBox221.Name = StringVault.Strings.Lookup(439786)
        Me.TextBox221.Size = New System.Drawing.Size(118, 21)
        Me.TextBox221.TabIndex = 557
        Me.TextBox221.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox220
        '
        Me.TextBox220.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox220.Enabled = False
        Me.TextBox220.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439810), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox220.ForeColor = System.Drawing.Color.Black
        Me.TextBox220.Location = New System.Drawing.Point(667, 569)
        Me.TextBox220.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox220.MaxLength = 20
        Me.TextBox220.Name = StringVault.Strings.Lookup(439854)
        Me.TextBox220.Size = New System.Drawing.Size(118, 21)
        Me.TextBox220.TabIndex = 556
        Me.TextBox220.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox219
        '
        Me.TextBox219.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox219.Enabled = False
        Me.TextBox219.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439878), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox219.ForeColor = System.Drawing.Color.Black
        Me.TextBox219.Location = New System.Drawing.Point(667, 544)
        Me.TextBox219.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox219.MaxLength = 20
        Me.TextBox219.Name = StringVault.Strings.Lookup(439922)
        Me.TextBox219.Size = New System.Drawing.Size(118, 21)
        Me.TextBox219.TabIndex = 555
        Me.TextBox219.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox218
        '
        Me.TextBox218.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox218.Enabled = False
        Me.TextBox218.Font = New System.Drawing.Font(StringVault.Strings.Lookup(439946), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(667, 519)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = StringVault.Strings.Lookup(439990)
        Me.TextBox218.Size = New System.Drawing.Size(118, 21)
        Me.TextBox218.TabIndex = 554
        Me.TextBox218.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox217
        '
        Me.TextBox217.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440014), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(667, 494)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = StringVault.Strings.Lookup(440058)
        Me.TextBox217.Size = New System.Drawing.Size(118, 21)
        Me.TextBox217.TabIndex = 553
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox216
        '
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox216.Enabled = False
        Me.TextBox216.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440082), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(667, 469)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = StringVault.Strings.Lookup(440126)
        Me.TextBox216.Size = New System.Drawing.Size(118, 21)
        Me.TextBox216.TabIndex = 552
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox215
        '
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox215.Enabled = False
        Me.TextBox215.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440150), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(667, 444)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = StringVault.Strings.Lookup(440194)
        Me.TextBox215.Size = New System.Drawing.Size(118, 21)
        Me.TextBox215.TabIndex = 551
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox214
        '
        Me.TextBox214.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox214.Enabled = False
        Me.TextBox214.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440218), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(667, 419)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = StringVault.Strings.Lookup(440262)
        Me.TextBox214.Size = New System.Drawing.Size(118, 21)
        Me.TextBox214.TabIndex = 550
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox213
        '
        Me.TextBox213.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox213.Enabled = False
        Me.TextBox213.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440286), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox213.ForeColor = System.Drawing.Color.Black
        Me.TextBox213.Location = New System.Drawing.Point(667, 394)
        Me.TextBox213.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox213.MaxLength = 20
        Me.TextBox213.Name = StringVault.Strings.Lookup(440330)
        Me.TextBox213.Size = New System.Drawing.Size(118, 21)
        Me.TextBox213.TabIndex = 549
        Me.TextBox213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox212
        '
        Me.TextBox212.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox212.Enabled = False
        Me.TextBox212.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440354), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox212.ForeColor = System.Drawing.Color.Black
        Me.TextBox212.Location = New System.Drawing.Point(667, 369)
        Me.TextBox212.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox212.MaxLength = 20
        Me.TextBox212.Name = StringVault.Strings.Lookup(440398)
        Me.TextBox212.Size = New System.Drawing.Size(118, 21)
        Me.TextBox212.TabIndex = 548
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox211
        '
        Me.TextBox211.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox211.Enabled = False
        Me.TextBox211.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440422), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox211.ForeColor = System.Drawing.Color.Black
        Me.TextBox211.Location = New System.Drawing.Point(667, 344)
        Me.TextBox211.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox211.MaxLength = 20
        Me.TextBox211.Name = StringVault.Strings.Lookup(440466)
        Me.TextBox211.Size = New System.Drawing.Size(118, 21)
        Me.TextBox211.TabIndex = 547
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox210
        '
        Me.TextBox210.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox210.Enabled = False
        Me.TextBox210.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440490), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox210.ForeColor = System.Drawing.Color.Black
        Me.TextBox210.Location = New System.Drawing.Point(667, 319)
        Me.TextBox210.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox210.MaxLength = 20
        Me.TextBox210.Name = StringVault.Strings.Lookup(440534)
        Me.TextBox210.Size = New System.Drawing.Size(118, 21)
        Me.TextBox210.TabIndex = 546
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox209
        '
        Me.TextBox209.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox209.Enabled = False
        Me.TextBox209.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440558), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox209.ForeColor = System.Drawing.Color.Black
        Me.TextBox209.Location = New System.Drawing.Point(300, 969)
        Me.TextBox209.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox209.MaxLength = 20
        Me.TextBox209.Name = StringVault.Strings.Lookup(440602)
        Me.TextBox209.Size = New System.Drawing.Size(109, 21)
        Me.TextBox209.TabIndex = 545
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox208
        '
        Me.TextBox208.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox208.Enabled = False
        Me.TextBox208.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440626), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox208.ForeColor = System.Drawing.Color.Black
        Me.TextBox208.Location = New System.Drawing.Point(300, 944)
        Me.TextBox208.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox208.MaxLength = 20
        Me.TextBox208.Name = StringVault.Strings.Lookup(440670)
        Me.TextBox208.Size = New System.Drawing.Size(109, 21)
        Me.TextBox208.TabIndex = 544
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox207
        '
        Me.TextBox207.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox207.Enabled = False
        Me.TextBox207.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440694), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox207.ForeColor = System.Drawing.Color.Black
        Me.TextBox207.Location = New System.Drawing.Point(300, 919)
        Me.TextBox207.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox207.MaxLength = 20
        Me.TextBox207.Name = StringVault.Strings.Lookup(440738)
        Me.TextBox207.Size = New System.Drawing.Size(109, 21)
        Me.TextBox207.TabIndex = 543
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox206
        '
        Me.TextBox206.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox206.Enabled = False
        Me.TextBox206.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440762), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox206.ForeColor = System.Drawing.Color.Black
        Me.TextBox206.Location = New System.Drawing.Point(300, 894)
        Me.TextBox206.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox206.MaxLength = 20
        Me.TextBox206.Name = StringVault.Strings.Lookup(440806)
        Me.TextBox206.Size = New System.Drawing.Size(109, 21)
        Me.TextBox206.TabIndex = 542
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox205
        '
        Me.TextBox205.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox205.Enabled = False
        Me.TextBox205.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440830), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox205.ForeColor = System.Drawing.Color.Black
        Me.TextBox205.Location = New System.Drawing.Point(300, 869)
        Me.TextBox205.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox205.MaxLength = 20
        Me.TextBox205.Name = StringVault.Strings.Lookup(440874)
        Me.TextBox205.Size = New System.Drawing.Size(109, 21)
        Me.TextBox205.TabIndex = 541
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox204
        '
        Me.TextBox204.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox204.Enabled = False
        Me.TextBox204.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440898), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox204.ForeColor = System.Drawing.Color.Black
        Me.TextBox204.Location = New System.Drawing.Point(300, 844)
        Me.TextBox204.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox204.MaxLength = 20
        Me.TextBox204.Name = StringVault.Strings.Lookup(440942)
        Me.TextBox204.Size = New System.Drawing.Size(109, 21)
        Me.TextBox204.TabIndex = 540
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox203
        '
        Me.TextBox203.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox203.Enabled = False
        Me.TextBox203.Font = New System.Drawing.Font(StringVault.Strings.Lookup(440966), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(300, 819)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox203.MaxLength = 20
        Me.TextBox203.Name = StringVault.Strings.Lookup(441010)
        Me.TextBox203.Size = New System.Drawing.Size(109, 21)
        Me.TextBox203.TabIndex = 539
        Me.TextBox203.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox202
        '
        Me.TextBox202.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox202.Enabled = False
        Me.TextBox202.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441034), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(300, 794)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox202.MaxLength = 20
        Me.TextBox202.Name = StringVault.Strings.Lookup(441078)
        Me.TextBox202.Size = New System.Drawing.Size(109, 21)
        Me.TextBox202.TabIndex = 538
        Me.TextBox202.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox201
        '
        Me.TextBox201.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox201.Enabled = False
        Me.TextBox201.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441102), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(300, 769)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox201.MaxLength = 20
        Me.TextBox201.Name = StringVault.Strings.Lookup(441146)
        Me.TextBox201.Size = New System.Drawing.Size(109, 21)
        Me.TextBox201.TabIndex = 537
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox200
        '
        Me.TextBox200.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox200.Enabled = False
        Me.TextBox200.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441170), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(300, 744)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox200.MaxLength = 20
        Me.TextBox200.Name = StringVault.Strings.Lookup(441214)
        Me.TextBox200.Size = New System.Drawing.Size(109, 21)
        Me.TextBox200.TabIndex = 536
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox199
        '
        Me.TextBox199.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox199.Enabled = False
        Me.TextBox199.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441238), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(300, 719)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox199.MaxLength = 20
        Me.TextBox199.Name = StringVault.Strings.Lookup(441282)
        Me.TextBox199.Size = New System.Drawing.Size(109, 21)
        Me.TextBox199.TabIndex = 535
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox198
        '
        Me.TextBox198.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox198.Enabled = False
        Me.TextBox198.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441306), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(300, 694)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox198.MaxLength = 20
        Me.TextBox198.Name = StringVault.Strings.Lookup(441350)
        Me.TextBox198.Size = New System.Drawing.Size(109, 21)
        Me.TextBox198.TabIndex = 534
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox197
        '
        Me.TextBox197.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox197.Enabled = False
        Me.TextBox197.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441374), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox197.ForeColor = System.Drawing.Color.Black
        Me.TextBox197.Location = New System.Drawing.Point(300, 669)
        Me.TextBox197.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox197.MaxLength = 20
        Me.TextBox197.Name = StringVault.Strings.Lookup(441418)
        Me.TextBox197.Size = New System.Drawing.Size(109, 21)
        Me.TextBox197.TabIndex = 533
        Me.TextBox197.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox196
        '
        Me.TextBox196.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox196.Enabled = False
        Me.TextBox196.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441442), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox196.ForeColor = System.Drawing.Color.Black
        Me.TextBox196.Location = New System.Drawing.Point(300, 644)
        Me.TextBox196.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox196.MaxLength = 20
        Me.TextBox196.Name = StringVault.Strings.Lookup(441486)
        Me.TextBox196.Size = New System.Drawing.Size(109, 21)
        Me.TextBox196.TabIndex = 532
        Me.TextBox196.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox195
        '
        Me.TextBox195.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox195.Enabled = False
        Me.TextBox195.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441510), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox195.ForeColor = System.Drawing.Color.Black
        Me.TextBox195.Location = New System.Drawing.Point(300, 619)
        Me.TextBox195.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox195.MaxLength = 20
        Me.TextBox195.Name = StringVault.Strings.Lookup(441554)
        Me.TextBox195.Size = New System.Drawing.Size(109, 21)
        Me.TextBox195.TabIndex = 531
        Me.TextBox195.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox194
        '
        Me.TextBox194.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox194.Enabled = False
        Me.TextBox194.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441578), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox194.ForeColor = System.Drawing.Color.Black
        Me.TextBox194.Location = New System.Drawing.Point(300, 594)
        Me.TextBox194.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox194.MaxLength = 20
        Me.TextBox194.Name = StringVault.Strings.Lookup(441622)
        Me.TextBox194.Size = New System.Drawing.Size(109, 21)
        Me.TextBox194.TabIndex = 530
        Me.TextBox194.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox193
        '
        Me.TextBox193.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox193.Enabled = False
        Me.TextBox193.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441646), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox193.ForeColor = System.Drawing.Color.Black
        Me.TextBox193.Location = New System.Drawing.Point(300, 569)
        Me.TextBox193.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox193.MaxLength = 20
        Me.TextBox193.Name = StringVault.Strings.Lookup(441690)
        Me.TextBox193.Size = New System.Drawing.Size(109, 21)
        Me.TextBox193.TabIndex = 529
        Me.TextBox193.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox192
        '
        Me.TextBox192.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox192.Enabled = False
        Me.TextBox192.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441714), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox192.ForeColor = System.Drawing.Color.Black
        Me.TextBox192.Location = New System.Drawing.Point(300, 544)
        Me.TextBox192.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox192.MaxLength = 20
        Me.TextBox192.Name = StringVault.Strings.Lookup(441758)
        Me.TextBox192.Size = New System.Drawing.Size(109, 21)
        Me.TextBox192.TabIndex = 528
        Me.TextBox192.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox191
        '
        Me.TextBox191.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox191.Enabled = False
        Me.TextBox191.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441782), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox191.ForeColor = System.Drawing.Color.Black
        Me.TextBox191.Location = New System.Drawing.Point(300, 519)
        Me.TextBox191.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox191.MaxLength = 20
        Me.TextBox191.Name = StringVault.Strings.Lookup(441826)
        Me.TextBox191.Size = New System.Drawing.Size(109, 21)
        Me.TextBox191.TabIndex = 527
        Me.TextBox191.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox190
        '
        Me.TextBox190.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox190.Enabled = False
        Me.TextBox190.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441850), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox190.ForeColor = System.Drawing.Color.Black
        Me.TextBox190.Location = New System.Drawing.Point(300, 494)
        Me.TextBox190.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox190.MaxLength = 20
        Me.TextBox190.Name = StringVault.Strings.Lookup(441894)
        Me.TextBox190.Size = New System.Drawing.Size(109, 21)
        Me.TextBox190.TabIndex = 526
        Me.TextBox190.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox189
        '
        Me.TextBox189.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox189.Enabled = False
        Me.TextBox189.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441918), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox189.ForeColor = System.Drawing.Color.Black
        Me.TextBox189.Location = New System.Drawing.Point(300, 469)
        Me.TextBox189.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox189.MaxLength = 20
        Me.TextBox189.Name = StringVault.Strings.Lookup(441962)
        Me.TextBox189.Size = New System.Drawing.Size(109, 21)
        Me.TextBox189.TabIndex = 525
        Me.TextBox189.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox188
        '
        Me.TextBox188.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox188.Enabled = False
        Me.TextBox188.Font = New System.Drawing.Font(StringVault.Strings.Lookup(441986), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox188.ForeColor = System.Drawing.Color.Black
        Me.TextBox188.Location = New System.Drawing.Point(300, 444)
        Me.TextBox188.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox188.MaxLength = 20
        Me.TextBox188.Name = StringVault.Strings.Lookup(442030)
        Me.TextBox188.Size = New System.Drawing.Size(109, 21)
        Me.TextBox188.TabIndex = 524
        Me.TextBox188.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox187
        '
        Me.TextBox187.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox187.Enabled = False
        Me.TextBox187.Font = New System.Drawing.Font(StringVault.Strings.Lookup(442054), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox187.ForeColor = System.Drawing.Color.Black
        Me.TextBox187.Location = New System.Drawing.Point(300, 419)
        Me.TextBox187.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox187.MaxLength = 20
        Me.TextBox187.Name = StringVault.Strings.Lookup(442098)
        Me.TextBox187.Size = New System.Drawing.Size(109, 21)
        Me.TextBox187.TabIndex = 523
        Me.TextBox187.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox186
        '
        Me.TextBox186.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox186.Enabled = False
        Me.TextBox186.Font = New System.Drawing.Font(StringVault.Strings.Lookup(442122), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox186.ForeColor = System.Drawing.Color.Black
        Me.TextBox186.Location = New System.Drawing.Point(300, 394)
        Me.TextBox186.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox186.MaxLength = 20
        Me.TextBox186.Name = StringVault.Strings.Lookup(442166)
        Me.TextBox186.Size = New System.Drawing.Size(109, 21)
        Me.TextBox186.TabIndex = 522
        Me.TextBox186.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox185
        '
        Me.TextBox185.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox185.Enabled = False
        Me.TextBox185.Font = New System.Drawing.Font(StringVault.Strings.Lookup(442190), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox185.ForeColor = System.Drawing.Color.Black
        Me.TextBox185.Location = New System.Drawing.Point(300, 369)
        Me.TextBox185.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox185.MaxLength = 20
        Me.TextBox185.Name = StringVault.Strings.Lookup(442234)
        Me.TextBox185.Size = New System.Drawing.Size(109, 21)
        Me.TextBox185.TabIndex = 521
        Me.TextBox185.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox184
        '
        Me.TextBox184.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox184.Enabled = False
        Me.TextBox184.Font = New System.Drawing.Font(StringVault.Strings.Lookup(442258), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox184.ForeColor = System.Drawing.Color.Black
        Me.TextBox184.Location = New System.Drawing.Point(300, 344)
        Me.TextBox184.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox184.MaxLength = 20
        Me.TextBox184.Name = StringVault.Strings.Lookup(442302)
        Me.TextBox184.Size = New System.Drawing.Size(109, 21)
        Me.TextBox184.TabIndex = 520
        Me.TextBox184.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox183
        '
        Me.TextBox183.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox183.Enabled = False
        Me.TextBox183.Font = New System.Drawing.Font(StringVault.Strings.Lookup(442326), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox183.ForeColor = System.Drawing.Color.Black
        Me.TextBox183.Location = New System.Drawing.Point(300, 319)
        Me.TextBox183.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox183.MaxLength = 20
        Me.TextBox183.Name = StringVault.Strings.Lookup(442370)
        Me.TextBox183.Size = New System.Drawing.Size(109, 21)
        Me.TextBox183.TabIndex = 519
        Me.TextBox183.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox182
        '
        Me.TextBox182.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox182.Enabled = False
        Me.TextBox182.Font = New System.Drawing.Font(StringVault.Strings.Lookup(442394), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox182.ForeColor = System.Drawing.Color.Black
        Me.TextBox182.Location = New System.Drawing.Point(481, 944)
        Me.TextBox182.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox182.MaxLength = 20
        Me.TextBox182.Name = StringVault.Strings.Lookup(442438)
        Me.TextBox182.Size = New System.Drawing.Size(127, 21)
        Me.TextBox182.TabIndex = 518
        Me.TextBox182.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox181
        '
        Me.TextBox181.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox181.Enabled = False
        Me.TextBox181.Font = New System.Drawing.Font(StringVault.Strings.Lookup(442462), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox181.ForeColor = System.Drawing.Color.Black
        Me.TextBox181.Location = New System.Drawing.Point(481, 919)
        Me.TextBox181.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox181.MaxLength = 20
        Me.TextBox181.Name = StringVault.Strings.Lookup(442506)
        Me.TextBox181.Size = New System.Drawing.Size(127, 21)
        Me.TextBox181.TabIndex = 517
        Me.TextBox181.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox180
        '
        Me.TextBox180.BackColor = System.Drawing.SystemColors.Window
    End Sub

End Class
