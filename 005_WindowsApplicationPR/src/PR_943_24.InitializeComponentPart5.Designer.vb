Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart5()
    Me.TextBox117.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736298)
    Me.TextBox117.Size = New System.Drawing.Size(101, 17)
    Me.TextBox117.TabIndex = 666
    Me.TextBox117.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox118
    '
    Me.TextBox118.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox118.Enabled = False
    Me.TextBox118.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736322), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox118.ForeColor = System.Drawing.Color.Black
    Me.TextBox118.Location = New System.Drawing.Point(571, 283)
    Me.TextBox118.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox118.MaxLength = 20
    Me.TextBox118.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736366)
    Me.TextBox118.Size = New System.Drawing.Size(101, 17)
    Me.TextBox118.TabIndex = 665
    Me.TextBox118.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox119
    '
    Me.TextBox119.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox119.Enabled = False
    Me.TextBox119.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736390), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox119.ForeColor = System.Drawing.Color.Black
    Me.TextBox119.Location = New System.Drawing.Point(571, 300)
    Me.TextBox119.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox119.MaxLength = 20
    Me.TextBox119.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736434)
    Me.TextBox119.Size = New System.Drawing.Size(101, 17)
    Me.TextBox119.TabIndex = 664
    Me.TextBox119.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox120
    '
    Me.TextBox120.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox120.Enabled = False
    Me.TextBox120.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736458), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox120.ForeColor = System.Drawing.Color.Black
    Me.TextBox120.Location = New System.Drawing.Point(571, 317)
    Me.TextBox120.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox120.MaxLength = 20
    Me.TextBox120.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736502)
    Me.TextBox120.Size = New System.Drawing.Size(101, 17)
    Me.TextBox120.TabIndex = 663
    Me.TextBox120.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox121
    '
    Me.TextBox121.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox121.Enabled = False
    Me.TextBox121.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736526), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox121.ForeColor = System.Drawing.Color.Black
    Me.TextBox121.Location = New System.Drawing.Point(571, 334)
    Me.TextBox121.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox121.MaxLength = 20
    Me.TextBox121.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736570)
    Me.TextBox121.Size = New System.Drawing.Size(101, 17)
    Me.TextBox121.TabIndex = 662
    Me.TextBox121.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox122
    '
    Me.TextBox122.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox122.Enabled = False
    Me.TextBox122.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736594), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox122.ForeColor = System.Drawing.Color.Black
    Me.TextBox122.Location = New System.Drawing.Point(571, 351)
    Me.TextBox122.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox122.MaxLength = 20
    Me.TextBox122.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736638)
    Me.TextBox122.Size = New System.Drawing.Size(101, 17)
    Me.TextBox122.TabIndex = 661
    Me.TextBox122.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox123
    '
    Me.TextBox123.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox123.Enabled = False
    Me.TextBox123.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736662), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox123.ForeColor = System.Drawing.Color.Black
    Me.TextBox123.Location = New System.Drawing.Point(571, 368)
    Me.TextBox123.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox123.MaxLength = 20
    Me.TextBox123.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736706)
    Me.TextBox123.Size = New System.Drawing.Size(101, 17)
    Me.TextBox123.TabIndex = 660
    Me.TextBox123.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox124
    '
    Me.TextBox124.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox124.Enabled = False
    Me.TextBox124.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736730), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox124.ForeColor = System.Drawing.Color.Black
    Me.TextBox124.Location = New System.Drawing.Point(571, 385)
    Me.TextBox124.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox124.MaxLength = 20
    Me.TextBox124.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736774)
    Me.TextBox124.Size = New System.Drawing.Size(101, 17)
    Me.TextBox124.TabIndex = 659
    Me.TextBox124.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox125
    '
    Me.TextBox125.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox125.Enabled = False
    Me.TextBox125.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736798), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox125.ForeColor = System.Drawing.Color.Black
    Me.TextBox125.Location = New System.Drawing.Point(571, 402)
    Me.TextBox125.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox125.MaxLength = 20
    Me.TextBox125.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736842)
    Me.TextBox125.Size = New System.Drawing.Size(101, 17)
    Me.TextBox125.TabIndex = 658
    Me.TextBox125.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox126
    '
    Me.TextBox126.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox126.Enabled = False
    Me.TextBox126.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736866), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox126.ForeColor = System.Drawing.Color.Black
    Me.TextBox126.Location = New System.Drawing.Point(571, 419)
    Me.TextBox126.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox126.MaxLength = 20
    Me.TextBox126.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736910)
    Me.TextBox126.Size = New System.Drawing.Size(101, 17)
    Me.TextBox126.TabIndex = 657
    Me.TextBox126.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox127
    '
    Me.TextBox127.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox127.Enabled = False
    Me.TextBox127.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736934), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox127.ForeColor = System.Drawing.Color.Black
    Me.TextBox127.Location = New System.Drawing.Point(571, 436)
    Me.TextBox127.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox127.MaxLength = 20
    Me.TextBox127.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(736978)
    Me.TextBox127.Size = New System.Drawing.Size(101, 17)
    Me.TextBox127.TabIndex = 656
    Me.TextBox127.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox128
    '
    Me.TextBox128.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox128.Enabled = False
    Me.TextBox128.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737002), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox128.ForeColor = System.Drawing.Color.Black
    Me.TextBox128.Location = New System.Drawing.Point(571, 453)
    Me.TextBox128.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox128.MaxLength = 20
    Me.TextBox128.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737046)
    Me.TextBox128.Size = New System.Drawing.Size(101, 17)
    Me.TextBox128.TabIndex = 655
    Me.TextBox128.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox100
    '
    Me.TextBox100.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox100.Enabled = False
    Me.TextBox100.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737070), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox100.ForeColor = System.Drawing.Color.Black
    Me.TextBox100.Location = New System.Drawing.Point(442, 215)
    Me.TextBox100.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox100.MaxLength = 20
    Me.TextBox100.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737114)
    Me.TextBox100.Size = New System.Drawing.Size(109, 17)
    Me.TextBox100.TabIndex = 654
    Me.TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox101
    '
    Me.TextBox101.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox101.Enabled = False
    Me.TextBox101.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737138), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox101.ForeColor = System.Drawing.Color.Black
    Me.TextBox101.Location = New System.Drawing.Point(442, 232)
    Me.TextBox101.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox101.MaxLength = 20
    Me.TextBox101.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737182)
    Me.TextBox101.Size = New System.Drawing.Size(109, 17)
    Me.TextBox101.TabIndex = 653
    Me.TextBox101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox102
    '
    Me.TextBox102.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox102.Enabled = False
    Me.TextBox102.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737206), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox102.ForeColor = System.Drawing.Color.Black
    Me.TextBox102.Location = New System.Drawing.Point(442, 249)
    Me.TextBox102.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox102.MaxLength = 20
    Me.TextBox102.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737250)
    Me.TextBox102.Size = New System.Drawing.Size(109, 17)
    Me.TextBox102.TabIndex = 652
    Me.TextBox102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox103
    '
    Me.TextBox103.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox103.Enabled = False
    Me.TextBox103.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737274), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox103.ForeColor = System.Drawing.Color.Black
    Me.TextBox103.Location = New System.Drawing.Point(442, 266)
    Me.TextBox103.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox103.MaxLength = 20
    Me.TextBox103.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737318)
    Me.TextBox103.Size = New System.Drawing.Size(109, 17)
    Me.TextBox103.TabIndex = 651
    Me.TextBox103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox104
    '
    Me.TextBox104.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox104.Enabled = False
    Me.TextBox104.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737342), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox104.ForeColor = System.Drawing.Color.Black
    Me.TextBox104.Location = New System.Drawing.Point(442, 283)
    Me.TextBox104.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox104.MaxLength = 20
    Me.TextBox104.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737386)
    Me.TextBox104.Size = New System.Drawing.Size(109, 17)
    Me.TextBox104.TabIndex = 650
    Me.TextBox104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox105
    '
    Me.TextBox105.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox105.Enabled = False
    Me.TextBox105.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737410), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox105.ForeColor = System.Drawing.Color.Black
    Me.TextBox105.Location = New System.Drawing.Point(442, 300)
    Me.TextBox105.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox105.MaxLength = 20
    Me.TextBox105.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737454)
    Me.TextBox105.Size = New System.Drawing.Size(109, 17)
    Me.TextBox105.TabIndex = 649
    Me.TextBox105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox106
    '
    Me.TextBox106.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox106.Enabled = False
    Me.TextBox106.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737478), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox106.ForeColor = System.Drawing.Color.Black
    Me.TextBox106.Location = New System.Drawing.Point(442, 317)
    Me.TextBox106.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox106.MaxLength = 20
    Me.TextBox106.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737522)
    Me.TextBox106.Size = New System.Drawing.Size(109, 17)
    Me.TextBox106.TabIndex = 648
    Me.TextBox106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox107
    '
    Me.TextBox107.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox107.Enabled = False
    Me.TextBox107.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737546), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox107.ForeColor = System.Drawing.Color.Black
    Me.TextBox107.Location = New System.Drawing.Point(442, 334)
    Me.TextBox107.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox107.MaxLength = 20
    Me.TextBox107.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737590)
    Me.TextBox107.Size = New System.Drawing.Size(109, 17)
    Me.TextBox107.TabIndex = 647
    Me.TextBox107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox108
    '
    Me.TextBox108.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox108.Enabled = False
    Me.TextBox108.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737614), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox108.ForeColor = System.Drawing.Color.Black
    Me.TextBox108.Location = New System.Drawing.Point(442, 351)
    Me.TextBox108.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox108.MaxLength = 20
    Me.TextBox108.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737658)
    Me.TextBox108.Size = New System.Drawing.Size(109, 17)
    Me.TextBox108.TabIndex = 646
    Me.TextBox108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox109
    '
    Me.TextBox109.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox109.Enabled = False
    Me.TextBox109.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737682), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox109.ForeColor = System.Drawing.Color.Black
    Me.TextBox109.Location = New System.Drawing.Point(442, 368)
    Me.TextBox109.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox109.MaxLength = 20
    Me.TextBox109.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737726)
    Me.TextBox109.Size = New System.Drawing.Size(109, 17)
    Me.TextBox109.TabIndex = 645
    Me.TextBox109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox110
    '
    Me.TextBox110.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox110.Enabled = False
    Me.TextBox110.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737750), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox110.ForeColor = System.Drawing.Color.Black
    Me.TextBox110.Location = New System.Drawing.Point(442, 385)
    Me.TextBox110.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox110.MaxLength = 20
    Me.TextBox110.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737794)
    Me.TextBox110.Size = New System.Drawing.Size(109, 17)
    Me.TextBox110.TabIndex = 644
    Me.TextBox110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox111
    '
    Me.TextBox111.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox111.Enabled = False
    Me.TextBox111.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737818), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox111.ForeColor = System.Drawing.Color.Black
    Me.TextBox111.Location = New System.Drawing.Point(442, 402)
    Me.TextBox111.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox111.MaxLength = 20
    Me.TextBox111.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737862)
    Me.TextBox111.Size = New System.Drawing.Size(109, 17)
    Me.TextBox111.TabIndex = 643
    Me.TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox112
    '
    Me.TextBox112.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox112.Enabled = False
    Me.TextBox112.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737886), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox112.ForeColor = System.Drawing.Color.Black
    Me.TextBox112.Location = New System.Drawing.Point(442, 419)
    Me.TextBox112.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox112.MaxLength = 20
    Me.TextBox112.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737930)
    Me.TextBox112.Size = New System.Drawing.Size(109, 17)
    Me.TextBox112.TabIndex = 642
    Me.TextBox112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox113
    '
    Me.TextBox113.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox113.Enabled = False
    Me.TextBox113.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737954), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox113.ForeColor = System.Drawing.Color.Black
    Me.TextBox113.Location = New System.Drawing.Point(442, 436)
    Me.TextBox113.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox113.MaxLength = 20
    Me.TextBox113.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(737998)
    Me.TextBox113.Size = New System.Drawing.Size(109, 17)
    Me.TextBox113.TabIndex = 641
    Me.TextBox113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox85
    '
    Me.TextBox85.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox85.Enabled = False
    Me.TextBox85.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738022), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox85.ForeColor = System.Drawing.Color.Black
    Me.TextBox85.Location = New System.Drawing.Point(324, 215)
    Me.TextBox85.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox85.MaxLength = 20
    Me.TextBox85.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738066)
    Me.TextBox85.Size = New System.Drawing.Size(97, 17)
    Me.TextBox85.TabIndex = 640
    Me.TextBox85.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox86
    '
    Me.TextBox86.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox86.Enabled = False
    Me.TextBox86.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738088), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox86.ForeColor = System.Drawing.Color.Black
    Me.TextBox86.Location = New System.Drawing.Point(324, 232)
    Me.TextBox86.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox86.MaxLength = 20
    Me.TextBox86.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738132)
    Me.TextBox86.Size = New System.Drawing.Size(97, 17)
    Me.TextBox86.TabIndex = 639
    Me.TextBox86.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox87
    '
    Me.TextBox87.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox87.Enabled = False
    Me.TextBox87.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738154), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox87.ForeColor = System.Drawing.Color.Black
    Me.TextBox87.Location = New System.Drawing.Point(324, 249)
    Me.TextBox87.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox87.MaxLength = 20
    Me.TextBox87.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738198)
    Me.TextBox87.Size = New System.Drawing.Size(97, 17)
    Me.TextBox87.TabIndex = 638
    Me.TextBox87.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox88
    '
    Me.TextBox88.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox88.Enabled = False
    Me.TextBox88.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738220), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox88.ForeColor = System.Drawing.Color.Black
    Me.TextBox88.Location = New System.Drawing.Point(324, 266)
    Me.TextBox88.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox88.MaxLength = 20
    Me.TextBox88.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738264)
    Me.TextBox88.Size = New System.Drawing.Size(97, 17)
    Me.TextBox88.TabIndex = 637
    Me.TextBox88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox89
    '
    Me.TextBox89.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox89.Enabled = False
    Me.TextBox89.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738286), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox89.ForeColor = System.Drawing.Color.Black
    Me.TextBox89.Location = New System.Drawing.Point(324, 283)
    Me.TextBox89.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox89.MaxLength = 20
    Me.TextBox89.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738330)
    Me.TextBox89.Size = New System.Drawing.Size(97, 17)
    Me.TextBox89.TabIndex = 636
    Me.TextBox89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox90
    '
    Me.TextBox90.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox90.Enabled = False
    Me.TextBox90.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738352), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox90.ForeColor = System.Drawing.Color.Black
    Me.TextBox90.Location = New System.Drawing.Point(324, 300)
    Me.TextBox90.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox90.MaxLength = 20
    Me.TextBox90.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738396)
    Me.TextBox90.Size = New System.Drawing.Size(97, 17)
    Me.TextBox90.TabIndex = 635
    Me.TextBox90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox91
    '
    Me.TextBox91.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox91.Enabled = False
    Me.TextBox91.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738418), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox91.ForeColor = System.Drawing.Color.Black
    Me.TextBox91.Location = New System.Drawing.Point(324, 317)
    Me.TextBox91.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox91.MaxLength = 20
    Me.TextBox91.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738462)
    Me.TextBox91.Size = New System.Drawing.Size(97, 17)
    Me.TextBox91.TabIndex = 634
    Me.TextBox91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox92
    '
    Me.TextBox92.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox92.Enabled = False
    Me.TextBox92.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738484), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox92.ForeColor = System.Drawing.Color.Black
    Me.TextBox92.Location = New System.Drawing.Point(324, 334)
    Me.TextBox92.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox92.MaxLength = 20
    Me.TextBox92.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738528)
    Me.TextBox92.Size = New System.Drawing.Size(97, 17)
    Me.TextBox92.TabIndex = 633
    Me.TextBox92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox93
    '
    Me.TextBox93.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox93.Enabled = False
    Me.TextBox93.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738550), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox93.ForeColor = System.Drawing.Color.Black
    Me.TextBox93.Location = New System.Drawing.Point(324, 351)
    Me.TextBox93.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox93.MaxLength = 20
    Me.TextBox93.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738594)
    Me.TextBox93.Size = New System.Drawing.Size(97, 17)
    Me.TextBox93.TabIndex = 632
    Me.TextBox93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox94
    '
    Me.TextBox94.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox94.Enabled = False
    Me.TextBox94.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738616), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox94.ForeColor = System.Drawing.Color.Black
    Me.TextBox94.Location = New System.Drawing.Point(324, 368)
    Me.TextBox94.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox94.MaxLength = 20
    Me.TextBox94.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738660)
    Me.TextBox94.Size = New System.Drawing.Size(97, 17)
    Me.TextBox94.TabIndex = 631
    Me.TextBox94.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox95
    '
    Me.TextBox95.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox95.Enabled = False
    Me.TextBox95.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738682), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox95.ForeColor = System.Drawing.Color.Black
    Me.TextBox95.Location = New System.Drawing.Point(324, 385)
    Me.TextBox95.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox95.MaxLength = 20
    Me.TextBox95.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738726)
    Me.TextBox95.Size = New System.Drawing.Size(97, 17)
    Me.TextBox95.TabIndex = 630
    Me.TextBox95.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox96
    '
    Me.TextBox96.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox96.Enabled = False
    Me.TextBox96.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738748), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox96.ForeColor = System.Drawing.Color.Black
    Me.TextBox96.Location = New System.Drawing.Point(324, 402)
    Me.TextBox96.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox96.MaxLength = 20
    Me.TextBox96.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738792)
    Me.TextBox96.Size = New System.Drawing.Size(97, 17)
    Me.TextBox96.TabIndex = 629
    Me.TextBox96.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox97
    '
    Me.TextBox97.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox97.Enabled = False
    Me.TextBox97.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738814), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox97.ForeColor = System.Drawing.Color.Black
    Me.TextBox97.Location = New System.Drawing.Point(324, 419)
    Me.TextBox97.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox97.MaxLength = 20
    Me.TextBox97.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738858)
    Me.TextBox97.Size = New System.Drawing.Size(97, 17)
    Me.TextBox97.TabIndex = 628
    Me.TextBox97.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox98
    '
    Me.TextBox98.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox98.Enabled = False
    Me.TextBox98.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738880), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox98.ForeColor = System.Drawing.Color.Black
    Me.TextBox98.Location = New System.Drawing.Point(324, 436)
    Me.TextBox98.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox98.MaxLength = 20
    Me.TextBox98.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738924)
    Me.TextBox98.Size = New System.Drawing.Size(97, 17)
    Me.TextBox98.TabIndex = 627
    Me.TextBox98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox99
    '
    Me.TextBox99.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox99.Enabled = False
    Me.TextBox99.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738946), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox99.ForeColor = System.Drawing.Color.Black
    Me.TextBox99.Location = New System.Drawing.Point(324, 453)
    Me.TextBox99.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox99.MaxLength = 20
    Me.TextBox99.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(738990)
    Me.TextBox99.Size = New System.Drawing.Size(97, 17)
    Me.TextBox99.TabIndex = 626
    Me.TextBox99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox84
    '
    Me.TextBox84.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox84.Enabled = False
    Me.TextBox84.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739012), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox84.ForeColor = System.Drawing.Color.Black
    Me.TextBox84.Location = New System.Drawing.Point(191, 470)
    Me.TextBox84.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox84.MaxLength = 20
    Me.TextBox84.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739056)
    Me.TextBox84.Size = New System.Drawing.Size(111, 17)
    Me.TextBox84.TabIndex = 625
    Me.TextBox84.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox69
    '
    Me.TextBox69.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox69.Enabled = False
    Me.TextBox69.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739078), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox69.ForeColor = System.Drawing.Color.Black
    Me.TextBox69.Location = New System.Drawing.Point(191, 215)
    Me.TextBox69.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox69.MaxLength = 20
    Me.TextBox69.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739122)
    Me.TextBox69.Size = New System.Drawing.Size(111, 17)
    Me.TextBox69.TabIndex = 624
    Me.TextBox69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox70
    '
    Me.TextBox70.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox70.Enabled = False
    Me.TextBox70.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739144), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox70.ForeColor = System.Drawing.Color.Black
    Me.TextBox70.Location = New System.Drawing.Point(191, 232)
    Me.TextBox70.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox70.MaxLength = 20
    Me.TextBox70.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739188)
    Me.TextBox70.Size = New System.Drawing.Size(111, 17)
    Me.TextBox70.TabIndex = 623
    Me.TextBox70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox71
    '
    Me.TextBox71.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox71.Enabled = False
    Me.TextBox71.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739210), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox71.ForeColor = System.Drawing.Color.Black
    Me.TextBox71.Location = New System.Drawing.Point(191, 249)
    Me.TextBox71.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox71.MaxLength = 20
    Me.TextBox71.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739254)
    Me.TextBox71.Size = New System.Drawing.Size(111, 17)
    Me.TextBox71.TabIndex = 622
    Me.TextBox71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox72
    '
    Me.TextBox72.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox72.Enabled = False
    Me.TextBox72.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739276), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox72.ForeColor = System.Drawing.Color.Black
    Me.TextBox72.Location = New System.Drawing.Point(191, 266)
    Me.TextBox72.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox72.MaxLength = 20
    Me.TextBox72.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739320)
    Me.TextBox72.Size = New System.Drawing.Size(111, 17)
    Me.TextBox72.TabIndex = 621
    Me.TextBox72.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox73
    '
    Me.TextBox73.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox73.Enabled = False
    Me.TextBox73.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739342), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox73.ForeColor = System.Drawing.Color.Black
    Me.TextBox73.Location = New System.Drawing.Point(191, 283)
    Me.TextBox73.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox73.MaxLength = 20
    Me.TextBox73.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739386)
    Me.TextBox73.Size = New System.Drawing.Size(111, 17)
    Me.TextBox73.TabIndex = 620
    Me.TextBox73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox74
    '
    Me.TextBox74.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox74.Enabled = False
    Me.TextBox74.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739408), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox74.ForeColor = System.Drawing.Color.Black
    Me.TextBox74.Location = New System.Drawing.Point(191, 300)
    Me.TextBox74.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox74.MaxLength = 20
    Me.TextBox74.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739452)
    Me.TextBox74.Size = New System.Drawing.Size(111, 17)
    Me.TextBox74.TabIndex = 619
    Me.TextBox74.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox75
    '
    Me.TextBox75.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox75.Enabled = False
    Me.TextBox75.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739474), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox75.ForeColor = System.Drawing.Color.Black
    Me.TextBox75.Location = New System.Drawing.Point(191, 317)
    Me.TextBox75.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox75.MaxLength = 20
    Me.TextBox75.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739518)
    Me.TextBox75.Size = New System.Drawing.Size(111, 17)
    Me.TextBox75.TabIndex = 618
    Me.TextBox75.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox76
    '
    Me.TextBox76.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox76.Enabled = False
    Me.TextBox76.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739540), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox76.ForeColor = System.Drawing.Color.Black
    Me.TextBox76.Location = New System.Drawing.Point(191, 334)
    Me.TextBox76.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox76.MaxLength = 20
    Me.TextBox76.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739584)
    Me.TextBox76.Size = New System.Drawing.Size(111, 17)
    Me.TextBox76.TabIndex = 617
    Me.TextBox76.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox77
    '
    Me.TextBox77.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox77.Enabled = False
    Me.TextBox77.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739606), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox77.ForeColor = System.Drawing.Color.Black
    Me.TextBox77.Location = New System.Drawing.Point(191, 351)
    Me.TextBox77.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox77.MaxLength = 20
    Me.TextBox77.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739650)
    Me.TextBox77.Size = New System.Drawing.Size(111, 17)
    Me.TextBox77.TabIndex = 616
    Me.TextBox77.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox78
    '
    Me.TextBox78.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox78.Enabled = False
    Me.TextBox78.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739672), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox78.ForeColor = System.Drawing.Color.Black
    Me.TextBox78.Location = New System.Drawing.Point(191, 368)
    Me.TextBox78.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox78.MaxLength = 20
    Me.TextBox78.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739716)
    Me.TextBox78.Size = New System.Drawing.Size(111, 17)
    Me.TextBox78.TabIndex = 615
    Me.TextBox78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox79
    '
    Me.TextBox79.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox79.Enabled = False
    Me.TextBox79.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739738), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox79.ForeColor = System.Drawing.Color.Black
    Me.TextBox79.Location = New System.Drawing.Point(191, 385)
    Me.TextBox79.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox79.MaxLength = 20
    Me.TextBox79.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739782)
    Me.TextBox79.Size = New System.Drawing.Size(111, 17)
    Me.TextBox79.TabIndex = 614
    Me.TextBox79.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox80
    '
    Me.TextBox80.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox80.Enabled = False
    Me.TextBox80.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739804), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox80.ForeColor = System.Drawing.Color.Black
    Me.TextBox80.Location = New System.Drawing.Point(191, 402)
    Me.TextBox80.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox80.MaxLength = 20
    Me.TextBox80.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739848)
    Me.TextBox80.Size = New System.Drawing.Size(111, 17)
    Me.TextBox80.TabIndex = 613
    Me.TextBox80.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox81
    '
    Me.TextBox81.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox81.Enabled = False
    Me.TextBox81.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739870), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox81.ForeColor = System.Drawing.Color.Black
    Me.TextBox81.Location = New System.Drawing.Point(191, 419)
    Me.TextBox81.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox81.MaxLength = 20
    Me.TextBox81.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739914)
    Me.TextBox81.Size = New System.Drawing.Size(111, 17)
    Me.TextBox81.TabIndex = 612
    Me.TextBox81.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox82
    '
    Me.TextBox82.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox82.Enabled = False
    Me.TextBox82.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739936), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox82.ForeColor = System.Drawing.Color.Black
    Me.TextBox82.Location = New System.Drawing.Point(191, 436)
    Me.TextBox82.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox82.MaxLength = 20
    Me.TextBox82.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(739980)
    Me.TextBox82.Size = New System.Drawing.Size(111, 17)
    Me.TextBox82.TabIndex = 611
    Me.TextBox82.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox83
    '
    Me.TextBox83.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox83.Enabled = False
    Me.TextBox83.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(740002), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox83.ForeColor = System.Drawing.Color.Black
    Me.TextBox83.Location = New System.Drawing.Point(191, 453)
    Me.TextBox83.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox83.MaxLength = 20
    Me.TextBox83.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(740046)
    Me.TextBox83.Size = New System.Drawing.Size(111, 17)
    Me.TextBox83.TabIndex = 610
    Me.TextBox83.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox68
    '
    Me.TextBox68.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox68.Enabled = False
    Me.TextBox68.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(740068), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox68.ForeColor = System.Drawing.Color.Black
    Me.TextBox68.Location = New System.Drawing.Point(71, 453)
    Me.TextBox68.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox68.MaxLength = 20
    Me.TextBox68.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(740112)
    Me.TextBox68.Size = New System.Drawing.Size(101, 17)
    Me.TextBox68.TabIndex = 609
    Me.TextBox68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox67
    '
    Me.TextBox67.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox67.Enabled = False
    Me.TextBox67.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(740134), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox67.ForeColor = System.Drawing.Color.Black
    Me.TextBox67.Location = New System.Drawing.Point(71, 436)
    Me.TextBox67.Margin = New System.Windows.Forms.Padding(4)
    Me.TextBox67.MaxLength = 20
    Me.TextBox67.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(740178)
    Me.TextBox67.Size = New System.Drawing.Size(101, 17)
    Me.TextBox67.TabIndex = 608
    Me.TextBox67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox66
    '
    Me.TextBox66.BackColor = System.Drawing.SystemColors.Info
    Me.TextBox66.Enabled = False
    Me.TextBox66.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(740200), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBox66.ForeColor = System.Drawing.Color.Black
  End Sub

End Class
