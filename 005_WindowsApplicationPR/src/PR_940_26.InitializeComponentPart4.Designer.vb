Partial Class PR_940_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'TextBox183
        '
        Me.TextBox183.Location = New System.Drawing.Point(300, 319)
        Me.TextBox183.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox183.MaxLength = 20
        Me.TextBox183.Name = Global.EncodedText.TextTable.GetText(486394)
        Me.TextBox183.Size = New System.Drawing.Size(109, 21)
        Me.TextBox183.TabIndex = 519
        Me.TextBox183.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox182
        '
        Me.TextBox182.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox182.Enabled = False
        Me.TextBox182.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486418), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox182.ForeColor = System.Drawing.Color.Black
        Me.TextBox182.Location = New System.Drawing.Point(481, 944)
        Me.TextBox182.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox182.MaxLength = 20
        Me.TextBox182.Name = Global.EncodedText.TextTable.GetText(486462)
        Me.TextBox182.Size = New System.Drawing.Size(127, 21)
        Me.TextBox182.TabIndex = 518
        Me.TextBox182.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox181
        '
        Me.TextBox181.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox181.Enabled = False
        Me.TextBox181.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486486), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox181.ForeColor = System.Drawing.Color.Black
        Me.TextBox181.Location = New System.Drawing.Point(481, 919)
        Me.TextBox181.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox181.MaxLength = 20
        Me.TextBox181.Name = Global.EncodedText.TextTable.GetText(486530)
        Me.TextBox181.Size = New System.Drawing.Size(127, 21)
        Me.TextBox181.TabIndex = 517
        Me.TextBox181.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox180
        '
        Me.TextBox180.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox180.Enabled = False
        Me.TextBox180.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486554), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox180.ForeColor = System.Drawing.Color.Black
        Me.TextBox180.Location = New System.Drawing.Point(481, 894)
        Me.TextBox180.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox180.MaxLength = 20
        Me.TextBox180.Name = Global.EncodedText.TextTable.GetText(486598)
        Me.TextBox180.Size = New System.Drawing.Size(127, 21)
        Me.TextBox180.TabIndex = 516
        Me.TextBox180.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox179
        '
        Me.TextBox179.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox179.Enabled = False
        Me.TextBox179.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486622), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox179.ForeColor = System.Drawing.Color.Black
        Me.TextBox179.Location = New System.Drawing.Point(481, 869)
        Me.TextBox179.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox179.MaxLength = 20
        Me.TextBox179.Name = Global.EncodedText.TextTable.GetText(486666)
        Me.TextBox179.Size = New System.Drawing.Size(127, 21)
        Me.TextBox179.TabIndex = 515
        Me.TextBox179.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox178
        '
        Me.TextBox178.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox178.Enabled = False
        Me.TextBox178.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486690), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox178.ForeColor = System.Drawing.Color.Black
        Me.TextBox178.Location = New System.Drawing.Point(481, 844)
        Me.TextBox178.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox178.MaxLength = 20
        Me.TextBox178.Name = Global.EncodedText.TextTable.GetText(486734)
        Me.TextBox178.Size = New System.Drawing.Size(127, 21)
        Me.TextBox178.TabIndex = 514
        Me.TextBox178.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox177
        '
        Me.TextBox177.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox177.Enabled = False
        Me.TextBox177.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486758), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox177.ForeColor = System.Drawing.Color.Black
        Me.TextBox177.Location = New System.Drawing.Point(481, 819)
        Me.TextBox177.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox177.MaxLength = 20
        Me.TextBox177.Name = Global.EncodedText.TextTable.GetText(486802)
        Me.TextBox177.Size = New System.Drawing.Size(127, 21)
        Me.TextBox177.TabIndex = 513
        Me.TextBox177.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox176
        '
        Me.TextBox176.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox176.Enabled = False
        Me.TextBox176.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486826), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox176.ForeColor = System.Drawing.Color.Black
        Me.TextBox176.Location = New System.Drawing.Point(481, 794)
        Me.TextBox176.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox176.MaxLength = 20
        Me.TextBox176.Name = Global.EncodedText.TextTable.GetText(486870)
        Me.TextBox176.Size = New System.Drawing.Size(127, 21)
        Me.TextBox176.TabIndex = 512
        Me.TextBox176.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox175
        '
        Me.TextBox175.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox175.Enabled = False
        Me.TextBox175.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486894), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox175.ForeColor = System.Drawing.Color.Black
        Me.TextBox175.Location = New System.Drawing.Point(481, 769)
        Me.TextBox175.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox175.MaxLength = 20
        Me.TextBox175.Name = Global.EncodedText.TextTable.GetText(486938)
        Me.TextBox175.Size = New System.Drawing.Size(127, 21)
        Me.TextBox175.TabIndex = 511
        Me.TextBox175.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox174
        '
        Me.TextBox174.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox174.Enabled = False
        Me.TextBox174.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(486962), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox174.ForeColor = System.Drawing.Color.Black
        Me.TextBox174.Location = New System.Drawing.Point(481, 744)
        Me.TextBox174.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox174.MaxLength = 20
        Me.TextBox174.Name = Global.EncodedText.TextTable.GetText(487006)
        Me.TextBox174.Size = New System.Drawing.Size(127, 21)
        Me.TextBox174.TabIndex = 510
        Me.TextBox174.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox173
        '
        Me.TextBox173.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox173.Enabled = False
        Me.TextBox173.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487030), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox173.ForeColor = System.Drawing.Color.Black
        Me.TextBox173.Location = New System.Drawing.Point(481, 719)
        Me.TextBox173.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox173.MaxLength = 20
        Me.TextBox173.Name = Global.EncodedText.TextTable.GetText(487074)
        Me.TextBox173.Size = New System.Drawing.Size(127, 21)
        Me.TextBox173.TabIndex = 509
        Me.TextBox173.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox172
        '
        Me.TextBox172.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox172.Enabled = False
        Me.TextBox172.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487098), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox172.ForeColor = System.Drawing.Color.Black
        Me.TextBox172.Location = New System.Drawing.Point(481, 694)
        Me.TextBox172.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox172.MaxLength = 20
        Me.TextBox172.Name = Global.EncodedText.TextTable.GetText(487142)
        Me.TextBox172.Size = New System.Drawing.Size(127, 21)
        Me.TextBox172.TabIndex = 508
        Me.TextBox172.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox171
        '
        Me.TextBox171.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox171.Enabled = False
        Me.TextBox171.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487166), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox171.ForeColor = System.Drawing.Color.Black
        Me.TextBox171.Location = New System.Drawing.Point(481, 669)
        Me.TextBox171.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox171.MaxLength = 20
        Me.TextBox171.Name = Global.EncodedText.TextTable.GetText(487210)
        Me.TextBox171.Size = New System.Drawing.Size(127, 21)
        Me.TextBox171.TabIndex = 507
        Me.TextBox171.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox170
        '
        Me.TextBox170.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox170.Enabled = False
        Me.TextBox170.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487234), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox170.ForeColor = System.Drawing.Color.Black
        Me.TextBox170.Location = New System.Drawing.Point(481, 644)
        Me.TextBox170.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox170.MaxLength = 20
        Me.TextBox170.Name = Global.EncodedText.TextTable.GetText(487278)
        Me.TextBox170.Size = New System.Drawing.Size(127, 21)
        Me.TextBox170.TabIndex = 506
        Me.TextBox170.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox169
        '
        Me.TextBox169.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox169.Enabled = False
        Me.TextBox169.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487302), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox169.ForeColor = System.Drawing.Color.Black
        Me.TextBox169.Location = New System.Drawing.Point(481, 619)
        Me.TextBox169.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox169.MaxLength = 20
        Me.TextBox169.Name = Global.EncodedText.TextTable.GetText(487346)
        Me.TextBox169.Size = New System.Drawing.Size(127, 21)
        Me.TextBox169.TabIndex = 505
        Me.TextBox169.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox168
        '
        Me.TextBox168.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox168.Enabled = False
        Me.TextBox168.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487370), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox168.ForeColor = System.Drawing.Color.Black
        Me.TextBox168.Location = New System.Drawing.Point(481, 594)
        Me.TextBox168.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox168.MaxLength = 20
        Me.TextBox168.Name = Global.EncodedText.TextTable.GetText(487414)
        Me.TextBox168.Size = New System.Drawing.Size(127, 21)
        Me.TextBox168.TabIndex = 504
        Me.TextBox168.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox167
        '
        Me.TextBox167.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox167.Enabled = False
        Me.TextBox167.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487438), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox167.ForeColor = System.Drawing.Color.Black
        Me.TextBox167.Location = New System.Drawing.Point(481, 569)
        Me.TextBox167.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox167.MaxLength = 20
        Me.TextBox167.Name = Global.EncodedText.TextTable.GetText(487482)
        Me.TextBox167.Size = New System.Drawing.Size(127, 21)
        Me.TextBox167.TabIndex = 503
        Me.TextBox167.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox166
        '
        Me.TextBox166.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox166.Enabled = False
        Me.TextBox166.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487506), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox166.ForeColor = System.Drawing.Color.Black
        Me.TextBox166.Location = New System.Drawing.Point(481, 544)
        Me.TextBox166.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox166.MaxLength = 20
        Me.TextBox166.Name = Global.EncodedText.TextTable.GetText(487550)
        Me.TextBox166.Size = New System.Drawing.Size(127, 21)
        Me.TextBox166.TabIndex = 502
        Me.TextBox166.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox165
        '
        Me.TextBox165.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox165.Enabled = False
        Me.TextBox165.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487574), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox165.ForeColor = System.Drawing.Color.Black
        Me.TextBox165.Location = New System.Drawing.Point(481, 519)
        Me.TextBox165.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox165.MaxLength = 20
        Me.TextBox165.Name = Global.EncodedText.TextTable.GetText(487618)
        Me.TextBox165.Size = New System.Drawing.Size(127, 21)
        Me.TextBox165.TabIndex = 501
        Me.TextBox165.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox164
        '
        Me.TextBox164.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox164.Enabled = False
        Me.TextBox164.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487642), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox164.ForeColor = System.Drawing.Color.Black
        Me.TextBox164.Location = New System.Drawing.Point(481, 494)
        Me.TextBox164.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox164.MaxLength = 20
        Me.TextBox164.Name = Global.EncodedText.TextTable.GetText(487686)
        Me.TextBox164.Size = New System.Drawing.Size(127, 21)
        Me.TextBox164.TabIndex = 500
        Me.TextBox164.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox163
        '
        Me.TextBox163.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox163.Enabled = False
        Me.TextBox163.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487710), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox163.ForeColor = System.Drawing.Color.Black
        Me.TextBox163.Location = New System.Drawing.Point(481, 469)
        Me.TextBox163.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox163.MaxLength = 20
        Me.TextBox163.Name = Global.EncodedText.TextTable.GetText(487754)
        Me.TextBox163.Size = New System.Drawing.Size(127, 21)
        Me.TextBox163.TabIndex = 499
        Me.TextBox163.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox162
        '
        Me.TextBox162.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox162.Enabled = False
        Me.TextBox162.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487778), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox162.ForeColor = System.Drawing.Color.Black
        Me.TextBox162.Location = New System.Drawing.Point(481, 444)
        Me.TextBox162.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox162.MaxLength = 20
        Me.TextBox162.Name = Global.EncodedText.TextTable.GetText(487822)
        Me.TextBox162.Size = New System.Drawing.Size(127, 21)
        Me.TextBox162.TabIndex = 498
        Me.TextBox162.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox161
        '
        Me.TextBox161.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox161.Enabled = False
        Me.TextBox161.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487846), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox161.ForeColor = System.Drawing.Color.Black
        Me.TextBox161.Location = New System.Drawing.Point(481, 419)
        Me.TextBox161.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox161.MaxLength = 20
        Me.TextBox161.Name = Global.EncodedText.TextTable.GetText(487890)
        Me.TextBox161.Size = New System.Drawing.Size(127, 21)
        Me.TextBox161.TabIndex = 497
        Me.TextBox161.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox160
        '
        Me.TextBox160.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox160.Enabled = False
        Me.TextBox160.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487914), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox160.ForeColor = System.Drawing.Color.Black
        Me.TextBox160.Location = New System.Drawing.Point(481, 394)
        Me.TextBox160.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox160.MaxLength = 20
        Me.TextBox160.Name = Global.EncodedText.TextTable.GetText(487958)
        Me.TextBox160.Size = New System.Drawing.Size(127, 21)
        Me.TextBox160.TabIndex = 496
        Me.TextBox160.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox159
        '
        Me.TextBox159.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox159.Enabled = False
        Me.TextBox159.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(487982), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox159.ForeColor = System.Drawing.Color.Black
        Me.TextBox159.Location = New System.Drawing.Point(481, 369)
        Me.TextBox159.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox159.MaxLength = 20
        Me.TextBox159.Name = Global.EncodedText.TextTable.GetText(488026)
        Me.TextBox159.Size = New System.Drawing.Size(127, 21)
        Me.TextBox159.TabIndex = 495
        Me.TextBox159.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox158
        '
        Me.TextBox158.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox158.Enabled = False
        Me.TextBox158.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488050), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox158.ForeColor = System.Drawing.Color.Black
        Me.TextBox158.Location = New System.Drawing.Point(481, 344)
        Me.TextBox158.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox158.MaxLength = 20
        Me.TextBox158.Name = Global.EncodedText.TextTable.GetText(488094)
        Me.TextBox158.Size = New System.Drawing.Size(127, 21)
        Me.TextBox158.TabIndex = 494
        Me.TextBox158.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox157
        '
        Me.TextBox157.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox157.Enabled = False
        Me.TextBox157.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488118), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox157.ForeColor = System.Drawing.Color.Black
        Me.TextBox157.Location = New System.Drawing.Point(481, 319)
        Me.TextBox157.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox157.MaxLength = 20
        Me.TextBox157.Name = Global.EncodedText.TextTable.GetText(488162)
        Me.TextBox157.Size = New System.Drawing.Size(127, 21)
        Me.TextBox157.TabIndex = 493
        Me.TextBox157.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox156
        '
        Me.TextBox156.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox156.Enabled = False
        Me.TextBox156.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488186), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox156.ForeColor = System.Drawing.Color.Black
        Me.TextBox156.Location = New System.Drawing.Point(113, 969)
        Me.TextBox156.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox156.MaxLength = 20
        Me.TextBox156.Name = Global.EncodedText.TextTable.GetText(488230)
        Me.TextBox156.Size = New System.Drawing.Size(116, 21)
        Me.TextBox156.TabIndex = 492
        Me.TextBox156.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox155
        '
        Me.TextBox155.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox155.Enabled = False
        Me.TextBox155.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488254), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox155.ForeColor = System.Drawing.Color.Black
        Me.TextBox155.Location = New System.Drawing.Point(113, 944)
        Me.TextBox155.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox155.MaxLength = 20
        Me.TextBox155.Name = Global.EncodedText.TextTable.GetText(488298)
        Me.TextBox155.Size = New System.Drawing.Size(116, 21)
        Me.TextBox155.TabIndex = 491
        Me.TextBox155.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox154
        '
        Me.TextBox154.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox154.Enabled = False
        Me.TextBox154.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488322), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox154.ForeColor = System.Drawing.Color.Black
        Me.TextBox154.Location = New System.Drawing.Point(113, 919)
        Me.TextBox154.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox154.MaxLength = 20
        Me.TextBox154.Name = Global.EncodedText.TextTable.GetText(488366)
        Me.TextBox154.Size = New System.Drawing.Size(116, 21)
        Me.TextBox154.TabIndex = 490
        Me.TextBox154.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox153
        '
        Me.TextBox153.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox153.Enabled = False
        Me.TextBox153.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488390), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox153.ForeColor = System.Drawing.Color.Black
        Me.TextBox153.Location = New System.Drawing.Point(113, 894)
        Me.TextBox153.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox153.MaxLength = 20
        Me.TextBox153.Name = Global.EncodedText.TextTable.GetText(488434)
        Me.TextBox153.Size = New System.Drawing.Size(116, 21)
        Me.TextBox153.TabIndex = 489
        Me.TextBox153.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox152
        '
        Me.TextBox152.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox152.Enabled = False
        Me.TextBox152.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488458), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox152.ForeColor = System.Drawing.Color.Black
        Me.TextBox152.Location = New System.Drawing.Point(113, 869)
        Me.TextBox152.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox152.MaxLength = 20
        Me.TextBox152.Name = Global.EncodedText.TextTable.GetText(488502)
        Me.TextBox152.Size = New System.Drawing.Size(116, 21)
        Me.TextBox152.TabIndex = 488
        Me.TextBox152.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox151
        '
        Me.TextBox151.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox151.Enabled = False
        Me.TextBox151.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488526), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox151.ForeColor = System.Drawing.Color.Black
        Me.TextBox151.Location = New System.Drawing.Point(113, 844)
        Me.TextBox151.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox151.MaxLength = 20
        Me.TextBox151.Name = Global.EncodedText.TextTable.GetText(488570)
        Me.TextBox151.Size = New System.Drawing.Size(116, 21)
        Me.TextBox151.TabIndex = 487
        Me.TextBox151.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox150
        '
        Me.TextBox150.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox150.Enabled = False
        Me.TextBox150.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488594), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox150.ForeColor = System.Drawing.Color.Black
        Me.TextBox150.Location = New System.Drawing.Point(113, 819)
        Me.TextBox150.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox150.MaxLength = 20
        Me.TextBox150.Name = Global.EncodedText.TextTable.GetText(488638)
        Me.TextBox150.Size = New System.Drawing.Size(116, 21)
        Me.TextBox150.TabIndex = 486
        Me.TextBox150.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox149
        '
        Me.TextBox149.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox149.Enabled = False
        Me.TextBox149.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488662), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox149.ForeColor = System.Drawing.Color.Black
        Me.TextBox149.Location = New System.Drawing.Point(113, 794)
        Me.TextBox149.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox149.MaxLength = 20
        Me.TextBox149.Name = Global.EncodedText.TextTable.GetText(488706)
        Me.TextBox149.Size = New System.Drawing.Size(116, 21)
        Me.TextBox149.TabIndex = 485
        Me.TextBox149.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox148
        '
        Me.TextBox148.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox148.Enabled = False
        Me.TextBox148.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488730), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox148.ForeColor = System.Drawing.Color.Black
        Me.TextBox148.Location = New System.Drawing.Point(113, 769)
        Me.TextBox148.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox148.MaxLength = 20
        Me.TextBox148.Name = Global.EncodedText.TextTable.GetText(488774)
        Me.TextBox148.Size = New System.Drawing.Size(116, 21)
        Me.TextBox148.TabIndex = 484
        Me.TextBox148.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox147
        '
        Me.TextBox147.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox147.Enabled = False
        Me.TextBox147.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488798), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox147.ForeColor = System.Drawing.Color.Black
        Me.TextBox147.Location = New System.Drawing.Point(113, 744)
        Me.TextBox147.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox147.MaxLength = 20
        Me.TextBox147.Name = Global.EncodedText.TextTable.GetText(488842)
        Me.TextBox147.Size = New System.Drawing.Size(116, 21)
        Me.TextBox147.TabIndex = 483
        Me.TextBox147.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox146
        '
        Me.TextBox146.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox146.Enabled = False
        Me.TextBox146.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488866), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox146.ForeColor = System.Drawing.Color.Black
        Me.TextBox146.Location = New System.Drawing.Point(113, 719)
        Me.TextBox146.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox146.MaxLength = 20
        Me.TextBox146.Name = Global.EncodedText.TextTable.GetText(488910)
        Me.TextBox146.Size = New System.Drawing.Size(116, 21)
        Me.TextBox146.TabIndex = 482
        Me.TextBox146.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox145
        '
        Me.TextBox145.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox145.Enabled = False
        Me.TextBox145.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(488934), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox145.ForeColor = System.Drawing.Color.Black
        Me.TextBox145.Location = New System.Drawing.Point(113, 694)
        Me.TextBox145.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox145.MaxLength = 20
        Me.TextBox145.Name = Global.EncodedText.TextTable.GetText(488978)
        Me.TextBox145.Size = New System.Drawing.Size(116, 21)
        Me.TextBox145.TabIndex = 481
        Me.TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox144
        '
        Me.TextBox144.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox144.Enabled = False
        Me.TextBox144.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489002), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox144.ForeColor = System.Drawing.Color.Black
        Me.TextBox144.Location = New System.Drawing.Point(113, 669)
        Me.TextBox144.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox144.MaxLength = 20
        Me.TextBox144.Name = Global.EncodedText.TextTable.GetText(489046)
        Me.TextBox144.Size = New System.Drawing.Size(116, 21)
        Me.TextBox144.TabIndex = 480
        Me.TextBox144.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox143
        '
        Me.TextBox143.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox143.Enabled = False
        Me.TextBox143.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489070), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox143.ForeColor = System.Drawing.Color.Black
        Me.TextBox143.Location = New System.Drawing.Point(113, 644)
        Me.TextBox143.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox143.MaxLength = 20
        Me.TextBox143.Name = Global.EncodedText.TextTable.GetText(489114)
        Me.TextBox143.Size = New System.Drawing.Size(116, 21)
        Me.TextBox143.TabIndex = 479
        Me.TextBox143.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox142
        '
        Me.TextBox142.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox142.Enabled = False
        Me.TextBox142.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489138), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox142.ForeColor = System.Drawing.Color.Black
        Me.TextBox142.Location = New System.Drawing.Point(113, 619)
        Me.TextBox142.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox142.MaxLength = 20
        Me.TextBox142.Name = Global.EncodedText.TextTable.GetText(489182)
        Me.TextBox142.Size = New System.Drawing.Size(116, 21)
        Me.TextBox142.TabIndex = 478
        Me.TextBox142.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox141
        '
        Me.TextBox141.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox141.Enabled = False
        Me.TextBox141.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489206), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox141.ForeColor = System.Drawing.Color.Black
        Me.TextBox141.Location = New System.Drawing.Point(113, 594)
        Me.TextBox141.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox141.MaxLength = 20
        Me.TextBox141.Name = Global.EncodedText.TextTable.GetText(489250)
        Me.TextBox141.Size = New System.Drawing.Size(116, 21)
        Me.TextBox141.TabIndex = 477
        Me.TextBox141.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox140
        '
        Me.TextBox140.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox140.Enabled = False
        Me.TextBox140.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489274), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox140.ForeColor = System.Drawing.Color.Black
        Me.TextBox140.Location = New System.Drawing.Point(113, 569)
        Me.TextBox140.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox140.MaxLength = 20
        Me.TextBox140.Name = Global.EncodedText.TextTable.GetText(489318)
        Me.TextBox140.Size = New System.Drawing.Size(116, 21)
        Me.TextBox140.TabIndex = 476
        Me.TextBox140.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox139
        '
        Me.TextBox139.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox139.Enabled = False
        Me.TextBox139.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489342), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox139.ForeColor = System.Drawing.Color.Black
        Me.TextBox139.Location = New System.Drawing.Point(113, 544)
        Me.TextBox139.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox139.MaxLength = 20
        Me.TextBox139.Name = Global.EncodedText.TextTable.GetText(489386)
        Me.TextBox139.Size = New System.Drawing.Size(116, 21)
        Me.TextBox139.TabIndex = 475
        Me.TextBox139.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox138
        '
        Me.TextBox138.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox138.Enabled = False
        Me.TextBox138.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489410), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox138.ForeColor = System.Drawing.Color.Black
        Me.TextBox138.Location = New System.Drawing.Point(113, 519)
        Me.TextBox138.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox138.MaxLength = 20
        Me.TextBox138.Name = Global.EncodedText.TextTable.GetText(489454)
        Me.TextBox138.Size = New System.Drawing.Size(116, 21)
        Me.TextBox138.TabIndex = 474
        Me.TextBox138.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox137
        '
        Me.TextBox137.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox137.Enabled = False
        Me.TextBox137.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489478), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox137.ForeColor = System.Drawing.Color.Black
        Me.TextBox137.Location = New System.Drawing.Point(113, 494)
        Me.TextBox137.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox137.MaxLength = 20
        Me.TextBox137.Name = Global.EncodedText.TextTable.GetText(489522)
        Me.TextBox137.Size = New System.Drawing.Size(116, 21)
        Me.TextBox137.TabIndex = 473
        Me.TextBox137.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox136
        '
        Me.TextBox136.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox136.Enabled = False
        Me.TextBox136.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489546), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox136.ForeColor = System.Drawing.Color.Black
        Me.TextBox136.Location = New System.Drawing.Point(113, 469)
        Me.TextBox136.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox136.MaxLength = 20
        Me.TextBox136.Name = Global.EncodedText.TextTable.GetText(489590)
        Me.TextBox136.Size = New System.Drawing.Size(116, 21)
        Me.TextBox136.TabIndex = 472
        Me.TextBox136.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox135
        '
        Me.TextBox135.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox135.Enabled = False
        Me.TextBox135.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489614), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox135.ForeColor = System.Drawing.Color.Black
        Me.TextBox135.Location = New System.Drawing.Point(113, 444)
        Me.TextBox135.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox135.MaxLength = 20
        Me.TextBox135.Name = Global.EncodedText.TextTable.GetText(489658)
        Me.TextBox135.Size = New System.Drawing.Size(116, 21)
        Me.TextBox135.TabIndex = 471
        Me.TextBox135.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox134
        '
        Me.TextBox134.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox134.Enabled = False
        Me.TextBox134.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489682), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox134.ForeColor = System.Drawing.Color.Black
        Me.TextBox134.Location = New System.Drawing.Point(113, 419)
        Me.TextBox134.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox134.MaxLength = 20
        Me.TextBox134.Name = Global.EncodedText.TextTable.GetText(489726)
        Me.TextBox134.Size = New System.Drawing.Size(116, 21)
        Me.TextBox134.TabIndex = 470
        Me.TextBox134.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox133
        '
        Me.TextBox133.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox133.Enabled = False
        Me.TextBox133.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489750), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox133.ForeColor = System.Drawing.Color.Black
        Me.TextBox133.Location = New System.Drawing.Point(113, 394)
        Me.TextBox133.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox133.MaxLength = 20
        Me.TextBox133.Name = Global.EncodedText.TextTable.GetText(489794)
        Me.TextBox133.Size = New System.Drawing.Size(116, 21)
        Me.TextBox133.TabIndex = 469
        Me.TextBox133.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox132
        '
        Me.TextBox132.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox132.Enabled = False
        Me.TextBox132.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489818), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox132.ForeColor = System.Drawing.Color.Black
        Me.TextBox132.Location = New System.Drawing.Point(113, 369)
        Me.TextBox132.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox132.MaxLength = 20
        Me.TextBox132.Name = Global.EncodedText.TextTable.GetText(489862)
        Me.TextBox132.Size = New System.Drawing.Size(116, 21)
        Me.TextBox132.TabIndex = 468
        Me.TextBox132.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox131
        '
        Me.TextBox131.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox131.Enabled = False
        Me.TextBox131.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489886), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox131.ForeColor = System.Drawing.Color.Black
        Me.TextBox131.Location = New System.Drawing.Point(113, 344)
        Me.TextBox131.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox131.MaxLength = 20
        Me.TextBox131.Name = Global.EncodedText.TextTable.GetText(489930)
        Me.TextBox131.Size = New System.Drawing.Size(116, 21)
        Me.TextBox131.TabIndex = 467
        Me.TextBox131.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox130
        '
        Me.TextBox130.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox130.Enabled = False
        Me.TextBox130.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(489954), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox130.ForeColor = System.Drawing.Color.Black
        Me.TextBox130.Location = New System.Drawing.Point(113, 319)
        Me.TextBox130.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox130.MaxLength = 20
        Me.TextBox130.Name = Global.EncodedText.TextTable.GetText(489998)
        Me.TextBox130.Size = New System.Drawing.Size(116, 21)
        Me.TextBox130.TabIndex = 466
        Me.TextBox130.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox129
        '
        Me.TextBox129.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox129.Enabled = False
        Me.TextBox129.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(490022), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox129.ForeColor = System.Drawing.Color.Black
        Me.TextBox129.Location = New System.Drawing.Point(417, 944)
        Me.TextBox129.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox129.MaxLength = 20
        Me.TextBox129.Name = Global.EncodedText.TextTable.GetText(490066)
        Me.TextBox129.Size = New System.Drawing.Size(19, 21)
        Me.TextBox129.TabIndex = 465
        '
        'TextBox128
        '
        Me.TextBox128.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox128.Enabled = False
        Me.TextBox128.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(490090), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox128.ForeColor = System.Drawing.Color.Black
        Me.TextBox128.Location = New System.Drawing.Point(417, 919)
        Me.TextBox128.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox128.MaxLength = 20
        Me.TextBox128.Name = Global.EncodedText.TextTable.GetText(490134)
        Me.TextBox128.Size = New System.Drawing.Size(19, 21)
        Me.TextBox128.TabIndex = 464
        '
        'TextBox127
        '
        Me.TextBox127.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox127.Enabled = False
        Me.TextBox127.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(490158), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox127.ForeColor = System.Drawing.Color.Black
        Me.TextBox127.Location = New System.Drawing.Point(417, 894)
        Me.TextBox127.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox127.MaxLength = 20
        Me.TextBox127.Name = Global.EncodedText.TextTable.GetText(490202)
        Me.TextBox127.Size = New System.Drawing.Size(19, 21)
        Me.TextBox127.TabIndex = 463
        '
        'TextBox126
        '
        Me.TextBox126.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox126.Enabled = False
        Me.TextBox126.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(490226), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox126.ForeColor = System.Drawing.Color.Black
        Me.TextBox126.Location = New System.Drawing.Point(417, 869)
        Me.TextBox126.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox126.MaxLength = 20
        Me.TextBox126.Name = Global.EncodedText.TextTable.GetText(490270)
        Me.TextBox126.Size = New System.Drawing.Size(19, 21)
        Me.TextBox126.TabIndex = 462
        '
        'TextBox125
        '
        Me.TextBox125.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox125.Enabled = False
        Me.TextBox125.Font = New System.Drawing.Font(Global.EncodedText.TextTable.GetText(490294), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox125.ForeColor = System.Drawing.Color.Black
        Me.TextBox125.Location = New System.Drawing.Point(417, 844)
        Me.TextBox125.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox125.MaxLength = 20
        Me.TextBox125.Name = Global.EncodedText.TextTable.GetText(490338)

    End Sub


End Class
