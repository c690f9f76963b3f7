Partial Class PR_940_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'TextBox167
        '
        Me.TextBox167.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox167.ForeColor = System.Drawing.Color.Black
        Me.TextBox167.Location = New System.Drawing.Point(481, 569)
        Me.TextBox167.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox167.MaxLength = 20
        Me.TextBox167.Name = "TextBox167"
        Me.TextBox167.Size = New System.Drawing.Size(139, 21)
        Me.TextBox167.TabIndex = 503
        Me.TextBox167.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox166
        '
        Me.TextBox166.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox166.Enabled = False
        Me.TextBox166.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox166.ForeColor = System.Drawing.Color.Black
        Me.TextBox166.Location = New System.Drawing.Point(481, 544)
        Me.TextBox166.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox166.MaxLength = 20
        Me.TextBox166.Name = "TextBox166"
        Me.TextBox166.Size = New System.Drawing.Size(139, 21)
        Me.TextBox166.TabIndex = 502
        Me.TextBox166.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox165
        '
        Me.TextBox165.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox165.Enabled = False
        Me.TextBox165.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox165.ForeColor = System.Drawing.Color.Black
        Me.TextBox165.Location = New System.Drawing.Point(481, 519)
        Me.TextBox165.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox165.MaxLength = 20
        Me.TextBox165.Name = "TextBox165"
        Me.TextBox165.Size = New System.Drawing.Size(139, 21)
        Me.TextBox165.TabIndex = 501
        Me.TextBox165.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox164
        '
        Me.TextBox164.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox164.Enabled = False
        Me.TextBox164.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox164.ForeColor = System.Drawing.Color.Black
        Me.TextBox164.Location = New System.Drawing.Point(481, 494)
        Me.TextBox164.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox164.MaxLength = 20
        Me.TextBox164.Name = "TextBox164"
        Me.TextBox164.Size = New System.Drawing.Size(139, 21)
        Me.TextBox164.TabIndex = 500
        Me.TextBox164.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox163
        '
        Me.TextBox163.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox163.Enabled = False
        Me.TextBox163.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox163.ForeColor = System.Drawing.Color.Black
        Me.TextBox163.Location = New System.Drawing.Point(481, 469)
        Me.TextBox163.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox163.MaxLength = 20
        Me.TextBox163.Name = "TextBox163"
        Me.TextBox163.Size = New System.Drawing.Size(139, 21)
        Me.TextBox163.TabIndex = 499
        Me.TextBox163.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox162
        '
        Me.TextBox162.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox162.Enabled = False
        Me.TextBox162.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox162.ForeColor = System.Drawing.Color.Black
        Me.TextBox162.Location = New System.Drawing.Point(481, 444)
        Me.TextBox162.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox162.MaxLength = 20
        Me.TextBox162.Name = "TextBox162"
        Me.TextBox162.Size = New System.Drawing.Size(139, 21)
        Me.TextBox162.TabIndex = 498
        Me.TextBox162.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox161
        '
        Me.TextBox161.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox161.Enabled = False
        Me.TextBox161.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox161.ForeColor = System.Drawing.Color.Black
        Me.TextBox161.Location = New System.Drawing.Point(481, 419)
        Me.TextBox161.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox161.MaxLength = 20
        Me.TextBox161.Name = "TextBox161"
        Me.TextBox161.Size = New System.Drawing.Size(139, 21)
        Me.TextBox161.TabIndex = 497
        Me.TextBox161.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox160
        '
        Me.TextBox160.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox160.Enabled = False
        Me.TextBox160.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox160.ForeColor = System.Drawing.Color.Black
        Me.TextBox160.Location = New System.Drawing.Point(481, 394)
        Me.TextBox160.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox160.MaxLength = 20
        Me.TextBox160.Name = "TextBox160"
        Me.TextBox160.Size = New System.Drawing.Size(139, 21)
        Me.TextBox160.TabIndex = 496
        Me.TextBox160.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox159
        '
        Me.TextBox159.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox159.Enabled = False
        Me.TextBox159.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox159.ForeColor = System.Drawing.Color.Black
        Me.TextBox159.Location = New System.Drawing.Point(481, 369)
        Me.TextBox159.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox159.MaxLength = 20
        Me.TextBox159.Name = "TextBox159"
        Me.TextBox159.Size = New System.Drawing.Size(139, 21)
        Me.TextBox159.TabIndex = 495
        Me.TextBox159.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox158
        '
        Me.TextBox158.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox158.Enabled = False
        Me.TextBox158.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox158.ForeColor = System.Drawing.Color.Black
        Me.TextBox158.Location = New System.Drawing.Point(481, 344)
        Me.TextBox158.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox158.MaxLength = 20
        Me.TextBox158.Name = "TextBox158"
        Me.TextBox158.Size = New System.Drawing.Size(139, 21)
        Me.TextBox158.TabIndex = 494
        Me.TextBox158.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox157
        '
        Me.TextBox157.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox157.Enabled = False
        Me.TextBox157.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox157.ForeColor = System.Drawing.Color.Black
        Me.TextBox157.Location = New System.Drawing.Point(481, 319)
        Me.TextBox157.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox157.MaxLength = 20
        Me.TextBox157.Name = "TextBox157"
        Me.TextBox157.Size = New System.Drawing.Size(139, 21)
        Me.TextBox157.TabIndex = 493
        Me.TextBox157.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox156
        '
        Me.TextBox156.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox156.Enabled = False
        Me.TextBox156.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox156.ForeColor = System.Drawing.Color.Black
        Me.TextBox156.Location = New System.Drawing.Point(113, 969)
        Me.TextBox156.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox156.MaxLength = 20
        Me.TextBox156.Name = "TextBox156"
        Me.TextBox156.Size = New System.Drawing.Size(126, 21)
        Me.TextBox156.TabIndex = 492
        Me.TextBox156.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox155
        '
        Me.TextBox155.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox155.Enabled = False
        Me.TextBox155.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox155.ForeColor = System.Drawing.Color.Black
        Me.TextBox155.Location = New System.Drawing.Point(113, 944)
        Me.TextBox155.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox155.MaxLength = 20
        Me.TextBox155.Name = "TextBox155"
        Me.TextBox155.Size = New System.Drawing.Size(126, 21)
        Me.TextBox155.TabIndex = 491
        Me.TextBox155.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox154
        '
        Me.TextBox154.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox154.Enabled = False
        Me.TextBox154.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox154.ForeColor = System.Drawing.Color.Black
        Me.TextBox154.Location = New System.Drawing.Point(113, 919)
        Me.TextBox154.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox154.MaxLength = 20
        Me.TextBox154.Name = "TextBox154"
        Me.TextBox154.Size = New System.Drawing.Size(126, 21)
        Me.TextBox154.TabIndex = 490
        Me.TextBox154.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox153
        '
        Me.TextBox153.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox153.Enabled = False
        Me.TextBox153.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox153.ForeColor = System.Drawing.Color.Black
        Me.TextBox153.Location = New System.Drawing.Point(113, 894)
        Me.TextBox153.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox153.MaxLength = 20
        Me.TextBox153.Name = "TextBox153"
        Me.TextBox153.Size = New System.Drawing.Size(126, 21)
        Me.TextBox153.TabIndex = 489
        Me.TextBox153.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox152
        '
        Me.TextBox152.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox152.Enabled = False
        Me.TextBox152.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox152.ForeColor = System.Drawing.Color.Black
        Me.TextBox152.Location = New System.Drawing.Point(113, 869)
        Me.TextBox152.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox152.MaxLength = 20
        Me.TextBox152.Name = "TextBox152"
        Me.TextBox152.Size = New System.Drawing.Size(126, 21)
        Me.TextBox152.TabIndex = 488
        Me.TextBox152.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox151
        '
        Me.TextBox151.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox151.Enabled = False
        Me.TextBox151.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox151.ForeColor = System.Drawing.Color.Black
        Me.TextBox151.Location = New System.Drawing.Point(113, 844)
        Me.TextBox151.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox151.MaxLength = 20
        Me.TextBox151.Name = "TextBox151"
        Me.TextBox151.Size = New System.Drawing.Size(126, 21)
        Me.TextBox151.TabIndex = 487
        Me.TextBox151.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox150
        '
        Me.TextBox150.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox150.Enabled = False
        Me.TextBox150.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox150.ForeColor = System.Drawing.Color.Black
        Me.TextBox150.Location = New System.Drawing.Point(113, 819)
        Me.TextBox150.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox150.MaxLength = 20
        Me.TextBox150.Name = "TextBox150"
        Me.TextBox150.Size = New System.Drawing.Size(126, 21)
        Me.TextBox150.TabIndex = 486
        Me.TextBox150.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox149
        '
        Me.TextBox149.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox149.Enabled = False
        Me.TextBox149.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox149.ForeColor = System.Drawing.Color.Black
        Me.TextBox149.Location = New System.Drawing.Point(113, 794)
        Me.TextBox149.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox149.MaxLength = 20
        Me.TextBox149.Name = "TextBox149"
        Me.TextBox149.Size = New System.Drawing.Size(126, 21)
        Me.TextBox149.TabIndex = 485
        Me.TextBox149.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox148
        '
        Me.TextBox148.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox148.Enabled = False
        Me.TextBox148.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox148.ForeColor = System.Drawing.Color.Black
        Me.TextBox148.Location = New System.Drawing.Point(113, 769)
        Me.TextBox148.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox148.MaxLength = 20
        Me.TextBox148.Name = "TextBox148"
        Me.TextBox148.Size = New System.Drawing.Size(126, 21)
        Me.TextBox148.TabIndex = 484
        Me.TextBox148.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox147
        '
        Me.TextBox147.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox147.Enabled = False
        Me.TextBox147.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox147.ForeColor = System.Drawing.Color.Black
        Me.TextBox147.Location = New System.Drawing.Point(113, 744)
        Me.TextBox147.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox147.MaxLength = 20
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Size = New System.Drawing.Size(126, 21)
        Me.TextBox147.TabIndex = 483
        Me.TextBox147.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox146
        '
        Me.TextBox146.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox146.Enabled = False
        Me.TextBox146.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox146.ForeColor = System.Drawing.Color.Black
        Me.TextBox146.Location = New System.Drawing.Point(113, 719)
        Me.TextBox146.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox146.MaxLength = 20
        Me.TextBox146.Name = "TextBox146"
        Me.TextBox146.Size = New System.Drawing.Size(126, 21)
        Me.TextBox146.TabIndex = 482
        Me.TextBox146.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox145
        '
        Me.TextBox145.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox145.Enabled = False
        Me.TextBox145.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox145.ForeColor = System.Drawing.Color.Black
        Me.TextBox145.Location = New System.Drawing.Point(113, 694)
        Me.TextBox145.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox145.MaxLength = 20
        Me.TextBox145.Name = "TextBox145"
        Me.TextBox145.Size = New System.Drawing.Size(126, 21)
        Me.TextBox145.TabIndex = 481
        Me.TextBox145.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox144
        '
        Me.TextBox144.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox144.Enabled = False
        Me.TextBox144.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox144.ForeColor = System.Drawing.Color.Black
        Me.TextBox144.Location = New System.Drawing.Point(113, 669)
        Me.TextBox144.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox144.MaxLength = 20
        Me.TextBox144.Name = "TextBox144"
        Me.TextBox144.Size = New System.Drawing.Size(126, 21)
        Me.TextBox144.TabIndex = 480
        Me.TextBox144.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox143
        '
        Me.TextBox143.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox143.Enabled = False
        Me.TextBox143.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox143.ForeColor = System.Drawing.Color.Black
        Me.TextBox143.Location = New System.Drawing.Point(113, 644)
        Me.TextBox143.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox143.MaxLength = 20
        Me.TextBox143.Name = "TextBox143"
        Me.TextBox143.Size = New System.Drawing.Size(126, 21)
        Me.TextBox143.TabIndex = 479
        Me.TextBox143.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox142
        '
        Me.TextBox142.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox142.Enabled = False
        Me.TextBox142.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox142.ForeColor = System.Drawing.Color.Black
        Me.TextBox142.Location = New System.Drawing.Point(113, 619)
        Me.TextBox142.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox142.MaxLength = 20
        Me.TextBox142.Name = "TextBox142"
        Me.TextBox142.Size = New System.Drawing.Size(126, 21)
        Me.TextBox142.TabIndex = 478
        Me.TextBox142.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox141
        '
        Me.TextBox141.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox141.Enabled = False
        Me.TextBox141.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox141.ForeColor = System.Drawing.Color.Black
        Me.TextBox141.Location = New System.Drawing.Point(113, 594)
        Me.TextBox141.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox141.MaxLength = 20
        Me.TextBox141.Name = "TextBox141"
        Me.TextBox141.Size = New System.Drawing.Size(126, 21)
        Me.TextBox141.TabIndex = 477
        Me.TextBox141.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox140
        '
        Me.TextBox140.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox140.Enabled = False
        Me.TextBox140.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox140.ForeColor = System.Drawing.Color.Black
        Me.TextBox140.Location = New System.Drawing.Point(113, 569)
        Me.TextBox140.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox140.MaxLength = 20
        Me.TextBox140.Name = "TextBox140"
        Me.TextBox140.Size = New System.Drawing.Size(126, 21)
        Me.TextBox140.TabIndex = 476
        Me.TextBox140.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox139
        '
        Me.TextBox139.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox139.Enabled = False
        Me.TextBox139.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox139.ForeColor = System.Drawing.Color.Black
        Me.TextBox139.Location = New System.Drawing.Point(113, 544)
        Me.TextBox139.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox139.MaxLength = 20
        Me.TextBox139.Name = "TextBox139"
        Me.TextBox139.Size = New System.Drawing.Size(126, 21)
        Me.TextBox139.TabIndex = 475
        Me.TextBox139.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox138
        '
        Me.TextBox138.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox138.Enabled = False
        Me.TextBox138.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox138.ForeColor = System.Drawing.Color.Black
        Me.TextBox138.Location = New System.Drawing.Point(113, 519)
        Me.TextBox138.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox138.MaxLength = 20
        Me.TextBox138.Name = "TextBox138"
        Me.TextBox138.Size = New System.Drawing.Size(126, 21)
        Me.TextBox138.TabIndex = 474
        Me.TextBox138.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox137
        '
        Me.TextBox137.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox137.Enabled = False
        Me.TextBox137.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox137.ForeColor = System.Drawing.Color.Black
        Me.TextBox137.Location = New System.Drawing.Point(113, 494)
        Me.TextBox137.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox137.MaxLength = 20
        Me.TextBox137.Name = "TextBox137"
        Me.TextBox137.Size = New System.Drawing.Size(126, 21)
        Me.TextBox137.TabIndex = 473
        Me.TextBox137.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox136
        '
        Me.TextBox136.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox136.Enabled = False
        Me.TextBox136.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox136.ForeColor = System.Drawing.Color.Black
        Me.TextBox136.Location = New System.Drawing.Point(113, 469)
        Me.TextBox136.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox136.MaxLength = 20
        Me.TextBox136.Name = "TextBox136"
        Me.TextBox136.Size = New System.Drawing.Size(126, 21)
        Me.TextBox136.TabIndex = 472
        Me.TextBox136.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox135
        '
        Me.TextBox135.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox135.Enabled = False
        Me.TextBox135.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox135.ForeColor = System.Drawing.Color.Black
        Me.TextBox135.Location = New System.Drawing.Point(113, 444)
        Me.TextBox135.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox135.MaxLength = 20
        Me.TextBox135.Name = "TextBox135"
        Me.TextBox135.Size = New System.Drawing.Size(126, 21)
        Me.TextBox135.TabIndex = 471
        Me.TextBox135.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox134
        '
        Me.TextBox134.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox134.Enabled = False
        Me.TextBox134.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox134.ForeColor = System.Drawing.Color.Black
        Me.TextBox134.Location = New System.Drawing.Point(113, 419)
        Me.TextBox134.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox134.MaxLength = 20
        Me.TextBox134.Name = "TextBox134"
        Me.TextBox134.Size = New System.Drawing.Size(126, 21)
        Me.TextBox134.TabIndex = 470
        Me.TextBox134.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox133
        '
        Me.TextBox133.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox133.Enabled = False
        Me.TextBox133.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox133.ForeColor = System.Drawing.Color.Black
        Me.TextBox133.Location = New System.Drawing.Point(113, 394)
        Me.TextBox133.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox133.MaxLength = 20
        Me.TextBox133.Name = "TextBox133"
        Me.TextBox133.Size = New System.Drawing.Size(126, 21)
        Me.TextBox133.TabIndex = 469
        Me.TextBox133.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox132
        '
        Me.TextBox132.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox132.Enabled = False
        Me.TextBox132.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox132.ForeColor = System.Drawing.Color.Black
        Me.TextBox132.Location = New System.Drawing.Point(113, 369)
        Me.TextBox132.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox132.MaxLength = 20
        Me.TextBox132.Name = "TextBox132"
        Me.TextBox132.Size = New System.Drawing.Size(126, 21)
        Me.TextBox132.TabIndex = 468
        Me.TextBox132.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox131
        '
        Me.TextBox131.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox131.Enabled = False
        Me.TextBox131.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox131.ForeColor = System.Drawing.Color.Black
        Me.TextBox131.Location = New System.Drawing.Point(113, 344)
        Me.TextBox131.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox131.MaxLength = 20
        Me.TextBox131.Name = "TextBox131"
        Me.TextBox131.Size = New System.Drawing.Size(126, 21)
        Me.TextBox131.TabIndex = 467
        Me.TextBox131.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox130
        '
        Me.TextBox130.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox130.Enabled = False
        Me.TextBox130.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox130.ForeColor = System.Drawing.Color.Black
        Me.TextBox130.Location = New System.Drawing.Point(113, 319)
        Me.TextBox130.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox130.MaxLength = 20
        Me.TextBox130.Name = "TextBox130"
        Me.TextBox130.Size = New System.Drawing.Size(126, 21)
        Me.TextBox130.TabIndex = 466
        Me.TextBox130.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox129
        '
        Me.TextBox129.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox129.Enabled = False
        Me.TextBox129.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox129.ForeColor = System.Drawing.Color.Black
        Me.TextBox129.Location = New System.Drawing.Point(426, 944)
        Me.TextBox129.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox129.MaxLength = 20
        Me.TextBox129.Name = "TextBox129"
        Me.TextBox129.Size = New System.Drawing.Size(19, 21)
        Me.TextBox129.TabIndex = 465
        '
        'TextBox128
        '
        Me.TextBox128.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox128.Enabled = False
        Me.TextBox128.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox128.ForeColor = System.Drawing.Color.Black
        Me.TextBox128.Location = New System.Drawing.Point(426, 919)
        Me.TextBox128.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox128.MaxLength = 20
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Size = New System.Drawing.Size(19, 21)
        Me.TextBox128.TabIndex = 464
        '
        'TextBox127
        '
        Me.TextBox127.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox127.Enabled = False
        Me.TextBox127.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox127.ForeColor = System.Drawing.Color.Black
        Me.TextBox127.Location = New System.Drawing.Point(426, 894)
        Me.TextBox127.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox127.MaxLength = 20
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Size = New System.Drawing.Size(19, 21)
        Me.TextBox127.TabIndex = 463
        '
        'TextBox126
        '
        Me.TextBox126.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox126.Enabled = False
        Me.TextBox126.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox126.ForeColor = System.Drawing.Color.Black
        Me.TextBox126.Location = New System.Drawing.Point(426, 869)
        Me.TextBox126.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox126.MaxLength = 20
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Size = New System.Drawing.Size(19, 21)
        Me.TextBox126.TabIndex = 462
        '
        'TextBox125
        '
        Me.TextBox125.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox125.Enabled = False
        Me.TextBox125.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox125.ForeColor = System.Drawing.Color.Black
        Me.TextBox125.Location = New System.Drawing.Point(426, 844)
        Me.TextBox125.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox125.MaxLength = 20
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Size = New System.Drawing.Size(19, 21)
        Me.TextBox125.TabIndex = 461
        '
        'TextBox124
        '
        Me.TextBox124.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox124.Enabled = False
        Me.TextBox124.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox124.ForeColor = System.Drawing.Color.Black
        Me.TextBox124.Location = New System.Drawing.Point(426, 819)
        Me.TextBox124.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox124.MaxLength = 20
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.Size = New System.Drawing.Size(19, 21)
        Me.TextBox124.TabIndex = 460
        '
        'TextBox123
        '
        Me.TextBox123.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox123.Enabled = False
        Me.TextBox123.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox123.ForeColor = System.Drawing.Color.Black
        Me.TextBox123.Location = New System.Drawing.Point(426, 794)
        Me.TextBox123.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox123.MaxLength = 20
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Size = New System.Drawing.Size(19, 21)
        Me.TextBox123.TabIndex = 459
        '
        'TextBox122
        '
        Me.TextBox122.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox122.Enabled = False
        Me.TextBox122.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox122.ForeColor = System.Drawing.Color.Black
        Me.TextBox122.Location = New System.Drawing.Point(426, 769)
        Me.TextBox122.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox122.MaxLength = 20
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Size = New System.Drawing.Size(19, 21)
        Me.TextBox122.TabIndex = 458
        '
        'TextBox121
        '
        Me.TextBox121.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox121.Enabled = False
        Me.TextBox121.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox121.ForeColor = System.Drawing.Color.Black
        Me.TextBox121.Location = New System.Drawing.Point(426, 744)
        Me.TextBox121.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox121.MaxLength = 20
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.Size = New System.Drawing.Size(19, 21)
        Me.TextBox121.TabIndex = 457
        '
        'TextBox120
        '
        Me.TextBox120.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox120.Enabled = False
        Me.TextBox120.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox120.ForeColor = System.Drawing.Color.Black
        Me.TextBox120.Location = New System.Drawing.Point(426, 719)
        Me.TextBox120.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox120.MaxLength = 20
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Size = New System.Drawing.Size(19, 21)
        Me.TextBox120.TabIndex = 456
        '
        'TextBox119
        '
        Me.TextBox119.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox119.Enabled = False
        Me.TextBox119.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox119.ForeColor = System.Drawing.Color.Black
        Me.TextBox119.Location = New System.Drawing.Point(426, 694)
        Me.TextBox119.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox119.MaxLength = 20
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Size = New System.Drawing.Size(19, 21)
        Me.TextBox119.TabIndex = 455
        '
        'TextBox118
        '
        Me.TextBox118.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox118.Enabled = False
        Me.TextBox118.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox118.ForeColor = System.Drawing.Color.Black
        Me.TextBox118.Location = New System.Drawing.Point(426, 669)
        Me.TextBox118.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox118.MaxLength = 20
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Size = New System.Drawing.Size(19, 21)
        Me.TextBox118.TabIndex = 454
        '
        'TextBox117
        '
        Me.TextBox117.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox117.Enabled = False
        Me.TextBox117.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox117.ForeColor = System.Drawing.Color.Black
        Me.TextBox117.Location = New System.Drawing.Point(426, 644)
        Me.TextBox117.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox117.MaxLength = 20
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Size = New System.Drawing.Size(19, 21)
        Me.TextBox117.TabIndex = 453
        '
        'TextBox116
        '
        Me.TextBox116.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox116.Enabled = False
        Me.TextBox116.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox116.ForeColor = System.Drawing.Color.Black
        Me.TextBox116.Location = New System.Drawing.Point(426, 619)
        Me.TextBox116.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox116.MaxLength = 20
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Size = New System.Drawing.Size(19, 21)
        Me.TextBox116.TabIndex = 452
        '
        'TextBox115
        '
        Me.TextBox115.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox115.Enabled = False
        Me.TextBox115.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox115.ForeColor = System.Drawing.Color.Black
        Me.TextBox115.Location = New System.Drawing.Point(426, 594)
        Me.TextBox115.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox115.MaxLength = 20
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Size = New System.Drawing.Size(19, 21)
        Me.TextBox115.TabIndex = 451
        '
        'TextBox114
        '
        Me.TextBox114.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox114.Enabled = False
        Me.TextBox114.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox114.ForeColor = System.Drawing.Color.Black
        Me.TextBox114.Location = New System.Drawing.Point(426, 569)
        Me.TextBox114.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox114.MaxLength = 20
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Size = New System.Drawing.Size(19, 21)
        Me.TextBox114.TabIndex = 450
        '
        'TextBox113
        '
        Me.TextBox113.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox113.Enabled = False
        Me.TextBox113.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox113.ForeColor = System.Drawing.Color.Black
        Me.TextBox113.Location = New System.Drawing.Point(426, 544)
        Me.TextBox113.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox113.MaxLength = 20
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(19, 21)
        Me.TextBox113.TabIndex = 449
        '
        'TextBox112
        '
        Me.TextBox112.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox112.Enabled = False
        Me.TextBox112.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox112.ForeColor = System.Drawing.Color.Black
        Me.TextBox112.Location = New System.Drawing.Point(426, 519)
        Me.TextBox112.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox112.MaxLength = 20
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(19, 21)
        Me.TextBox112.TabIndex = 448
        '
        'TextBox111
        '
        Me.TextBox111.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox111.Enabled = False
        Me.TextBox111.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox111.ForeColor = System.Drawing.Color.Black
        Me.TextBox111.Location = New System.Drawing.Point(426, 494)
        Me.TextBox111.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox111.MaxLength = 20
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(19, 21)
        Me.TextBox111.TabIndex = 447
        '
        'TextBox110
        '
        Me.TextBox110.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox110.Enabled = False
        Me.TextBox110.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox110.ForeColor = System.Drawing.Color.Black
        Me.TextBox110.Location = New System.Drawing.Point(426, 469)
        Me.TextBox110.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox110.MaxLength = 20
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(19, 21)
        Me.TextBox110.TabIndex = 446
        '
        'TextBox109
        '
        Me.TextBox109.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox109.Enabled = False
        Me.TextBox109.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox109.ForeColor = System.Drawing.Color.Black
        Me.TextBox109.Location = New System.Drawing.Point(426, 444)
        Me.TextBox109.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox109.MaxLength = 20
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(19, 21)
        Me.TextBox109.TabIndex = 445
        '
        'TextBox108
        '
        Me.TextBox108.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox108.Enabled = False
        Me.TextBox108.Font = New System.Drawing.Font("微軟正黑體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox108.ForeColor = System.Drawing.Color.Black
        Me.TextBox108.Location = New System.Drawing.Point(426, 419)
        Me.TextBox108.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox108.MaxLength = 20
        Me.TextBox108.Name = "TextBox108"
    End Sub
End Class
