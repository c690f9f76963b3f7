Partial Class PR_940_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.TextBox225.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418672), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox225.ForeColor = System.Drawing.Color.Black
        Me.TextBox225.Location = New System.Drawing.Point(681, 694)
        Me.TextBox225.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox225.MaxLength = 20
        Me.TextBox225.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418716)
        Me.TextBox225.Size = New System.Drawing.Size(118, 21)
        Me.TextBox225.TabIndex = 561
        Me.TextBox225.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox224
        '
        Me.TextBox224.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox224.Enabled = False
        Me.TextBox224.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418740), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox224.ForeColor = System.Drawing.Color.Black
        Me.TextBox224.Location = New System.Drawing.Point(681, 669)
        Me.TextBox224.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox224.MaxLength = 20
        Me.TextBox224.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418784)
        Me.TextBox224.Size = New System.Drawing.Size(118, 21)
        Me.TextBox224.TabIndex = 560
        Me.TextBox224.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox223
        '
        Me.TextBox223.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox223.Enabled = False
        Me.TextBox223.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418808), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox223.ForeColor = System.Drawing.Color.Black
        Me.TextBox223.Location = New System.Drawing.Point(681, 644)
        Me.TextBox223.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox223.MaxLength = 20
        Me.TextBox223.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418852)
        Me.TextBox223.Size = New System.Drawing.Size(118, 21)
        Me.TextBox223.TabIndex = 559
        Me.TextBox223.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox222
        '
        Me.TextBox222.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox222.Enabled = False
        Me.TextBox222.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418876), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox222.ForeColor = System.Drawing.Color.Black
        Me.TextBox222.Location = New System.Drawing.Point(681, 619)
        Me.TextBox222.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox222.MaxLength = 20
        Me.TextBox222.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418920)
        Me.TextBox222.Size = New System.Drawing.Size(118, 21)
        Me.TextBox222.TabIndex = 558
        Me.TextBox222.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox221
        '
        Me.TextBox221.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox221.Enabled = False
        Me.TextBox221.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418944), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox221.ForeColor = System.Drawing.Color.Black
        Me.TextBox221.Location = New System.Drawing.Point(681, 594)
        Me.TextBox221.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox221.MaxLength = 20
        Me.TextBox221.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(418988)
        Me.TextBox221.Size = New System.Drawing.Size(118, 21)
        Me.TextBox221.TabIndex = 557
        Me.TextBox221.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox220
        '
        Me.TextBox220.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox220.Enabled = False
        Me.TextBox220.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419012), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox220.ForeColor = System.Drawing.Color.Black
        Me.TextBox220.Location = New System.Drawing.Point(681, 569)
        Me.TextBox220.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox220.MaxLength = 20
        Me.TextBox220.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419056)
        Me.TextBox220.Size = New System.Drawing.Size(118, 21)
        Me.TextBox220.TabIndex = 556
        Me.TextBox220.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox219
        '
        Me.TextBox219.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox219.Enabled = False
        Me.TextBox219.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419080), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox219.ForeColor = System.Drawing.Color.Black
        Me.TextBox219.Location = New System.Drawing.Point(681, 544)
        Me.TextBox219.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox219.MaxLength = 20
        Me.TextBox219.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419124)
        Me.TextBox219.Size = New System.Drawing.Size(118, 21)
        Me.TextBox219.TabIndex = 555
        Me.TextBox219.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox218
        '
        Me.TextBox218.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox218.Enabled = False
        Me.TextBox218.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419148), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(681, 519)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419192)
        Me.TextBox218.Size = New System.Drawing.Size(118, 21)
        Me.TextBox218.TabIndex = 554
        Me.TextBox218.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox217
        '
        Me.TextBox217.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419216), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(681, 494)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419260)
        Me.TextBox217.Size = New System.Drawing.Size(118, 21)
        Me.TextBox217.TabIndex = 553
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox216
        '
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox216.Enabled = False
        Me.TextBox216.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419284), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(681, 469)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419328)
        Me.TextBox216.Size = New System.Drawing.Size(118, 21)
        Me.TextBox216.TabIndex = 552
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox215
        '
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox215.Enabled = False
        Me.TextBox215.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419352), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(681, 444)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419396)
        Me.TextBox215.Size = New System.Drawing.Size(118, 21)
        Me.TextBox215.TabIndex = 551
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox214
        '
        Me.TextBox214.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox214.Enabled = False
        Me.TextBox214.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419420), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(681, 419)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419464)
        Me.TextBox214.Size = New System.Drawing.Size(118, 21)
        Me.TextBox214.TabIndex = 550
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox213
        '
        Me.TextBox213.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox213.Enabled = False
        Me.TextBox213.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419488), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox213.ForeColor = System.Drawing.Color.Black
        Me.TextBox213.Location = New System.Drawing.Point(681, 394)
        Me.TextBox213.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox213.MaxLength = 20
        Me.TextBox213.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419532)
        Me.TextBox213.Size = New System.Drawing.Size(118, 21)
        Me.TextBox213.TabIndex = 549
        Me.TextBox213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox212
        '
        Me.TextBox212.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox212.Enabled = False
        Me.TextBox212.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419556), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox212.ForeColor = System.Drawing.Color.Black
        Me.TextBox212.Location = New System.Drawing.Point(681, 369)
        Me.TextBox212.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox212.MaxLength = 20
        Me.TextBox212.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419600)
        Me.TextBox212.Size = New System.Drawing.Size(118, 21)
        Me.TextBox212.TabIndex = 548
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox211
        '
        Me.TextBox211.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox211.Enabled = False
        Me.TextBox211.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419624), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox211.ForeColor = System.Drawing.Color.Black
        Me.TextBox211.Location = New System.Drawing.Point(681, 344)
        Me.TextBox211.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox211.MaxLength = 20
        Me.TextBox211.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419668)
        Me.TextBox211.Size = New System.Drawing.Size(118, 21)
        Me.TextBox211.TabIndex = 547
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox210
        '
        Me.TextBox210.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox210.Enabled = False
        Me.TextBox210.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419692), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox210.ForeColor = System.Drawing.Color.Black
        Me.TextBox210.Location = New System.Drawing.Point(681, 319)
        Me.TextBox210.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox210.MaxLength = 20
        Me.TextBox210.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419736)
        Me.TextBox210.Size = New System.Drawing.Size(118, 21)
        Me.TextBox210.TabIndex = 546
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox209
        '
        Me.TextBox209.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox209.Enabled = False
        Me.TextBox209.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419760), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox209.ForeColor = System.Drawing.Color.Black
        Me.TextBox209.Location = New System.Drawing.Point(300, 969)
        Me.TextBox209.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox209.MaxLength = 20
        Me.TextBox209.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419804)
        Me.TextBox209.Size = New System.Drawing.Size(118, 21)
        Me.TextBox209.TabIndex = 545
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox208
        '
        Me.TextBox208.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox208.Enabled = False
        Me.TextBox208.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419828), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox208.ForeColor = System.Drawing.Color.Black
        Me.TextBox208.Location = New System.Drawing.Point(300, 944)
        Me.TextBox208.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox208.MaxLength = 20
        Me.TextBox208.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419872)
        Me.TextBox208.Size = New System.Drawing.Size(118, 21)
        Me.TextBox208.TabIndex = 544
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox207
        '
        Me.TextBox207.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox207.Enabled = False
        Me.TextBox207.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419896), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox207.ForeColor = System.Drawing.Color.Black
        Me.TextBox207.Location = New System.Drawing.Point(300, 919)
        Me.TextBox207.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox207.MaxLength = 20
        Me.TextBox207.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419940)
        Me.TextBox207.Size = New System.Drawing.Size(118, 21)
        Me.TextBox207.TabIndex = 543
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox206
        '
        Me.TextBox206.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox206.Enabled = False
        Me.TextBox206.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(419964), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox206.ForeColor = System.Drawing.Color.Black
        Me.TextBox206.Location = New System.Drawing.Point(300, 894)
        Me.TextBox206.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox206.MaxLength = 20
        Me.TextBox206.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420008)
        Me.TextBox206.Size = New System.Drawing.Size(118, 21)
        Me.TextBox206.TabIndex = 542
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox205
        '
        Me.TextBox205.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox205.Enabled = False
        Me.TextBox205.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420032), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox205.ForeColor = System.Drawing.Color.Black
        Me.TextBox205.Location = New System.Drawing.Point(300, 869)
        Me.TextBox205.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox205.MaxLength = 20
        Me.TextBox205.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420076)
        Me.TextBox205.Size = New System.Drawing.Size(118, 21)
        Me.TextBox205.TabIndex = 541
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox204
        '
        Me.TextBox204.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox204.Enabled = False
        Me.TextBox204.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420100), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox204.ForeColor = System.Drawing.Color.Black
        Me.TextBox204.Location = New System.Drawing.Point(300, 844)
        Me.TextBox204.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox204.MaxLength = 20
        Me.TextBox204.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420144)
        Me.TextBox204.Size = New System.Drawing.Size(118, 21)
        Me.TextBox204.TabIndex = 540
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox203
        '
        Me.TextBox203.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox203.Enabled = False
        Me.TextBox203.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420168), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(300, 819)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox203.MaxLength = 20
        Me.TextBox203.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420212)
        Me.TextBox203.Size = New System.Drawing.Size(118, 21)
        Me.TextBox203.TabIndex = 539
        Me.TextBox203.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox202
        '
        Me.TextBox202.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox202.Enabled = False
        Me.TextBox202.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420236), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(300, 794)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox202.MaxLength = 20
        Me.TextBox202.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420280)
        Me.TextBox202.Size = New System.Drawing.Size(118, 21)
        Me.TextBox202.TabIndex = 538
        Me.TextBox202.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox201
        '
        Me.TextBox201.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox201.Enabled = False
        Me.TextBox201.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420304), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(300, 769)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox201.MaxLength = 20
        Me.TextBox201.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420348)
        Me.TextBox201.Size = New System.Drawing.Size(118, 21)
        Me.TextBox201.TabIndex = 537
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox200
        '
        Me.TextBox200.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox200.Enabled = False
        Me.TextBox200.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420372), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(300, 744)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox200.MaxLength = 20
        Me.TextBox200.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420416)
        Me.TextBox200.Size = New System.Drawing.Size(118, 21)
        Me.TextBox200.TabIndex = 536
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox199
        '
        Me.TextBox199.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox199.Enabled = False
        Me.TextBox199.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420440), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(300, 719)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox199.MaxLength = 20
        Me.TextBox199.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420484)
        Me.TextBox199.Size = New System.Drawing.Size(118, 21)
        Me.TextBox199.TabIndex = 535
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox198
        '
        Me.TextBox198.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox198.Enabled = False
        Me.TextBox198.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420508), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(300, 694)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox198.MaxLength = 20
        Me.TextBox198.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420552)
        Me.TextBox198.Size = New System.Drawing.Size(118, 21)
        Me.TextBox198.TabIndex = 534
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox197
        '
        Me.TextBox197.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox197.Enabled = False
        Me.TextBox197.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420576), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox197.ForeColor = System.Drawing.Color.Black
        Me.TextBox197.Location = New System.Drawing.Point(300, 669)
        Me.TextBox197.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox197.MaxLength = 20
        Me.TextBox197.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420620)
        Me.TextBox197.Size = New System.Drawing.Size(118, 21)
        Me.TextBox197.TabIndex = 533
        Me.TextBox197.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox196
        '
        Me.TextBox196.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox196.Enabled = False
        Me.TextBox196.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420644), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox196.ForeColor = System.Drawing.Color.Black
        Me.TextBox196.Location = New System.Drawing.Point(300, 644)
        Me.TextBox196.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox196.MaxLength = 20
        Me.TextBox196.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420688)
        Me.TextBox196.Size = New System.Drawing.Size(118, 21)
        Me.TextBox196.TabIndex = 532
        Me.TextBox196.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox195
        '
        Me.TextBox195.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox195.Enabled = False
        Me.TextBox195.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420712), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox195.ForeColor = System.Drawing.Color.Black
        Me.TextBox195.Location = New System.Drawing.Point(300, 619)
        Me.TextBox195.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox195.MaxLength = 20
        Me.TextBox195.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420756)
        Me.TextBox195.Size = New System.Drawing.Size(118, 21)
        Me.TextBox195.TabIndex = 531
        Me.TextBox195.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox194
        '
        Me.TextBox194.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox194.Enabled = False
        Me.TextBox194.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420780), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox194.ForeColor = System.Drawing.Color.Black
        Me.TextBox194.Location = New System.Drawing.Point(300, 594)
        Me.TextBox194.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox194.MaxLength = 20
        Me.TextBox194.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420824)
        Me.TextBox194.Size = New System.Drawing.Size(118, 21)
        Me.TextBox194.TabIndex = 530
        Me.TextBox194.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox193
        '
        Me.TextBox193.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox193.Enabled = False
        Me.TextBox193.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420848), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox193.ForeColor = System.Drawing.Color.Black
        Me.TextBox193.Location = New System.Drawing.Point(300, 569)
        Me.TextBox193.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox193.MaxLength = 20
        Me.TextBox193.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420892)
        Me.TextBox193.Size = New System.Drawing.Size(118, 21)
        Me.TextBox193.TabIndex = 529
        Me.TextBox193.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox192
        '
        Me.TextBox192.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox192.Enabled = False
        Me.TextBox192.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420916), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox192.ForeColor = System.Drawing.Color.Black
        Me.TextBox192.Location = New System.Drawing.Point(300, 544)
        Me.TextBox192.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox192.MaxLength = 20
        Me.TextBox192.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420960)
        Me.TextBox192.Size = New System.Drawing.Size(118, 21)
        Me.TextBox192.TabIndex = 528
        Me.TextBox192.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox191
        '
        Me.TextBox191.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox191.Enabled = False
        Me.TextBox191.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(420984), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox191.ForeColor = System.Drawing.Color.Black
        Me.TextBox191.Location = New System.Drawing.Point(300, 519)
        Me.TextBox191.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox191.MaxLength = 20
        Me.TextBox191.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421028)
        Me.TextBox191.Size = New System.Drawing.Size(118, 21)
        Me.TextBox191.TabIndex = 527
        Me.TextBox191.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox190
        '
        Me.TextBox190.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox190.Enabled = False
        Me.TextBox190.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421052), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox190.ForeColor = System.Drawing.Color.Black
        Me.TextBox190.Location = New System.Drawing.Point(300, 494)
        Me.TextBox190.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox190.MaxLength = 20
        Me.TextBox190.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421096)
        Me.TextBox190.Size = New System.Drawing.Size(118, 21)
        Me.TextBox190.TabIndex = 526
        Me.TextBox190.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox189
        '
        Me.TextBox189.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox189.Enabled = False
        Me.TextBox189.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421120), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox189.ForeColor = System.Drawing.Color.Black
        Me.TextBox189.Location = New System.Drawing.Point(300, 469)
        Me.TextBox189.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox189.MaxLength = 20
        Me.TextBox189.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421164)
        Me.TextBox189.Size = New System.Drawing.Size(118, 21)
        Me.TextBox189.TabIndex = 525
        Me.TextBox189.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox188
        '
        Me.TextBox188.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox188.Enabled = False
        Me.TextBox188.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421188), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox188.ForeColor = System.Drawing.Color.Black
        Me.TextBox188.Location = New System.Drawing.Point(300, 444)
        Me.TextBox188.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox188.MaxLength = 20
        Me.TextBox188.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421232)
        Me.TextBox188.Size = New System.Drawing.Size(118, 21)
        Me.TextBox188.TabIndex = 524
        Me.TextBox188.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox187
        '
        Me.TextBox187.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox187.Enabled = False
        Me.TextBox187.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421256), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox187.ForeColor = System.Drawing.Color.Black
        Me.TextBox187.Location = New System.Drawing.Point(300, 419)
        Me.TextBox187.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox187.MaxLength = 20
        Me.TextBox187.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421300)
        Me.TextBox187.Size = New System.Drawing.Size(118, 21)
        Me.TextBox187.TabIndex = 523
        Me.TextBox187.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox186
        '
        Me.TextBox186.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox186.Enabled = False
        Me.TextBox186.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421324), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox186.ForeColor = System.Drawing.Color.Black
        Me.TextBox186.Location = New System.Drawing.Point(300, 394)
        Me.TextBox186.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox186.MaxLength = 20
        Me.TextBox186.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421368)
        Me.TextBox186.Size = New System.Drawing.Size(118, 21)
        Me.TextBox186.TabIndex = 522
        Me.TextBox186.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox185
        '
        Me.TextBox185.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox185.Enabled = False
        Me.TextBox185.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421392), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox185.ForeColor = System.Drawing.Color.Black
        Me.TextBox185.Location = New System.Drawing.Point(300, 369)
        Me.TextBox185.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox185.MaxLength = 20
        Me.TextBox185.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421436)
        Me.TextBox185.Size = New System.Drawing.Size(118, 21)
        Me.TextBox185.TabIndex = 521
        Me.TextBox185.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox184
        '
        Me.TextBox184.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox184.Enabled = False
        Me.TextBox184.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421460), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox184.ForeColor = System.Drawing.Color.Black
        Me.TextBox184.Location = New System.Drawing.Point(300, 344)
        Me.TextBox184.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox184.MaxLength = 20
        Me.TextBox184.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421504)
        Me.TextBox184.Size = New System.Drawing.Size(118, 21)
        Me.TextBox184.TabIndex = 520
        Me.TextBox184.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox183
        '
        Me.TextBox183.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox183.Enabled = False
        Me.TextBox183.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421528), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox183.ForeColor = System.Drawing.Color.Black
        Me.TextBox183.Location = New System.Drawing.Point(300, 319)
        Me.TextBox183.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox183.MaxLength = 20
        Me.TextBox183.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421572)
        Me.TextBox183.Size = New System.Drawing.Size(118, 21)
        Me.TextBox183.TabIndex = 519
        Me.TextBox183.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox182
        '
        Me.TextBox182.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox182.Enabled = False
        Me.TextBox182.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421596), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox182.ForeColor = System.Drawing.Color.Black
        Me.TextBox182.Location = New System.Drawing.Point(481, 944)
        Me.TextBox182.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox182.MaxLength = 20
        Me.TextBox182.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421640)
        Me.TextBox182.Size = New System.Drawing.Size(139, 21)
        Me.TextBox182.TabIndex = 518
        Me.TextBox182.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox181
        '
        Me.TextBox181.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox181.Enabled = False
        Me.TextBox181.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421664), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox181.ForeColor = System.Drawing.Color.Black
        Me.TextBox181.Location = New System.Drawing.Point(481, 919)
        Me.TextBox181.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox181.MaxLength = 20
        Me.TextBox181.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421708)
        Me.TextBox181.Size = New System.Drawing.Size(139, 21)
        Me.TextBox181.TabIndex = 517
        Me.TextBox181.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox180
        '
        Me.TextBox180.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox180.Enabled = False
        Me.TextBox180.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421732), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox180.ForeColor = System.Drawing.Color.Black
        Me.TextBox180.Location = New System.Drawing.Point(481, 894)
        Me.TextBox180.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox180.MaxLength = 20
        Me.TextBox180.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421776)
        Me.TextBox180.Size = New System.Drawing.Size(139, 21)
        Me.TextBox180.TabIndex = 516
        Me.TextBox180.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox179
        '
        Me.TextBox179.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox179.Enabled = False
        Me.TextBox179.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421800), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox179.ForeColor = System.Drawing.Color.Black
        Me.TextBox179.Location = New System.Drawing.Point(481, 869)
        Me.TextBox179.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox179.MaxLength = 20
        Me.TextBox179.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421844)
        Me.TextBox179.Size = New System.Drawing.Size(139, 21)
        Me.TextBox179.TabIndex = 515
        Me.TextBox179.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox178
        '
        Me.TextBox178.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox178.Enabled = False
        Me.TextBox178.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421868), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox178.ForeColor = System.Drawing.Color.Black
        Me.TextBox178.Location = New System.Drawing.Point(481, 844)
        Me.TextBox178.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox178.MaxLength = 20
        Me.TextBox178.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421912)
        Me.TextBox178.Size = New System.Drawing.Size(139, 21)
        Me.TextBox178.TabIndex = 514
        Me.TextBox178.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox177
        '
        Me.TextBox177.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox177.Enabled = False
        Me.TextBox177.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421936), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox177.ForeColor = System.Drawing.Color.Black
        Me.TextBox177.Location = New System.Drawing.Point(481, 819)
        Me.TextBox177.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox177.MaxLength = 20
        Me.TextBox177.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(421980)
        Me.TextBox177.Size = New System.Drawing.Size(139, 21)
        Me.TextBox177.TabIndex = 513
        Me.TextBox177.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox176
        '
        Me.TextBox176.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox176.Enabled = False
        Me.TextBox176.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422004), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox176.ForeColor = System.Drawing.Color.Black
        Me.TextBox176.Location = New System.Drawing.Point(481, 794)
        Me.TextBox176.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox176.MaxLength = 20
        Me.TextBox176.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422048)
        Me.TextBox176.Size = New System.Drawing.Size(139, 21)
        Me.TextBox176.TabIndex = 512
        Me.TextBox176.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox175
        '
        Me.TextBox175.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox175.Enabled = False
        Me.TextBox175.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422072), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox175.ForeColor = System.Drawing.Color.Black
        Me.TextBox175.Location = New System.Drawing.Point(481, 769)
        Me.TextBox175.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox175.MaxLength = 20
        Me.TextBox175.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422116)
        Me.TextBox175.Size = New System.Drawing.Size(139, 21)
        Me.TextBox175.TabIndex = 511
        Me.TextBox175.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox174
        '
        Me.TextBox174.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox174.Enabled = False
        Me.TextBox174.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422140), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox174.ForeColor = System.Drawing.Color.Black
        Me.TextBox174.Location = New System.Drawing.Point(481, 744)
        Me.TextBox174.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox174.MaxLength = 20
        Me.TextBox174.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422184)
        Me.TextBox174.Size = New System.Drawing.Size(139, 21)
        Me.TextBox174.TabIndex = 510
        Me.TextBox174.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox173
        '
        Me.TextBox173.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox173.Enabled = False
        Me.TextBox173.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422208), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox173.ForeColor = System.Drawing.Color.Black
        Me.TextBox173.Location = New System.Drawing.Point(481, 719)
        Me.TextBox173.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox173.MaxLength = 20
        Me.TextBox173.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422252)
        Me.TextBox173.Size = New System.Drawing.Size(139, 21)
        Me.TextBox173.TabIndex = 509
        Me.TextBox173.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox172
        '
        Me.TextBox172.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox172.Enabled = False
        Me.TextBox172.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422276), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox172.ForeColor = System.Drawing.Color.Black
        Me.TextBox172.Location = New System.Drawing.Point(481, 694)
        Me.TextBox172.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox172.MaxLength = 20
        Me.TextBox172.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422320)
        Me.TextBox172.Size = New System.Drawing.Size(139, 21)
        Me.TextBox172.TabIndex = 508
        Me.TextBox172.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox171
        '
        Me.TextBox171.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox171.Enabled = False
        Me.TextBox171.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422344), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox171.ForeColor = System.Drawing.Color.Black
        Me.TextBox171.Location = New System.Drawing.Point(481, 669)
        Me.TextBox171.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox171.MaxLength = 20
        Me.TextBox171.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422388)
        Me.TextBox171.Size = New System.Drawing.Size(139, 21)
        Me.TextBox171.TabIndex = 507
        Me.TextBox171.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox170
        '
        Me.TextBox170.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox170.Enabled = False
        Me.TextBox170.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422412), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox170.ForeColor = System.Drawing.Color.Black
        Me.TextBox170.Location = New System.Drawing.Point(481, 644)
        Me.TextBox170.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox170.MaxLength = 20
        Me.TextBox170.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422456)
        Me.TextBox170.Size = New System.Drawing.Size(139, 21)
        Me.TextBox170.TabIndex = 506
        Me.TextBox170.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox169
        '
        Me.TextBox169.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox169.Enabled = False
        Me.TextBox169.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422480), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox169.ForeColor = System.Drawing.Color.Black
        Me.TextBox169.Location = New System.Drawing.Point(481, 619)
        Me.TextBox169.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox169.MaxLength = 20
        Me.TextBox169.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422524)
        Me.TextBox169.Size = New System.Drawing.Size(139, 21)
        Me.TextBox169.TabIndex = 505
        Me.TextBox169.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox168
        '
        Me.TextBox168.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox168.Enabled = False
        Me.TextBox168.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422548), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox168.ForeColor = System.Drawing.Color.Black
        Me.TextBox168.Location = New System.Drawing.Point(481, 594)
        Me.TextBox168.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox168.MaxLength = 20
        Me.TextBox168.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(422592)
        Me.TextBox168.Size = New System.Drawing.Size(139, 21)
        Me.TextBox168.TabIndex = 504
        Me.TextBox168.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox167
        '
        Me.TextBox167.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox167.Enabled = False

    End Sub

End Class
