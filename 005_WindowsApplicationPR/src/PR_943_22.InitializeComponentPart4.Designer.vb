Partial Friend Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'TextBox242
        '
        Me.TextBox242.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox242.Enabled = False
        Me.TextBox242.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660346), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox242.ForeColor = System.Drawing.Color.Black
        Me.TextBox242.Location = New System.Drawing.Point(695, 752)
        Me.TextBox242.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox242.MaxLength = 20
        Me.TextBox242.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660390)
        Me.TextBox242.Size = New System.Drawing.Size(111, 17)
        Me.TextBox242.TabIndex = 763
        Me.TextBox242.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox243
        '
        Me.TextBox243.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox243.Enabled = False
        Me.TextBox243.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660414), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox243.ForeColor = System.Drawing.Color.Black
        Me.TextBox243.Location = New System.Drawing.Point(695, 769)
        Me.TextBox243.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox243.MaxLength = 20
        Me.TextBox243.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660458)
        Me.TextBox243.Size = New System.Drawing.Size(111, 17)
        Me.TextBox243.TabIndex = 762
        Me.TextBox243.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox214
        '
        Me.TextBox214.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox214.Enabled = False
        Me.TextBox214.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660482), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(571, 531)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660526)
        Me.TextBox214.Size = New System.Drawing.Size(101, 17)
        Me.TextBox214.TabIndex = 761
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox215
        '
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox215.Enabled = False
        Me.TextBox215.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660550), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(571, 548)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660594)
        Me.TextBox215.Size = New System.Drawing.Size(101, 17)
        Me.TextBox215.TabIndex = 760
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox216
        '
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox216.Enabled = False
        Me.TextBox216.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660618), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(571, 565)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660662)
        Me.TextBox216.Size = New System.Drawing.Size(101, 17)
        Me.TextBox216.TabIndex = 759
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox217
        '
        Me.TextBox217.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660686), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(571, 582)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660730)
        Me.TextBox217.Size = New System.Drawing.Size(101, 17)
        Me.TextBox217.TabIndex = 758
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox218
        '
        Me.TextBox218.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox218.Enabled = False
        Me.TextBox218.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660754), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(571, 599)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660798)
        Me.TextBox218.Size = New System.Drawing.Size(101, 17)
        Me.TextBox218.TabIndex = 757
        Me.TextBox218.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox219
        '
        Me.TextBox219.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox219.Enabled = False
        Me.TextBox219.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660822), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox219.ForeColor = System.Drawing.Color.Black
        Me.TextBox219.Location = New System.Drawing.Point(571, 616)
        Me.TextBox219.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox219.MaxLength = 20
        Me.TextBox219.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660866)
        Me.TextBox219.Size = New System.Drawing.Size(101, 17)
        Me.TextBox219.TabIndex = 756
        Me.TextBox219.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox220
        '
        Me.TextBox220.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox220.Enabled = False
        Me.TextBox220.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660890), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox220.ForeColor = System.Drawing.Color.Black
        Me.TextBox220.Location = New System.Drawing.Point(571, 633)
        Me.TextBox220.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox220.MaxLength = 20
        Me.TextBox220.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660934)
        Me.TextBox220.Size = New System.Drawing.Size(101, 17)
        Me.TextBox220.TabIndex = 755
        Me.TextBox220.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox221
        '
        Me.TextBox221.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox221.Enabled = False
        Me.TextBox221.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(660958), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox221.ForeColor = System.Drawing.Color.Black
        Me.TextBox221.Location = New System.Drawing.Point(571, 650)
        Me.TextBox221.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox221.MaxLength = 20
        Me.TextBox221.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661002)
        Me.TextBox221.Size = New System.Drawing.Size(101, 17)
        Me.TextBox221.TabIndex = 754
        Me.TextBox221.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox222
        '
        Me.TextBox222.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox222.Enabled = False
        Me.TextBox222.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661026), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox222.ForeColor = System.Drawing.Color.Black
        Me.TextBox222.Location = New System.Drawing.Point(571, 667)
        Me.TextBox222.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox222.MaxLength = 20
        Me.TextBox222.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661070)
        Me.TextBox222.Size = New System.Drawing.Size(101, 17)
        Me.TextBox222.TabIndex = 753
        Me.TextBox222.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox223
        '
        Me.TextBox223.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox223.Enabled = False
        Me.TextBox223.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661094), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox223.ForeColor = System.Drawing.Color.Black
        Me.TextBox223.Location = New System.Drawing.Point(571, 684)
        Me.TextBox223.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox223.MaxLength = 20
        Me.TextBox223.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661138)
        Me.TextBox223.Size = New System.Drawing.Size(101, 17)
        Me.TextBox223.TabIndex = 752
        Me.TextBox223.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox224
        '
        Me.TextBox224.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox224.Enabled = False
        Me.TextBox224.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661162), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox224.ForeColor = System.Drawing.Color.Black
        Me.TextBox224.Location = New System.Drawing.Point(571, 701)
        Me.TextBox224.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox224.MaxLength = 20
        Me.TextBox224.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661206)
        Me.TextBox224.Size = New System.Drawing.Size(101, 17)
        Me.TextBox224.TabIndex = 751
        Me.TextBox224.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox225
        '
        Me.TextBox225.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox225.Enabled = False
        Me.TextBox225.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661230), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox225.ForeColor = System.Drawing.Color.Black
        Me.TextBox225.Location = New System.Drawing.Point(571, 718)
        Me.TextBox225.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox225.MaxLength = 20
        Me.TextBox225.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661274)
        Me.TextBox225.Size = New System.Drawing.Size(101, 17)
        Me.TextBox225.TabIndex = 750
        Me.TextBox225.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox226
        '
        Me.TextBox226.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox226.Enabled = False
        Me.TextBox226.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661298), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox226.ForeColor = System.Drawing.Color.Black
        Me.TextBox226.Location = New System.Drawing.Point(571, 735)
        Me.TextBox226.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox226.MaxLength = 20
        Me.TextBox226.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661342)
        Me.TextBox226.Size = New System.Drawing.Size(101, 17)
        Me.TextBox226.TabIndex = 749
        Me.TextBox226.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox227
        '
        Me.TextBox227.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox227.Enabled = False
        Me.TextBox227.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661366), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox227.ForeColor = System.Drawing.Color.Black
        Me.TextBox227.Location = New System.Drawing.Point(571, 752)
        Me.TextBox227.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox227.MaxLength = 20
        Me.TextBox227.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661410)
        Me.TextBox227.Size = New System.Drawing.Size(101, 17)
        Me.TextBox227.TabIndex = 748
        Me.TextBox227.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox228
        '
        Me.TextBox228.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox228.Enabled = False
        Me.TextBox228.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661434), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox228.ForeColor = System.Drawing.Color.Black
        Me.TextBox228.Location = New System.Drawing.Point(571, 769)
        Me.TextBox228.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox228.MaxLength = 20
        Me.TextBox228.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661478)
        Me.TextBox228.Size = New System.Drawing.Size(101, 17)
        Me.TextBox228.TabIndex = 747
        Me.TextBox228.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox198
        '
        Me.TextBox198.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox198.Enabled = False
        Me.TextBox198.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661502), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(442, 531)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox198.MaxLength = 20
        Me.TextBox198.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661546)
        Me.TextBox198.Size = New System.Drawing.Size(111, 17)
        Me.TextBox198.TabIndex = 746
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox199
        '
        Me.TextBox199.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox199.Enabled = False
        Me.TextBox199.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661570), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(442, 548)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox199.MaxLength = 20
        Me.TextBox199.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661614)
        Me.TextBox199.Size = New System.Drawing.Size(111, 17)
        Me.TextBox199.TabIndex = 745
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox200
        '
        Me.TextBox200.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox200.Enabled = False
        Me.TextBox200.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661638), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(442, 565)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox200.MaxLength = 20
        Me.TextBox200.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661682)
        Me.TextBox200.Size = New System.Drawing.Size(111, 17)
        Me.TextBox200.TabIndex = 744
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox201
        '
        Me.TextBox201.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox201.Enabled = False
        Me.TextBox201.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661706), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(442, 582)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox201.MaxLength = 20
        Me.TextBox201.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661750)
        Me.TextBox201.Size = New System.Drawing.Size(111, 17)
        Me.TextBox201.TabIndex = 743
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox202
        '
        Me.TextBox202.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox202.Enabled = False
        Me.TextBox202.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661774), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(442, 599)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox202.MaxLength = 20
        Me.TextBox202.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661818)
        Me.TextBox202.Size = New System.Drawing.Size(111, 17)
        Me.TextBox202.TabIndex = 742
        Me.TextBox202.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox203
        '
        Me.TextBox203.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox203.Enabled = False
        Me.TextBox203.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661842), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(442, 616)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox203.MaxLength = 20
        Me.TextBox203.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661886)
        Me.TextBox203.Size = New System.Drawing.Size(111, 17)
        Me.TextBox203.TabIndex = 741
        Me.TextBox203.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox204
        '
        Me.TextBox204.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox204.Enabled = False
        Me.TextBox204.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661910), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox204.ForeColor = System.Drawing.Color.Black
        Me.TextBox204.Location = New System.Drawing.Point(442, 633)
        Me.TextBox204.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox204.MaxLength = 20
        Me.TextBox204.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661954)
        Me.TextBox204.Size = New System.Drawing.Size(111, 17)
        Me.TextBox204.TabIndex = 740
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox205
        '
        Me.TextBox205.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox205.Enabled = False
        Me.TextBox205.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(661978), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox205.ForeColor = System.Drawing.Color.Black
        Me.TextBox205.Location = New System.Drawing.Point(442, 650)
        Me.TextBox205.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox205.MaxLength = 20
        Me.TextBox205.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662022)
        Me.TextBox205.Size = New System.Drawing.Size(111, 17)
        Me.TextBox205.TabIndex = 739
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox206
        '
        Me.TextBox206.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox206.Enabled = False
        Me.TextBox206.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662046), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox206.ForeColor = System.Drawing.Color.Black
        Me.TextBox206.Location = New System.Drawing.Point(442, 667)
        Me.TextBox206.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox206.MaxLength = 20
        Me.TextBox206.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662090)
        Me.TextBox206.Size = New System.Drawing.Size(111, 17)
        Me.TextBox206.TabIndex = 738
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox207
        '
        Me.TextBox207.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox207.Enabled = False
        Me.TextBox207.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662114), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox207.ForeColor = System.Drawing.Color.Black
        Me.TextBox207.Location = New System.Drawing.Point(442, 684)
        Me.TextBox207.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox207.MaxLength = 20
        Me.TextBox207.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662158)
        Me.TextBox207.Size = New System.Drawing.Size(111, 17)
        Me.TextBox207.TabIndex = 737
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox208
        '
        Me.TextBox208.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox208.Enabled = False
        Me.TextBox208.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662182), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox208.ForeColor = System.Drawing.Color.Black
        Me.TextBox208.Location = New System.Drawing.Point(442, 701)
        Me.TextBox208.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox208.MaxLength = 20
        Me.TextBox208.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662226)
        Me.TextBox208.Size = New System.Drawing.Size(111, 17)
        Me.TextBox208.TabIndex = 736
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox209
        '
        Me.TextBox209.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox209.Enabled = False
        Me.TextBox209.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662250), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox209.ForeColor = System.Drawing.Color.Black
        Me.TextBox209.Location = New System.Drawing.Point(442, 718)
        Me.TextBox209.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox209.MaxLength = 20
        Me.TextBox209.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662294)
        Me.TextBox209.Size = New System.Drawing.Size(111, 17)
        Me.TextBox209.TabIndex = 735
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox210
        '
        Me.TextBox210.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox210.Enabled = False
        Me.TextBox210.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662318), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox210.ForeColor = System.Drawing.Color.Black
        Me.TextBox210.Location = New System.Drawing.Point(442, 735)
        Me.TextBox210.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox210.MaxLength = 20
        Me.TextBox210.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662362)
        Me.TextBox210.Size = New System.Drawing.Size(111, 17)
        Me.TextBox210.TabIndex = 734
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox211
        '
        Me.TextBox211.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox211.Enabled = False
        Me.TextBox211.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662386), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox211.ForeColor = System.Drawing.Color.Black
        Me.TextBox211.Location = New System.Drawing.Point(442, 752)
        Me.TextBox211.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox211.MaxLength = 20
        Me.TextBox211.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662430)
        Me.TextBox211.Size = New System.Drawing.Size(111, 17)
        Me.TextBox211.TabIndex = 733
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox212
        '
        Me.TextBox212.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox212.Enabled = False
        Me.TextBox212.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662454), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox212.ForeColor = System.Drawing.Color.Black
        Me.TextBox212.Location = New System.Drawing.Point(442, 769)
        Me.TextBox212.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox212.MaxLength = 20
        Me.TextBox212.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662498)
        Me.TextBox212.Size = New System.Drawing.Size(111, 17)
        Me.TextBox212.TabIndex = 732
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox213
        '
        Me.TextBox213.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox213.Enabled = False
        Me.TextBox213.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662522), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox213.ForeColor = System.Drawing.Color.Black
        Me.TextBox213.Location = New System.Drawing.Point(442, 786)
        Me.TextBox213.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox213.MaxLength = 20
        Me.TextBox213.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662566)
        Me.TextBox213.Size = New System.Drawing.Size(111, 17)
        Me.TextBox213.TabIndex = 731
        Me.TextBox213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox183
        '
        Me.TextBox183.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox183.Enabled = False
        Me.TextBox183.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662590), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox183.ForeColor = System.Drawing.Color.Black
        Me.TextBox183.Location = New System.Drawing.Point(324, 531)
        Me.TextBox183.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox183.MaxLength = 20
        Me.TextBox183.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662634)
        Me.TextBox183.Size = New System.Drawing.Size(97, 17)
        Me.TextBox183.TabIndex = 730
        Me.TextBox183.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox184
        '
        Me.TextBox184.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox184.Enabled = False
        Me.TextBox184.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662658), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox184.ForeColor = System.Drawing.Color.Black
        Me.TextBox184.Location = New System.Drawing.Point(324, 548)
        Me.TextBox184.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox184.MaxLength = 20
        Me.TextBox184.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662702)
        Me.TextBox184.Size = New System.Drawing.Size(97, 17)
        Me.TextBox184.TabIndex = 729
        Me.TextBox184.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox185
        '
        Me.TextBox185.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox185.Enabled = False
        Me.TextBox185.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662726), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox185.ForeColor = System.Drawing.Color.Black
        Me.TextBox185.Location = New System.Drawing.Point(324, 565)
        Me.TextBox185.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox185.MaxLength = 20
        Me.TextBox185.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662770)
        Me.TextBox185.Size = New System.Drawing.Size(97, 17)
        Me.TextBox185.TabIndex = 728
        Me.TextBox185.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox186
        '
        Me.TextBox186.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox186.Enabled = False
        Me.TextBox186.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662794), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox186.ForeColor = System.Drawing.Color.Black
        Me.TextBox186.Location = New System.Drawing.Point(324, 582)
        Me.TextBox186.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox186.MaxLength = 20
        Me.TextBox186.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662838)
        Me.TextBox186.Size = New System.Drawing.Size(97, 17)
        Me.TextBox186.TabIndex = 727
        Me.TextBox186.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox187
        '
        Me.TextBox187.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox187.Enabled = False
        Me.TextBox187.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662862), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox187.ForeColor = System.Drawing.Color.Black
        Me.TextBox187.Location = New System.Drawing.Point(324, 599)
        Me.TextBox187.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox187.MaxLength = 20
        Me.TextBox187.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662906)
        Me.TextBox187.Size = New System.Drawing.Size(97, 17)
        Me.TextBox187.TabIndex = 726
        Me.TextBox187.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox188
        '
        Me.TextBox188.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox188.Enabled = False
        Me.TextBox188.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662930), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox188.ForeColor = System.Drawing.Color.Black
        Me.TextBox188.Location = New System.Drawing.Point(324, 616)
        Me.TextBox188.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox188.MaxLength = 20
        Me.TextBox188.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662974)
        Me.TextBox188.Size = New System.Drawing.Size(97, 17)
        Me.TextBox188.TabIndex = 725
        Me.TextBox188.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox189
        '
        Me.TextBox189.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox189.Enabled = False
        Me.TextBox189.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(662998), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox189.ForeColor = System.Drawing.Color.Black
        Me.TextBox189.Location = New System.Drawing.Point(324, 633)
        Me.TextBox189.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox189.MaxLength = 20
        Me.TextBox189.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663042)
        Me.TextBox189.Size = New System.Drawing.Size(97, 17)
        Me.TextBox189.TabIndex = 724
        Me.TextBox189.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox190
        '
        Me.TextBox190.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox190.Enabled = False
        Me.TextBox190.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663066), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox190.ForeColor = System.Drawing.Color.Black
        Me.TextBox190.Location = New System.Drawing.Point(324, 650)
        Me.TextBox190.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox190.MaxLength = 20
        Me.TextBox190.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663110)
        Me.TextBox190.Size = New System.Drawing.Size(97, 17)
        Me.TextBox190.TabIndex = 723
        Me.TextBox190.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox191
        '
        Me.TextBox191.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox191.Enabled = False
        Me.TextBox191.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663134), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox191.ForeColor = System.Drawing.Color.Black
        Me.TextBox191.Location = New System.Drawing.Point(324, 667)
        Me.TextBox191.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox191.MaxLength = 20
        Me.TextBox191.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663178)
        Me.TextBox191.Size = New System.Drawing.Size(97, 17)
        Me.TextBox191.TabIndex = 722
        Me.TextBox191.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox192
        '
        Me.TextBox192.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox192.Enabled = False
        Me.TextBox192.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663202), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox192.ForeColor = System.Drawing.Color.Black
        Me.TextBox192.Location = New System.Drawing.Point(324, 684)
        Me.TextBox192.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox192.MaxLength = 20
        Me.TextBox192.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663246)
        Me.TextBox192.Size = New System.Drawing.Size(97, 17)
        Me.TextBox192.TabIndex = 721
        Me.TextBox192.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox193
        '
        Me.TextBox193.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox193.Enabled = False
        Me.TextBox193.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663270), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox193.ForeColor = System.Drawing.Color.Black
        Me.TextBox193.Location = New System.Drawing.Point(324, 701)
        Me.TextBox193.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox193.MaxLength = 20
        Me.TextBox193.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663314)
        Me.TextBox193.Size = New System.Drawing.Size(97, 17)
        Me.TextBox193.TabIndex = 720
        Me.TextBox193.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox194
        '
        Me.TextBox194.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox194.Enabled = False
        Me.TextBox194.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663338), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox194.ForeColor = System.Drawing.Color.Black
        Me.TextBox194.Location = New System.Drawing.Point(324, 718)
        Me.TextBox194.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox194.MaxLength = 20
        Me.TextBox194.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663382)
        Me.TextBox194.Size = New System.Drawing.Size(97, 17)
        Me.TextBox194.TabIndex = 719
        Me.TextBox194.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox195
        '
        Me.TextBox195.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox195.Enabled = False
        Me.TextBox195.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663406), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox195.ForeColor = System.Drawing.Color.Black
        Me.TextBox195.Location = New System.Drawing.Point(324, 735)
        Me.TextBox195.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox195.MaxLength = 20
        Me.TextBox195.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663450)
        Me.TextBox195.Size = New System.Drawing.Size(97, 17)
        Me.TextBox195.TabIndex = 718
        Me.TextBox195.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox196
        '
        Me.TextBox196.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox196.Enabled = False
        Me.TextBox196.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663474), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox196.ForeColor = System.Drawing.Color.Black
        Me.TextBox196.Location = New System.Drawing.Point(324, 752)
        Me.TextBox196.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox196.MaxLength = 20
        Me.TextBox196.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663518)
        Me.TextBox196.Size = New System.Drawing.Size(97, 17)
        Me.TextBox196.TabIndex = 717
        Me.TextBox196.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox197
        '
        Me.TextBox197.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox197.Enabled = False
        Me.TextBox197.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663542), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox197.ForeColor = System.Drawing.Color.Black
        Me.TextBox197.Location = New System.Drawing.Point(324, 769)
        Me.TextBox197.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox197.MaxLength = 20
        Me.TextBox197.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663586)
        Me.TextBox197.Size = New System.Drawing.Size(97, 17)
        Me.TextBox197.TabIndex = 716
        Me.TextBox197.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox168
        '
        Me.TextBox168.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox168.Enabled = False
        Me.TextBox168.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663610), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox168.ForeColor = System.Drawing.Color.Black
        Me.TextBox168.Location = New System.Drawing.Point(191, 531)
        Me.TextBox168.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox168.MaxLength = 20
        Me.TextBox168.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663654)
        Me.TextBox168.Size = New System.Drawing.Size(111, 17)
        Me.TextBox168.TabIndex = 715
        Me.TextBox168.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox169
        '
        Me.TextBox169.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox169.Enabled = False
        Me.TextBox169.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663678), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox169.ForeColor = System.Drawing.Color.Black
        Me.TextBox169.Location = New System.Drawing.Point(191, 548)
        Me.TextBox169.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox169.MaxLength = 20
        Me.TextBox169.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663722)
        Me.TextBox169.Size = New System.Drawing.Size(111, 17)
        Me.TextBox169.TabIndex = 714
        Me.TextBox169.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox170
        '
        Me.TextBox170.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox170.Enabled = False
        Me.TextBox170.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663746), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox170.ForeColor = System.Drawing.Color.Black
        Me.TextBox170.Location = New System.Drawing.Point(191, 565)
        Me.TextBox170.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox170.MaxLength = 20
        Me.TextBox170.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663790)
        Me.TextBox170.Size = New System.Drawing.Size(111, 17)
        Me.TextBox170.TabIndex = 713
        Me.TextBox170.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox171
        '
        Me.TextBox171.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox171.Enabled = False
        Me.TextBox171.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663814), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox171.ForeColor = System.Drawing.Color.Black
        Me.TextBox171.Location = New System.Drawing.Point(191, 582)
        Me.TextBox171.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox171.MaxLength = 20
        Me.TextBox171.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663858)
        Me.TextBox171.Size = New System.Drawing.Size(111, 17)
        Me.TextBox171.TabIndex = 712
        Me.TextBox171.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox172
        '
        Me.TextBox172.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox172.Enabled = False
        Me.TextBox172.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663882), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox172.ForeColor = System.Drawing.Color.Black
        Me.TextBox172.Location = New System.Drawing.Point(191, 599)
        Me.TextBox172.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox172.MaxLength = 20
        Me.TextBox172.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663926)
        Me.TextBox172.Size = New System.Drawing.Size(111, 17)
        Me.TextBox172.TabIndex = 711
        Me.TextBox172.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox173
        '
        Me.TextBox173.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox173.Enabled = False
        Me.TextBox173.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663950), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox173.ForeColor = System.Drawing.Color.Black
        Me.TextBox173.Location = New System.Drawing.Point(191, 616)
        Me.TextBox173.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox173.MaxLength = 20
        Me.TextBox173.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(663994)
        Me.TextBox173.Size = New System.Drawing.Size(111, 17)
        Me.TextBox173.TabIndex = 710
        Me.TextBox173.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox174
        '
        Me.TextBox174.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox174.Enabled = False
        Me.TextBox174.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664018), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox174.ForeColor = System.Drawing.Color.Black
        Me.TextBox174.Location = New System.Drawing.Point(191, 633)
        Me.TextBox174.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox174.MaxLength = 20
        Me.TextBox174.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664062)
        Me.TextBox174.Size = New System.Drawing.Size(111, 17)
        Me.TextBox174.TabIndex = 709
        Me.TextBox174.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox175
        '
        Me.TextBox175.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox175.Enabled = False
        Me.TextBox175.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664086), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox175.ForeColor = System.Drawing.Color.Black
        Me.TextBox175.Location = New System.Drawing.Point(191, 650)
        Me.TextBox175.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox175.MaxLength = 20
        Me.TextBox175.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664130)
        Me.TextBox175.Size = New System.Drawing.Size(111, 17)
        Me.TextBox175.TabIndex = 708
        Me.TextBox175.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox176
        '
        Me.TextBox176.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox176.Enabled = False
        Me.TextBox176.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664154), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox176.ForeColor = System.Drawing.Color.Black
        Me.TextBox176.Location = New System.Drawing.Point(191, 667)
        Me.TextBox176.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox176.MaxLength = 20
        Me.TextBox176.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664198)
        Me.TextBox176.Size = New System.Drawing.Size(111, 17)
        Me.TextBox176.TabIndex = 707
        Me.TextBox176.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox177
        '
        Me.TextBox177.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox177.Enabled = False
        Me.TextBox177.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664222), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox177.ForeColor = System.Drawing.Color.Black
        Me.TextBox177.Location = New System.Drawing.Point(191, 684)
        Me.TextBox177.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox177.MaxLength = 20
        Me.TextBox177.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664266)
        Me.TextBox177.Size = New System.Drawing.Size(111, 17)
        Me.TextBox177.TabIndex = 706
        Me.TextBox177.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox178
        '
        Me.TextBox178.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox178.Enabled = False
        Me.TextBox178.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(664290), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox178.ForeColor = System.Drawing.Color.Black

    End Sub

End Class
