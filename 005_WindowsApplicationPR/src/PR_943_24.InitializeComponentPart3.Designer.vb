Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Windows Form 設計工具所需的程序
    'Windows Form 設計工具會使用它來修改表單。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.TextBox433.Enabled = False
        Me.TextBox433.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728366), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox433.ForeColor = System.Drawing.Color.Black
        Me.TextBox433.Location = New System.Drawing.Point(695, 805)
        Me.TextBox433.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox433.MaxLength = 20
        Me.TextBox433.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728410)
        Me.TextBox433.Size = New System.Drawing.Size(111, 17)
        Me.TextBox433.TabIndex = 782
        Me.TextBox433.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox432
        '
        Me.TextBox432.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox432.Enabled = False
        Me.TextBox432.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728434), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox432.ForeColor = System.Drawing.Color.Black
        Me.TextBox432.Location = New System.Drawing.Point(442, 805)
        Me.TextBox432.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox432.MaxLength = 20
        Me.TextBox432.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728478)
        Me.TextBox432.Size = New System.Drawing.Size(111, 17)
        Me.TextBox432.TabIndex = 781
        Me.TextBox432.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox431
        '
        Me.TextBox431.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox431.Enabled = False
        Me.TextBox431.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728502), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox431.ForeColor = System.Drawing.Color.Black
        Me.TextBox431.Location = New System.Drawing.Point(191, 805)
        Me.TextBox431.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox431.MaxLength = 20
        Me.TextBox431.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728546)
        Me.TextBox431.Size = New System.Drawing.Size(111, 17)
        Me.TextBox431.TabIndex = 780
        Me.TextBox431.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox430
        '
        Me.TextBox430.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox430.Enabled = False
        Me.TextBox430.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728570), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox430.ForeColor = System.Drawing.Color.Black
        Me.TextBox430.Location = New System.Drawing.Point(695, 490)
        Me.TextBox430.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox430.MaxLength = 20
        Me.TextBox430.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728614)
        Me.TextBox430.Size = New System.Drawing.Size(111, 17)
        Me.TextBox430.TabIndex = 779
        Me.TextBox430.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox429
        '
        Me.TextBox429.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox429.Enabled = False
        Me.TextBox429.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728638), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox429.ForeColor = System.Drawing.Color.Black
        Me.TextBox429.Location = New System.Drawing.Point(440, 490)
        Me.TextBox429.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox429.MaxLength = 20
        Me.TextBox429.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728682)
        Me.TextBox429.Size = New System.Drawing.Size(111, 17)
        Me.TextBox429.TabIndex = 778
        Me.TextBox429.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox428
        '
        Me.TextBox428.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox428.Enabled = False
        Me.TextBox428.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728706), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox428.ForeColor = System.Drawing.Color.Black
        Me.TextBox428.Location = New System.Drawing.Point(191, 490)
        Me.TextBox428.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox428.MaxLength = 20
        Me.TextBox428.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728750)
        Me.TextBox428.Size = New System.Drawing.Size(111, 17)
        Me.TextBox428.TabIndex = 777
        Me.TextBox428.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox229
        '
        Me.TextBox229.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox229.Enabled = False
        Me.TextBox229.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728774), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox229.ForeColor = System.Drawing.Color.Black
        Me.TextBox229.Location = New System.Drawing.Point(695, 531)
        Me.TextBox229.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox229.MaxLength = 20
        Me.TextBox229.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728818)
        Me.TextBox229.Size = New System.Drawing.Size(111, 17)
        Me.TextBox229.TabIndex = 776
        Me.TextBox229.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox230
        '
        Me.TextBox230.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox230.Enabled = False
        Me.TextBox230.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728842), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox230.ForeColor = System.Drawing.Color.Black
        Me.TextBox230.Location = New System.Drawing.Point(695, 548)
        Me.TextBox230.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox230.MaxLength = 20
        Me.TextBox230.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728886)
        Me.TextBox230.Size = New System.Drawing.Size(111, 17)
        Me.TextBox230.TabIndex = 775
        Me.TextBox230.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox231
        '
        Me.TextBox231.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox231.Enabled = False
        Me.TextBox231.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728910), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox231.ForeColor = System.Drawing.Color.Black
        Me.TextBox231.Location = New System.Drawing.Point(695, 565)
        Me.TextBox231.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox231.MaxLength = 20
        Me.TextBox231.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728954)
        Me.TextBox231.Size = New System.Drawing.Size(111, 17)
        Me.TextBox231.TabIndex = 774
        Me.TextBox231.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox232
        '
        Me.TextBox232.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox232.Enabled = False
        Me.TextBox232.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(728978), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox232.ForeColor = System.Drawing.Color.Black
        Me.TextBox232.Location = New System.Drawing.Point(695, 582)
        Me.TextBox232.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox232.MaxLength = 20
        Me.TextBox232.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729022)
        Me.TextBox232.Size = New System.Drawing.Size(111, 17)
        Me.TextBox232.TabIndex = 773
        Me.TextBox232.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox233
        '
        Me.TextBox233.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox233.Enabled = False
        Me.TextBox233.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729046), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox233.ForeColor = System.Drawing.Color.Black
        Me.TextBox233.Location = New System.Drawing.Point(695, 599)
        Me.TextBox233.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox233.MaxLength = 20
        Me.TextBox233.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729090)
        Me.TextBox233.Size = New System.Drawing.Size(111, 17)
        Me.TextBox233.TabIndex = 772
        Me.TextBox233.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox234
        '
        Me.TextBox234.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox234.Enabled = False
        Me.TextBox234.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729114), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox234.ForeColor = System.Drawing.Color.Black
        Me.TextBox234.Location = New System.Drawing.Point(695, 616)
        Me.TextBox234.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox234.MaxLength = 20
        Me.TextBox234.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729158)
        Me.TextBox234.Size = New System.Drawing.Size(111, 17)
        Me.TextBox234.TabIndex = 771
        Me.TextBox234.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox235
        '
        Me.TextBox235.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox235.Enabled = False
        Me.TextBox235.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729182), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox235.ForeColor = System.Drawing.Color.Black
        Me.TextBox235.Location = New System.Drawing.Point(695, 633)
        Me.TextBox235.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox235.MaxLength = 20
        Me.TextBox235.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729226)
        Me.TextBox235.Size = New System.Drawing.Size(111, 17)
        Me.TextBox235.TabIndex = 770
        Me.TextBox235.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox236
        '
        Me.TextBox236.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox236.Enabled = False
        Me.TextBox236.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729250), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox236.ForeColor = System.Drawing.Color.Black
        Me.TextBox236.Location = New System.Drawing.Point(695, 650)
        Me.TextBox236.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox236.MaxLength = 20
        Me.TextBox236.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729294)
        Me.TextBox236.Size = New System.Drawing.Size(111, 17)
        Me.TextBox236.TabIndex = 769
        Me.TextBox236.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox237
        '
        Me.TextBox237.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox237.Enabled = False
        Me.TextBox237.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729318), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox237.ForeColor = System.Drawing.Color.Black
        Me.TextBox237.Location = New System.Drawing.Point(695, 667)
        Me.TextBox237.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox237.MaxLength = 20
        Me.TextBox237.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729362)
        Me.TextBox237.Size = New System.Drawing.Size(111, 17)
        Me.TextBox237.TabIndex = 768
        Me.TextBox237.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox238
        '
        Me.TextBox238.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox238.Enabled = False
        Me.TextBox238.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729386), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox238.ForeColor = System.Drawing.Color.Black
        Me.TextBox238.Location = New System.Drawing.Point(695, 684)
        Me.TextBox238.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox238.MaxLength = 20
        Me.TextBox238.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729430)
        Me.TextBox238.Size = New System.Drawing.Size(111, 17)
        Me.TextBox238.TabIndex = 767
        Me.TextBox238.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox239
        '
        Me.TextBox239.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox239.Enabled = False
        Me.TextBox239.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729454), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox239.ForeColor = System.Drawing.Color.Black
        Me.TextBox239.Location = New System.Drawing.Point(695, 701)
        Me.TextBox239.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox239.MaxLength = 20
        Me.TextBox239.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729498)
        Me.TextBox239.Size = New System.Drawing.Size(111, 17)
        Me.TextBox239.TabIndex = 766
        Me.TextBox239.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox240
        '
        Me.TextBox240.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox240.Enabled = False
        Me.TextBox240.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729522), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox240.ForeColor = System.Drawing.Color.Black
        Me.TextBox240.Location = New System.Drawing.Point(695, 718)
        Me.TextBox240.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox240.MaxLength = 20
        Me.TextBox240.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729566)
        Me.TextBox240.Size = New System.Drawing.Size(111, 17)
        Me.TextBox240.TabIndex = 765
        Me.TextBox240.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox241
        '
        Me.TextBox241.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox241.Enabled = False
        Me.TextBox241.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729590), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox241.ForeColor = System.Drawing.Color.Black
        Me.TextBox241.Location = New System.Drawing.Point(695, 735)
        Me.TextBox241.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox241.MaxLength = 20
        Me.TextBox241.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729634)
        Me.TextBox241.Size = New System.Drawing.Size(111, 17)
        Me.TextBox241.TabIndex = 764
        Me.TextBox241.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox242
        '
        Me.TextBox242.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox242.Enabled = False
        Me.TextBox242.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729658), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox242.ForeColor = System.Drawing.Color.Black
        Me.TextBox242.Location = New System.Drawing.Point(695, 752)
        Me.TextBox242.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox242.MaxLength = 20
        Me.TextBox242.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729702)
        Me.TextBox242.Size = New System.Drawing.Size(111, 17)
        Me.TextBox242.TabIndex = 763
        Me.TextBox242.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox243
        '
        Me.TextBox243.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox243.Enabled = False
        Me.TextBox243.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729726), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox243.ForeColor = System.Drawing.Color.Black
        Me.TextBox243.Location = New System.Drawing.Point(695, 769)
        Me.TextBox243.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox243.MaxLength = 20
        Me.TextBox243.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729770)
        Me.TextBox243.Size = New System.Drawing.Size(111, 17)
        Me.TextBox243.TabIndex = 762
        Me.TextBox243.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox214
        '
        Me.TextBox214.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox214.Enabled = False
        Me.TextBox214.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729794), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(571, 531)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729838)
        Me.TextBox214.Size = New System.Drawing.Size(101, 17)
        Me.TextBox214.TabIndex = 761
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox215
        '
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox215.Enabled = False
        Me.TextBox215.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729862), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(571, 548)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729906)
        Me.TextBox215.Size = New System.Drawing.Size(101, 17)
        Me.TextBox215.TabIndex = 760
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox216
        '
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox216.Enabled = False
        Me.TextBox216.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729930), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(571, 565)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729974)
        Me.TextBox216.Size = New System.Drawing.Size(101, 17)
        Me.TextBox216.TabIndex = 759
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox217
        '
        Me.TextBox217.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(729998), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(571, 582)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730042)
        Me.TextBox217.Size = New System.Drawing.Size(101, 17)
        Me.TextBox217.TabIndex = 758
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox218
        '
        Me.TextBox218.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox218.Enabled = False
        Me.TextBox218.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730066), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(571, 599)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730110)
        Me.TextBox218.Size = New System.Drawing.Size(101, 17)
        Me.TextBox218.TabIndex = 757
        Me.TextBox218.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox219
        '
        Me.TextBox219.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox219.Enabled = False
        Me.TextBox219.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730134), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox219.ForeColor = System.Drawing.Color.Black
        Me.TextBox219.Location = New System.Drawing.Point(571, 616)
        Me.TextBox219.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox219.MaxLength = 20
        Me.TextBox219.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730178)
        Me.TextBox219.Size = New System.Drawing.Size(101, 17)
        Me.TextBox219.TabIndex = 756
        Me.TextBox219.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox220
        '
        Me.TextBox220.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox220.Enabled = False
        Me.TextBox220.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730202), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox220.ForeColor = System.Drawing.Color.Black
        Me.TextBox220.Location = New System.Drawing.Point(571, 633)
        Me.TextBox220.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox220.MaxLength = 20
        Me.TextBox220.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730246)
        Me.TextBox220.Size = New System.Drawing.Size(101, 17)
        Me.TextBox220.TabIndex = 755
        Me.TextBox220.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox221
        '
        Me.TextBox221.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox221.Enabled = False
        Me.TextBox221.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730270), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox221.ForeColor = System.Drawing.Color.Black
        Me.TextBox221.Location = New System.Drawing.Point(571, 650)
        Me.TextBox221.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox221.MaxLength = 20
        Me.TextBox221.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730314)
        Me.TextBox221.Size = New System.Drawing.Size(101, 17)
        Me.TextBox221.TabIndex = 754
        Me.TextBox221.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox222
        '
        Me.TextBox222.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox222.Enabled = False
        Me.TextBox222.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730338), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox222.ForeColor = System.Drawing.Color.Black
        Me.TextBox222.Location = New System.Drawing.Point(571, 667)
        Me.TextBox222.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox222.MaxLength = 20
        Me.TextBox222.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730382)
        Me.TextBox222.Size = New System.Drawing.Size(101, 17)
        Me.TextBox222.TabIndex = 753
        Me.TextBox222.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox223
        '
        Me.TextBox223.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox223.Enabled = False
        Me.TextBox223.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730406), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox223.ForeColor = System.Drawing.Color.Black
        Me.TextBox223.Location = New System.Drawing.Point(571, 684)
        Me.TextBox223.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox223.MaxLength = 20
        Me.TextBox223.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730450)
        Me.TextBox223.Size = New System.Drawing.Size(101, 17)
        Me.TextBox223.TabIndex = 752
        Me.TextBox223.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox224
        '
        Me.TextBox224.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox224.Enabled = False
        Me.TextBox224.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730474), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox224.ForeColor = System.Drawing.Color.Black
        Me.TextBox224.Location = New System.Drawing.Point(571, 701)
        Me.TextBox224.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox224.MaxLength = 20
        Me.TextBox224.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730518)
        Me.TextBox224.Size = New System.Drawing.Size(101, 17)
        Me.TextBox224.TabIndex = 751
        Me.TextBox224.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox225
        '
        Me.TextBox225.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox225.Enabled = False
        Me.TextBox225.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730542), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox225.ForeColor = System.Drawing.Color.Black
        Me.TextBox225.Location = New System.Drawing.Point(571, 718)
        Me.TextBox225.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox225.MaxLength = 20
        Me.TextBox225.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730586)
        Me.TextBox225.Size = New System.Drawing.Size(101, 17)
        Me.TextBox225.TabIndex = 750
        Me.TextBox225.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox226
        '
        Me.TextBox226.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox226.Enabled = False
        Me.TextBox226.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730610), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox226.ForeColor = System.Drawing.Color.Black
        Me.TextBox226.Location = New System.Drawing.Point(571, 735)
        Me.TextBox226.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox226.MaxLength = 20
        Me.TextBox226.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730654)
        Me.TextBox226.Size = New System.Drawing.Size(101, 17)
        Me.TextBox226.TabIndex = 749
        Me.TextBox226.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox227
        '
        Me.TextBox227.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox227.Enabled = False
        Me.TextBox227.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730678), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox227.ForeColor = System.Drawing.Color.Black
        Me.TextBox227.Location = New System.Drawing.Point(571, 752)
        Me.TextBox227.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox227.MaxLength = 20
        Me.TextBox227.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730722)
        Me.TextBox227.Size = New System.Drawing.Size(101, 17)
        Me.TextBox227.TabIndex = 748
        Me.TextBox227.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox228
        '
        Me.TextBox228.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox228.Enabled = False
        Me.TextBox228.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730746), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox228.ForeColor = System.Drawing.Color.Black
        Me.TextBox228.Location = New System.Drawing.Point(571, 769)
        Me.TextBox228.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox228.MaxLength = 20
        Me.TextBox228.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730790)
        Me.TextBox228.Size = New System.Drawing.Size(101, 17)
        Me.TextBox228.TabIndex = 747
        Me.TextBox228.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox198
        '
        Me.TextBox198.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox198.Enabled = False
        Me.TextBox198.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730814), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(442, 531)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox198.MaxLength = 20
        Me.TextBox198.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730858)
        Me.TextBox198.Size = New System.Drawing.Size(111, 17)
        Me.TextBox198.TabIndex = 746
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox199
        '
        Me.TextBox199.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox199.Enabled = False
        Me.TextBox199.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730882), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(442, 548)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox199.MaxLength = 20
        Me.TextBox199.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730926)
        Me.TextBox199.Size = New System.Drawing.Size(111, 17)
        Me.TextBox199.TabIndex = 745
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox200
        '
        Me.TextBox200.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox200.Enabled = False
        Me.TextBox200.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730950), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(442, 565)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox200.MaxLength = 20
        Me.TextBox200.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(730994)
        Me.TextBox200.Size = New System.Drawing.Size(111, 17)
        Me.TextBox200.TabIndex = 744
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox201
        '
        Me.TextBox201.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox201.Enabled = False
        Me.TextBox201.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731018), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(442, 582)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox201.MaxLength = 20
        Me.TextBox201.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731062)
        Me.TextBox201.Size = New System.Drawing.Size(111, 17)
        Me.TextBox201.TabIndex = 743
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox202
        '
        Me.TextBox202.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox202.Enabled = False
        Me.TextBox202.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731086), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(442, 599)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox202.MaxLength = 20
        Me.TextBox202.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731130)
        Me.TextBox202.Size = New System.Drawing.Size(111, 17)
        Me.TextBox202.TabIndex = 742
        Me.TextBox202.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox203
        '
        Me.TextBox203.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox203.Enabled = False
        Me.TextBox203.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731154), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(442, 616)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox203.MaxLength = 20
        Me.TextBox203.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731198)
        Me.TextBox203.Size = New System.Drawing.Size(111, 17)
        Me.TextBox203.TabIndex = 741
        Me.TextBox203.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox204
        '
        Me.TextBox204.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox204.Enabled = False
        Me.TextBox204.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731222), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox204.ForeColor = System.Drawing.Color.Black
        Me.TextBox204.Location = New System.Drawing.Point(442, 633)
        Me.TextBox204.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox204.MaxLength = 20
        Me.TextBox204.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731266)
        Me.TextBox204.Size = New System.Drawing.Size(111, 17)
        Me.TextBox204.TabIndex = 740
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox205
        '
        Me.TextBox205.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox205.Enabled = False
        Me.TextBox205.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731290), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox205.ForeColor = System.Drawing.Color.Black
        Me.TextBox205.Location = New System.Drawing.Point(442, 650)
        Me.TextBox205.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox205.MaxLength = 20
        Me.TextBox205.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731334)
        Me.TextBox205.Size = New System.Drawing.Size(111, 17)
        Me.TextBox205.TabIndex = 739
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox206
        '
        Me.TextBox206.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox206.Enabled = False
        Me.TextBox206.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731358), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox206.ForeColor = System.Drawing.Color.Black
        Me.TextBox206.Location = New System.Drawing.Point(442, 667)
        Me.TextBox206.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox206.MaxLength = 20
        Me.TextBox206.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731402)
        Me.TextBox206.Size = New System.Drawing.Size(111, 17)
        Me.TextBox206.TabIndex = 738
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox207
        '
        Me.TextBox207.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox207.Enabled = False
        Me.TextBox207.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731426), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox207.ForeColor = System.Drawing.Color.Black
        Me.TextBox207.Location = New System.Drawing.Point(442, 684)
        Me.TextBox207.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox207.MaxLength = 20
        Me.TextBox207.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731470)
        Me.TextBox207.Size = New System.Drawing.Size(111, 17)
        Me.TextBox207.TabIndex = 737
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox208
        '
        Me.TextBox208.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox208.Enabled = False
        Me.TextBox208.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731494), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox208.ForeColor = System.Drawing.Color.Black
        Me.TextBox208.Location = New System.Drawing.Point(442, 701)
        Me.TextBox208.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox208.MaxLength = 20
        Me.TextBox208.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731538)
        Me.TextBox208.Size = New System.Drawing.Size(111, 17)
        Me.TextBox208.TabIndex = 736
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox209
        '
        Me.TextBox209.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox209.Enabled = False
        Me.TextBox209.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731562), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox209.ForeColor = System.Drawing.Color.Black
        Me.TextBox209.Location = New System.Drawing.Point(442, 718)
        Me.TextBox209.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox209.MaxLength = 20
        Me.TextBox209.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731606)
        Me.TextBox209.Size = New System.Drawing.Size(111, 17)
        Me.TextBox209.TabIndex = 735
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox210
        '
        Me.TextBox210.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox210.Enabled = False
        Me.TextBox210.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731630), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox210.ForeColor = System.Drawing.Color.Black
        Me.TextBox210.Location = New System.Drawing.Point(442, 735)
        Me.TextBox210.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox210.MaxLength = 20
        Me.TextBox210.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731674)
        Me.TextBox210.Size = New System.Drawing.Size(111, 17)
        Me.TextBox210.TabIndex = 734
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox211
        '
        Me.TextBox211.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox211.Enabled = False
        Me.TextBox211.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731698), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox211.ForeColor = System.Drawing.Color.Black
        Me.TextBox211.Location = New System.Drawing.Point(442, 752)
        Me.TextBox211.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox211.MaxLength = 20
        Me.TextBox211.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731742)
        Me.TextBox211.Size = New System.Drawing.Size(111, 17)
        Me.TextBox211.TabIndex = 733
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox212
        '
        Me.TextBox212.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox212.Enabled = False
        Me.TextBox212.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731766), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox212.ForeColor = System.Drawing.Color.Black
        Me.TextBox212.Location = New System.Drawing.Point(442, 769)
        Me.TextBox212.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox212.MaxLength = 20
        Me.TextBox212.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731810)
        Me.TextBox212.Size = New System.Drawing.Size(111, 17)
        Me.TextBox212.TabIndex = 732
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox213
        '
        Me.TextBox213.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox213.Enabled = False
        Me.TextBox213.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731834), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox213.ForeColor = System.Drawing.Color.Black
        Me.TextBox213.Location = New System.Drawing.Point(442, 786)
        Me.TextBox213.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox213.MaxLength = 20
        Me.TextBox213.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731878)
        Me.TextBox213.Size = New System.Drawing.Size(111, 17)
        Me.TextBox213.TabIndex = 731
        Me.TextBox213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox183
        '
        Me.TextBox183.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox183.Enabled = False
        Me.TextBox183.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731902), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox183.ForeColor = System.Drawing.Color.Black
        Me.TextBox183.Location = New System.Drawing.Point(324, 531)
        Me.TextBox183.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox183.MaxLength = 20
        Me.TextBox183.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731946)
        Me.TextBox183.Size = New System.Drawing.Size(97, 17)
        Me.TextBox183.TabIndex = 730
        Me.TextBox183.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox184
        '
        Me.TextBox184.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox184.Enabled = False
        Me.TextBox184.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(731970), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox184.ForeColor = System.Drawing.Color.Black
        Me.TextBox184.Location = New System.Drawing.Point(324, 548)
        Me.TextBox184.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox184.MaxLength = 20
        Me.TextBox184.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732014)
        Me.TextBox184.Size = New System.Drawing.Size(97, 17)
        Me.TextBox184.TabIndex = 729
        Me.TextBox184.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox185
        '
        Me.TextBox185.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox185.Enabled = False
        Me.TextBox185.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732038), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox185.ForeColor = System.Drawing.Color.Black
        Me.TextBox185.Location = New System.Drawing.Point(324, 565)
        Me.TextBox185.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox185.MaxLength = 20
        Me.TextBox185.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732082)
        Me.TextBox185.Size = New System.Drawing.Size(97, 17)
        Me.TextBox185.TabIndex = 728
        Me.TextBox185.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox186
        '
        Me.TextBox186.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox186.Enabled = False
        Me.TextBox186.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732106), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox186.ForeColor = System.Drawing.Color.Black
        Me.TextBox186.Location = New System.Drawing.Point(324, 582)
        Me.TextBox186.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox186.MaxLength = 20
        Me.TextBox186.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732150)
        Me.TextBox186.Size = New System.Drawing.Size(97, 17)
        Me.TextBox186.TabIndex = 727
        Me.TextBox186.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox187
        '
        Me.TextBox187.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox187.Enabled = False
        Me.TextBox187.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732174), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox187.ForeColor = System.Drawing.Color.Black
        Me.TextBox187.Location = New System.Drawing.Point(324, 599)
        Me.TextBox187.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox187.MaxLength = 20
        Me.TextBox187.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732218)
        Me.TextBox187.Size = New System.Drawing.Size(97, 17)
        Me.TextBox187.TabIndex = 726
        Me.TextBox187.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox188
        '
        Me.TextBox188.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox188.Enabled = False
        Me.TextBox188.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732242), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox188.ForeColor = System.Drawing.Color.Black
        Me.TextBox188.Location = New System.Drawing.Point(324, 616)
        Me.TextBox188.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox188.MaxLength = 20
        Me.TextBox188.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732286)
        Me.TextBox188.Size = New System.Drawing.Size(97, 17)
        Me.TextBox188.TabIndex = 725
        Me.TextBox188.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox189
        '
        Me.TextBox189.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox189.Enabled = False
        Me.TextBox189.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(732310), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox189.ForeColor = System.Drawing.Color.Black
    End Sub
End Class
