Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Windows Form Designer 所需的
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'TextBox132
        '
        TextBox132.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(769894), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox132.ForeColor = System.Drawing.Color.Black
        TextBox132.Location = New System.Drawing.Point(695, 266)
        TextBox132.Margin = New System.Windows.Forms.Padding(4)
        TextBox132.MaxLength = 20
        TextBox132.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(769938)
        TextBox132.Size = New System.Drawing.Size(111, 17)
        TextBox132.TabIndex = 682
        TextBox132.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox133
        '
        TextBox133.BackColor = System.Drawing.SystemColors.Info
        TextBox133.Enabled = False
        TextBox133.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(769962), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox133.ForeColor = System.Drawing.Color.Black
        TextBox133.Location = New System.Drawing.Point(695, 283)
        TextBox133.Margin = New System.Windows.Forms.Padding(4)
        TextBox133.MaxLength = 20
        TextBox133.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770006)
        TextBox133.Size = New System.Drawing.Size(111, 17)
        TextBox133.TabIndex = 681
        TextBox133.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox134
        '
        TextBox134.BackColor = System.Drawing.SystemColors.Info
        TextBox134.Enabled = False
        TextBox134.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770030), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox134.ForeColor = System.Drawing.Color.Black
        TextBox134.Location = New System.Drawing.Point(695, 300)
        TextBox134.Margin = New System.Windows.Forms.Padding(4)
        TextBox134.MaxLength = 20
        TextBox134.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770074)
        TextBox134.Size = New System.Drawing.Size(111, 17)
        TextBox134.TabIndex = 680
        TextBox134.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox135
        '
        TextBox135.BackColor = System.Drawing.SystemColors.Info
        TextBox135.Enabled = False
        TextBox135.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770098), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox135.ForeColor = System.Drawing.Color.Black
        TextBox135.Location = New System.Drawing.Point(695, 317)
        TextBox135.Margin = New System.Windows.Forms.Padding(4)
        TextBox135.MaxLength = 20
        TextBox135.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770142)
        TextBox135.Size = New System.Drawing.Size(111, 17)
        TextBox135.TabIndex = 679
        TextBox135.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox136
        '
        TextBox136.BackColor = System.Drawing.SystemColors.Info
        TextBox136.Enabled = False
        TextBox136.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770166), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox136.ForeColor = System.Drawing.Color.Black
        TextBox136.Location = New System.Drawing.Point(695, 334)
        TextBox136.Margin = New System.Windows.Forms.Padding(4)
        TextBox136.MaxLength = 20
        TextBox136.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770210)
        TextBox136.Size = New System.Drawing.Size(111, 17)
        TextBox136.TabIndex = 678
        TextBox136.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox137
        '
        TextBox137.BackColor = System.Drawing.SystemColors.Info
        TextBox137.Enabled = False
        TextBox137.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770234), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox137.ForeColor = System.Drawing.Color.Black
        TextBox137.Location = New System.Drawing.Point(695, 351)
        TextBox137.Margin = New System.Windows.Forms.Padding(4)
        TextBox137.MaxLength = 20
        TextBox137.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770278)
        TextBox137.Size = New System.Drawing.Size(111, 17)
        TextBox137.TabIndex = 677
        TextBox137.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox138
        '
        TextBox138.BackColor = System.Drawing.SystemColors.Info
        TextBox138.Enabled = False
        TextBox138.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770302), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox138.ForeColor = System.Drawing.Color.Black
        TextBox138.Location = New System.Drawing.Point(695, 368)
        TextBox138.Margin = New System.Windows.Forms.Padding(4)
        TextBox138.MaxLength = 20
        TextBox138.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770346)
        TextBox138.Size = New System.Drawing.Size(111, 17)
        TextBox138.TabIndex = 676
        TextBox138.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox139
        '
        TextBox139.BackColor = System.Drawing.SystemColors.Info
        TextBox139.Enabled = False
        TextBox139.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770370), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox139.ForeColor = System.Drawing.Color.Black
        TextBox139.Location = New System.Drawing.Point(695, 385)
        TextBox139.Margin = New System.Windows.Forms.Padding(4)
        TextBox139.MaxLength = 20
        TextBox139.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770414)
        TextBox139.Size = New System.Drawing.Size(111, 17)
        TextBox139.TabIndex = 675
        TextBox139.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox140
        '
        TextBox140.BackColor = System.Drawing.SystemColors.Info
        TextBox140.Enabled = False
        TextBox140.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770438), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox140.ForeColor = System.Drawing.Color.Black
        TextBox140.Location = New System.Drawing.Point(695, 402)
        TextBox140.Margin = New System.Windows.Forms.Padding(4)
        TextBox140.MaxLength = 20
        TextBox140.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770482)
        TextBox140.Size = New System.Drawing.Size(111, 17)
        TextBox140.TabIndex = 674
        TextBox140.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox141
        '
        TextBox141.BackColor = System.Drawing.SystemColors.Info
        TextBox141.Enabled = False
        TextBox141.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770506), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox141.ForeColor = System.Drawing.Color.Black
        TextBox141.Location = New System.Drawing.Point(695, 419)
        TextBox141.Margin = New System.Windows.Forms.Padding(4)
        TextBox141.MaxLength = 20
        TextBox141.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770550)
        TextBox141.Size = New System.Drawing.Size(111, 17)
        TextBox141.TabIndex = 673
        TextBox141.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox142
        '
        TextBox142.BackColor = System.Drawing.SystemColors.Info
        TextBox142.Enabled = False
        TextBox142.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770574), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox142.ForeColor = System.Drawing.Color.Black
        TextBox142.Location = New System.Drawing.Point(695, 436)
        TextBox142.Margin = New System.Windows.Forms.Padding(4)
        TextBox142.MaxLength = 20
        TextBox142.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770618)
        TextBox142.Size = New System.Drawing.Size(111, 17)
        TextBox142.TabIndex = 672
        TextBox142.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox143
        '
        TextBox143.BackColor = System.Drawing.SystemColors.Info
        TextBox143.Enabled = False
        TextBox143.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770642), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox143.ForeColor = System.Drawing.Color.Black
        TextBox143.Location = New System.Drawing.Point(695, 453)
        TextBox143.Margin = New System.Windows.Forms.Padding(4)
        TextBox143.MaxLength = 20
        TextBox143.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770686)
        TextBox143.Size = New System.Drawing.Size(111, 17)
        TextBox143.TabIndex = 671
        TextBox143.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox144
        '
        TextBox144.BackColor = System.Drawing.SystemColors.Info
        TextBox144.Enabled = False
        TextBox144.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770710), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox144.ForeColor = System.Drawing.Color.Black
        TextBox144.Location = New System.Drawing.Point(695, 470)
        TextBox144.Margin = New System.Windows.Forms.Padding(4)
        TextBox144.MaxLength = 20
        TextBox144.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770754)
        TextBox144.Size = New System.Drawing.Size(111, 17)
        TextBox144.TabIndex = 670
        TextBox144.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox114
        '
        TextBox114.BackColor = System.Drawing.SystemColors.Info
        TextBox114.Enabled = False
        TextBox114.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770778), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox114.ForeColor = System.Drawing.Color.Black
        TextBox114.Location = New System.Drawing.Point(571, 215)
        TextBox114.Margin = New System.Windows.Forms.Padding(4)
        TextBox114.MaxLength = 20
        TextBox114.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770822)
        TextBox114.Size = New System.Drawing.Size(101, 17)
        TextBox114.TabIndex = 669
        TextBox114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox115
        '
        TextBox115.BackColor = System.Drawing.SystemColors.Info
        TextBox115.Enabled = False
        TextBox115.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770846), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox115.ForeColor = System.Drawing.Color.Black
        TextBox115.Location = New System.Drawing.Point(571, 232)
        TextBox115.Margin = New System.Windows.Forms.Padding(4)
        TextBox115.MaxLength = 20
        TextBox115.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770890)
        TextBox115.Size = New System.Drawing.Size(101, 17)
        TextBox115.TabIndex = 668
        TextBox115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox116
        '
        TextBox116.BackColor = System.Drawing.SystemColors.Info
        TextBox116.Enabled = False
        TextBox116.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770914), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox116.ForeColor = System.Drawing.Color.Black
        TextBox116.Location = New System.Drawing.Point(571, 249)
        TextBox116.Margin = New System.Windows.Forms.Padding(4)
        TextBox116.MaxLength = 20
        TextBox116.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770958)
        TextBox116.Size = New System.Drawing.Size(101, 17)
        TextBox116.TabIndex = 667
        TextBox116.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox117
        '
        TextBox117.BackColor = System.Drawing.SystemColors.Info
        TextBox117.Enabled = False
        TextBox117.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(770982), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox117.ForeColor = System.Drawing.Color.Black
        TextBox117.Location = New System.Drawing.Point(571, 266)
        TextBox117.Margin = New System.Windows.Forms.Padding(4)
        TextBox117.MaxLength = 20
        TextBox117.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771026)
        TextBox117.Size = New System.Drawing.Size(101, 17)
        TextBox117.TabIndex = 666
        TextBox117.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox118
        '
        TextBox118.BackColor = System.Drawing.SystemColors.Info
        TextBox118.Enabled = False
        TextBox118.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771050), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox118.ForeColor = System.Drawing.Color.Black
        TextBox118.Location = New System.Drawing.Point(571, 283)
        TextBox118.Margin = New System.Windows.Forms.Padding(4)
        TextBox118.MaxLength = 20
        TextBox118.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771094)
        TextBox118.Size = New System.Drawing.Size(101, 17)
        TextBox118.TabIndex = 665
        TextBox118.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox119
        '
        TextBox119.BackColor = System.Drawing.SystemColors.Info
        TextBox119.Enabled = False
        TextBox119.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771118), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox119.ForeColor = System.Drawing.Color.Black
        TextBox119.Location = New System.Drawing.Point(571, 300)
        TextBox119.Margin = New System.Windows.Forms.Padding(4)
        TextBox119.MaxLength = 20
        TextBox119.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771162)
        TextBox119.Size = New System.Drawing.Size(101, 17)
        TextBox119.TabIndex = 664
        TextBox119.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox120
        '
        TextBox120.BackColor = System.Drawing.SystemColors.Info
        TextBox120.Enabled = False
        TextBox120.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771186), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox120.ForeColor = System.Drawing.Color.Black
        TextBox120.Location = New System.Drawing.Point(571, 317)
        TextBox120.Margin = New System.Windows.Forms.Padding(4)
        TextBox120.MaxLength = 20
        TextBox120.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771230)
        TextBox120.Size = New System.Drawing.Size(101, 17)
        TextBox120.TabIndex = 663
        TextBox120.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox121
        '
        TextBox121.BackColor = System.Drawing.SystemColors.Info
        TextBox121.Enabled = False
        TextBox121.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771254), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox121.ForeColor = System.Drawing.Color.Black
        TextBox121.Location = New System.Drawing.Point(571, 334)
        TextBox121.Margin = New System.Windows.Forms.Padding(4)
        TextBox121.MaxLength = 20
        TextBox121.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771298)
        TextBox121.Size = New System.Drawing.Size(101, 17)
        TextBox121.TabIndex = 662
        TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox122
        '
        TextBox122.BackColor = System.Drawing.SystemColors.Info
        TextBox122.Enabled = False
        TextBox122.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771322), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox122.ForeColor = System.Drawing.Color.Black
        TextBox122.Location = New System.Drawing.Point(571, 351)
        TextBox122.Margin = New System.Windows.Forms.Padding(4)
        TextBox122.MaxLength = 20
        TextBox122.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771366)
        TextBox122.Size = New System.Drawing.Size(101, 17)
        TextBox122.TabIndex = 661
        TextBox122.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox123
        '
        TextBox123.BackColor = System.Drawing.SystemColors.Info
        TextBox123.Enabled = False
        TextBox123.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771390), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox123.ForeColor = System.Drawing.Color.Black
        TextBox123.Location = New System.Drawing.Point(571, 368)
        TextBox123.Margin = New System.Windows.Forms.Padding(4)
        TextBox123.MaxLength = 20
        TextBox123.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771434)
        TextBox123.Size = New System.Drawing.Size(101, 17)
        TextBox123.TabIndex = 660
        TextBox123.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox124
        '
        TextBox124.BackColor = System.Drawing.SystemColors.Info
        TextBox124.Enabled = False
        TextBox124.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771458), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox124.ForeColor = System.Drawing.Color.Black
        TextBox124.Location = New System.Drawing.Point(571, 385)
        TextBox124.Margin = New System.Windows.Forms.Padding(4)
        TextBox124.MaxLength = 20
        TextBox124.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771502)
        TextBox124.Size = New System.Drawing.Size(101, 17)
        TextBox124.TabIndex = 659
        TextBox124.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox125
        '
        TextBox125.BackColor = System.Drawing.SystemColors.Info
        TextBox125.Enabled = False
        TextBox125.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771526), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox125.ForeColor = System.Drawing.Color.Black
        TextBox125.Location = New System.Drawing.Point(571, 402)
        TextBox125.Margin = New System.Windows.Forms.Padding(4)
        TextBox125.MaxLength = 20
        TextBox125.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771570)
        TextBox125.Size = New System.Drawing.Size(101, 17)
        TextBox125.TabIndex = 658
        TextBox125.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox126
        '
        TextBox126.BackColor = System.Drawing.SystemColors.Info
        TextBox126.Enabled = False
        TextBox126.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771594), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox126.ForeColor = System.Drawing.Color.Black
        TextBox126.Location = New System.Drawing.Point(571, 419)
        TextBox126.Margin = New System.Windows.Forms.Padding(4)
        TextBox126.MaxLength = 20
        TextBox126.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771638)
        TextBox126.Size = New System.Drawing.Size(101, 17)
        TextBox126.TabIndex = 657
        TextBox126.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox127
        '
        TextBox127.BackColor = System.Drawing.SystemColors.Info
        TextBox127.Enabled = False
        TextBox127.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771662), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox127.ForeColor = System.Drawing.Color.Black
        TextBox127.Location = New System.Drawing.Point(571, 436)
        TextBox127.Margin = New System.Windows.Forms.Padding(4)
        TextBox127.MaxLength = 20
        TextBox127.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771706)
        TextBox127.Size = New System.Drawing.Size(101, 17)
        TextBox127.TabIndex = 656
        TextBox127.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox128
        '
        TextBox128.BackColor = System.Drawing.SystemColors.Info
        TextBox128.Enabled = False
        TextBox128.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771730), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox128.ForeColor = System.Drawing.Color.Black
        TextBox128.Location = New System.Drawing.Point(571, 453)
        TextBox128.Margin = New System.Windows.Forms.Padding(4)
        TextBox128.MaxLength = 20
        TextBox128.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771774)
        TextBox128.Size = New System.Drawing.Size(101, 17)
        TextBox128.TabIndex = 655
        TextBox128.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox100
        '
        TextBox100.BackColor = System.Drawing.SystemColors.Info
        TextBox100.Enabled = False
        TextBox100.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771798), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox100.ForeColor = System.Drawing.Color.Black
        TextBox100.Location = New System.Drawing.Point(442, 215)
        TextBox100.Margin = New System.Windows.Forms.Padding(4)
        TextBox100.MaxLength = 20
        TextBox100.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771842)
        TextBox100.Size = New System.Drawing.Size(109, 17)
        TextBox100.TabIndex = 654
        TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox101
        '
        TextBox101.BackColor = System.Drawing.SystemColors.Info
        TextBox101.Enabled = False
        TextBox101.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771866), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox101.ForeColor = System.Drawing.Color.Black
        TextBox101.Location = New System.Drawing.Point(442, 232)
        TextBox101.Margin = New System.Windows.Forms.Padding(4)
        TextBox101.MaxLength = 20
        TextBox101.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771910)
        TextBox101.Size = New System.Drawing.Size(109, 17)
        TextBox101.TabIndex = 653
        TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox102
        '
        TextBox102.BackColor = System.Drawing.SystemColors.Info
        TextBox102.Enabled = False
        TextBox102.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771934), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox102.ForeColor = System.Drawing.Color.Black
        TextBox102.Location = New System.Drawing.Point(442, 249)
        TextBox102.Margin = New System.Windows.Forms.Padding(4)
        TextBox102.MaxLength = 20
        TextBox102.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(771978)
        TextBox102.Size = New System.Drawing.Size(109, 17)
        TextBox102.TabIndex = 652
        TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox103
        '
        TextBox103.BackColor = System.Drawing.SystemColors.Info
        TextBox103.Enabled = False
        TextBox103.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772002), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox103.ForeColor = System.Drawing.Color.Black
        TextBox103.Location = New System.Drawing.Point(442, 266)
        TextBox103.Margin = New System.Windows.Forms.Padding(4)
        TextBox103.MaxLength = 20
        TextBox103.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772046)
        TextBox103.Size = New System.Drawing.Size(109, 17)
        TextBox103.TabIndex = 651
        TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox104
        '
        TextBox104.BackColor = System.Drawing.SystemColors.Info
        TextBox104.Enabled = False
        TextBox104.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772070), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox104.ForeColor = System.Drawing.Color.Black
        TextBox104.Location = New System.Drawing.Point(442, 283)
        TextBox104.Margin = New System.Windows.Forms.Padding(4)
        TextBox104.MaxLength = 20
        TextBox104.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772114)
        TextBox104.Size = New System.Drawing.Size(109, 17)
        TextBox104.TabIndex = 650
        TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox105
        '
        TextBox105.BackColor = System.Drawing.SystemColors.Info
        TextBox105.Enabled = False
        TextBox105.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772138), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox105.ForeColor = System.Drawing.Color.Black
        TextBox105.Location = New System.Drawing.Point(442, 300)
        TextBox105.Margin = New System.Windows.Forms.Padding(4)
        TextBox105.MaxLength = 20
        TextBox105.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772182)
        TextBox105.Size = New System.Drawing.Size(109, 17)
        TextBox105.TabIndex = 649
        TextBox105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox106
        '
        TextBox106.BackColor = System.Drawing.SystemColors.Info
        TextBox106.Enabled = False
        TextBox106.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772206), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox106.ForeColor = System.Drawing.Color.Black
        TextBox106.Location = New System.Drawing.Point(442, 317)
        TextBox106.Margin = New System.Windows.Forms.Padding(4)
        TextBox106.MaxLength = 20
        TextBox106.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772250)
        TextBox106.Size = New System.Drawing.Size(109, 17)
        TextBox106.TabIndex = 648
        TextBox106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox107
        '
        TextBox107.BackColor = System.Drawing.SystemColors.Info
        TextBox107.Enabled = False
        TextBox107.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772274), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox107.ForeColor = System.Drawing.Color.Black
        TextBox107.Location = New System.Drawing.Point(442, 334)
        TextBox107.Margin = New System.Windows.Forms.Padding(4)
        TextBox107.MaxLength = 20
        TextBox107.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772318)
        TextBox107.Size = New System.Drawing.Size(109, 17)
        TextBox107.TabIndex = 647
        TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox108
        '
        TextBox108.BackColor = System.Drawing.SystemColors.Info
        TextBox108.Enabled = False
        TextBox108.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772342), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox108.ForeColor = System.Drawing.Color.Black
        TextBox108.Location = New System.Drawing.Point(442, 351)
        TextBox108.Margin = New System.Windows.Forms.Padding(4)
        TextBox108.MaxLength = 20
        TextBox108.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772386)
        TextBox108.Size = New System.Drawing.Size(109, 17)
        TextBox108.TabIndex = 646
        TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox109
        '
        TextBox109.BackColor = System.Drawing.SystemColors.Info
        TextBox109.Enabled = False
        TextBox109.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772410), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox109.ForeColor = System.Drawing.Color.Black
        TextBox109.Location = New System.Drawing.Point(442, 368)
        TextBox109.Margin = New System.Windows.Forms.Padding(4)
        TextBox109.MaxLength = 20
        TextBox109.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772454)
        TextBox109.Size = New System.Drawing.Size(109, 17)
        TextBox109.TabIndex = 645
        TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox110
        '
        TextBox110.BackColor = System.Drawing.SystemColors.Info
        TextBox110.Enabled = False
        TextBox110.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772478), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox110.ForeColor = System.Drawing.Color.Black
        TextBox110.Location = New System.Drawing.Point(442, 385)
        TextBox110.Margin = New System.Windows.Forms.Padding(4)
        TextBox110.MaxLength = 20
        TextBox110.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772522)
        TextBox110.Size = New System.Drawing.Size(109, 17)
        TextBox110.TabIndex = 644
        TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox111
        '
        TextBox111.BackColor = System.Drawing.SystemColors.Info
        TextBox111.Enabled = False
        TextBox111.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772546), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox111.ForeColor = System.Drawing.Color.Black
        TextBox111.Location = New System.Drawing.Point(442, 402)
        TextBox111.Margin = New System.Windows.Forms.Padding(4)
        TextBox111.MaxLength = 20
        TextBox111.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772590)
        TextBox111.Size = New System.Drawing.Size(109, 17)
        TextBox111.TabIndex = 643
        TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox112
        '
        TextBox112.BackColor = System.Drawing.SystemColors.Info
        TextBox112.Enabled = False
        TextBox112.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772614), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox112.ForeColor = System.Drawing.Color.Black
        TextBox112.Location = New System.Drawing.Point(442, 419)
        TextBox112.Margin = New System.Windows.Forms.Padding(4)
        TextBox112.MaxLength = 20
        TextBox112.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772658)
        TextBox112.Size = New System.Drawing.Size(109, 17)
        TextBox112.TabIndex = 642
        TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox113
        '
        TextBox113.BackColor = System.Drawing.SystemColors.Info
        TextBox113.Enabled = False
        TextBox113.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772682), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox113.ForeColor = System.Drawing.Color.Black
        TextBox113.Location = New System.Drawing.Point(442, 436)
        TextBox113.Margin = New System.Windows.Forms.Padding(4)
        TextBox113.MaxLength = 20
        TextBox113.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772726)
        TextBox113.Size = New System.Drawing.Size(109, 17)
        TextBox113.TabIndex = 641
        TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox85
        '
        TextBox85.BackColor = System.Drawing.SystemColors.Info
        TextBox85.Enabled = False
        TextBox85.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772750), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox85.ForeColor = System.Drawing.Color.Black
        TextBox85.Location = New System.Drawing.Point(324, 215)
        TextBox85.Margin = New System.Windows.Forms.Padding(4)
        TextBox85.MaxLength = 20
        TextBox85.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772794)
        TextBox85.Size = New System.Drawing.Size(97, 17)
        TextBox85.TabIndex = 640
        TextBox85.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox86
        '
        TextBox86.BackColor = System.Drawing.SystemColors.Info
        TextBox86.Enabled = False
        TextBox86.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772816), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox86.ForeColor = System.Drawing.Color.Black
        TextBox86.Location = New System.Drawing.Point(324, 232)
        TextBox86.Margin = New System.Windows.Forms.Padding(4)
        TextBox86.MaxLength = 20
        TextBox86.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772860)
        TextBox86.Size = New System.Drawing.Size(97, 17)
        TextBox86.TabIndex = 639
        TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox87
        '
        TextBox87.BackColor = System.Drawing.SystemColors.Info
        TextBox87.Enabled = False
        TextBox87.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772882), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox87.ForeColor = System.Drawing.Color.Black
        TextBox87.Location = New System.Drawing.Point(324, 249)
        TextBox87.Margin = New System.Windows.Forms.Padding(4)
        TextBox87.MaxLength = 20
        TextBox87.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772926)
        TextBox87.Size = New System.Drawing.Size(97, 17)
        TextBox87.TabIndex = 638
        TextBox87.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox88
        '
        TextBox88.BackColor = System.Drawing.SystemColors.Info
        TextBox88.Enabled = False
        TextBox88.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772948), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox88.ForeColor = System.Drawing.Color.Black
        TextBox88.Location = New System.Drawing.Point(324, 266)
        TextBox88.Margin = New System.Windows.Forms.Padding(4)
        TextBox88.MaxLength = 20
        TextBox88.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(772992)
        TextBox88.Size = New System.Drawing.Size(97, 17)
        TextBox88.TabIndex = 637
        TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox89
        '
        TextBox89.BackColor = System.Drawing.SystemColors.Info
        TextBox89.Enabled = False
        TextBox89.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773014), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox89.ForeColor = System.Drawing.Color.Black
        TextBox89.Location = New System.Drawing.Point(324, 283)
        TextBox89.Margin = New System.Windows.Forms.Padding(4)
        TextBox89.MaxLength = 20
        TextBox89.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773058)
        TextBox89.Size = New System.Drawing.Size(97, 17)
        TextBox89.TabIndex = 636
        TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox90
        '
        TextBox90.BackColor = System.Drawing.SystemColors.Info
        TextBox90.Enabled = False
        TextBox90.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773080), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox90.ForeColor = System.Drawing.Color.Black
        TextBox90.Location = New System.Drawing.Point(324, 300)
        TextBox90.Margin = New System.Windows.Forms.Padding(4)
        TextBox90.MaxLength = 20
        TextBox90.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773124)
        TextBox90.Size = New System.Drawing.Size(97, 17)
        TextBox90.TabIndex = 635
        TextBox90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox91
        '
        TextBox91.BackColor = System.Drawing.SystemColors.Info
        TextBox91.Enabled = False
        TextBox91.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773146), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox91.ForeColor = System.Drawing.Color.Black
        TextBox91.Location = New System.Drawing.Point(324, 317)
        TextBox91.Margin = New System.Windows.Forms.Padding(4)
        TextBox91.MaxLength = 20
        TextBox91.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773190)
        TextBox91.Size = New System.Drawing.Size(97, 17)
        TextBox91.TabIndex = 634
        TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox92
        '
        TextBox92.BackColor = System.Drawing.SystemColors.Info
        TextBox92.Enabled = False
        TextBox92.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773212), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox92.ForeColor = System.Drawing.Color.Black
        TextBox92.Location = New System.Drawing.Point(324, 334)
        TextBox92.Margin = New System.Windows.Forms.Padding(4)
        TextBox92.MaxLength = 20
        TextBox92.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773256)
        TextBox92.Size = New System.Drawing.Size(97, 17)
        TextBox92.TabIndex = 633
        TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox93
        '
        TextBox93.BackColor = System.Drawing.SystemColors.Info
        TextBox93.Enabled = False
        TextBox93.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773278), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox93.ForeColor = System.Drawing.Color.Black
        TextBox93.Location = New System.Drawing.Point(324, 351)
        TextBox93.Margin = New System.Windows.Forms.Padding(4)
        TextBox93.MaxLength = 20
        TextBox93.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773322)
        TextBox93.Size = New System.Drawing.Size(97, 17)
        TextBox93.TabIndex = 632
        TextBox93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox94
        '
        TextBox94.BackColor = System.Drawing.SystemColors.Info
        TextBox94.Enabled = False
        TextBox94.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773344), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox94.ForeColor = System.Drawing.Color.Black
        TextBox94.Location = New System.Drawing.Point(324, 368)
        TextBox94.Margin = New System.Windows.Forms.Padding(4)
        TextBox94.MaxLength = 20
        TextBox94.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773388)
        TextBox94.Size = New System.Drawing.Size(97, 17)
        TextBox94.TabIndex = 631
        TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox95
        '
        TextBox95.BackColor = System.Drawing.SystemColors.Info
        TextBox95.Enabled = False
        TextBox95.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773410), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox95.ForeColor = System.Drawing.Color.Black
        TextBox95.Location = New System.Drawing.Point(324, 385)
        TextBox95.Margin = New System.Windows.Forms.Padding(4)
        TextBox95.MaxLength = 20
        TextBox95.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773454)
        TextBox95.Size = New System.Drawing.Size(97, 17)
        TextBox95.TabIndex = 630
        TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox96
        '
        TextBox96.BackColor = System.Drawing.SystemColors.Info
        TextBox96.Enabled = False
        TextBox96.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773476), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox96.ForeColor = System.Drawing.Color.Black
        TextBox96.Location = New System.Drawing.Point(324, 402)
        TextBox96.Margin = New System.Windows.Forms.Padding(4)
        TextBox96.MaxLength = 20
        TextBox96.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773520)
        TextBox96.Size = New System.Drawing.Size(97, 17)
        TextBox96.TabIndex = 629
        TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox97
        '
        TextBox97.BackColor = System.Drawing.SystemColors.Info
        TextBox97.Enabled = False
        TextBox97.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773542), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox97.ForeColor = System.Drawing.Color.Black
        TextBox97.Location = New System.Drawing.Point(324, 419)
        TextBox97.Margin = New System.Windows.Forms.Padding(4)
        TextBox97.MaxLength = 20
        TextBox97.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773586)
        TextBox97.Size = New System.Drawing.Size(97, 17)
        TextBox97.TabIndex = 628
        TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox98
        '
        TextBox98.BackColor = System.Drawing.SystemColors.Info
        TextBox98.Enabled = False
        TextBox98.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773608), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox98.ForeColor = System.Drawing.Color.Black
        TextBox98.Location = New System.Drawing.Point(324, 436)
        TextBox98.Margin = New System.Windows.Forms.Padding(4)
        TextBox98.MaxLength = 20
        TextBox98.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773652)
        TextBox98.Size = New System.Drawing.Size(97, 17)
        TextBox98.TabIndex = 627
        TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox99
        '
        TextBox99.BackColor = System.Drawing.SystemColors.Info
        TextBox99.Enabled = False
        TextBox99.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773674), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox99.ForeColor = System.Drawing.Color.Black
        TextBox99.Location = New System.Drawing.Point(324, 453)
        TextBox99.Margin = New System.Windows.Forms.Padding(4)
        TextBox99.MaxLength = 20
        TextBox99.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773718)
        TextBox99.Size = New System.Drawing.Size(97, 17)
        TextBox99.TabIndex = 626
        TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox84
        '
        TextBox84.BackColor = System.Drawing.SystemColors.Info
        TextBox84.Enabled = False
        TextBox84.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773740), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox84.ForeColor = System.Drawing.Color.Black
        TextBox84.Location = New System.Drawing.Point(191, 470)
        TextBox84.Margin = New System.Windows.Forms.Padding(4)
        TextBox84.MaxLength = 20
        TextBox84.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773784)
        TextBox84.Size = New System.Drawing.Size(111, 17)
        TextBox84.TabIndex = 625
        TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox69
        '
        TextBox69.BackColor = System.Drawing.SystemColors.Info
        TextBox69.Enabled = False
        TextBox69.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(773806), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox69.ForeColor = System.Drawing.Color.Black
        TextBox69.Location = New System.Drawing.Point(191, 215)
        TextBox69.Margin = New System.Windows.Forms.Padding(4)
    End Sub

End Class
