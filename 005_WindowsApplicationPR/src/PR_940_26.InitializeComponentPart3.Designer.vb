Partial Class PR_940_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Panel3.Controls.Add(Me.TextBox95)
        Me.Panel3.Controls.Add(Me.TextBox94)
        Me.Panel3.Controls.Add(Me.TextBox93)
        Me.Panel3.Controls.Add(Me.TextBox92)
        Me.Panel3.Controls.Add(Me.TextBox91)
        Me.Panel3.Controls.Add(Me.TextBox90)
        Me.Panel3.Controls.Add(Me.TextBox89)
        Me.Panel3.Controls.Add(Me.TextBox88)
        Me.Panel3.Controls.Add(Me.TextBox87)
        Me.Panel3.Controls.Add(Me.TextBox86)
        Me.Panel3.Controls.Add(Me.TextBox85)
        Me.Panel3.Controls.Add(Me.TextBox84)
        Me.Panel3.Controls.Add(Me.TextBox83)
        Me.Panel3.Controls.Add(Me.TextBox82)
        Me.Panel3.Controls.Add(Me.TextBox81)
        Me.Panel3.Controls.Add(Me.TextBox80)
        Me.Panel3.Controls.Add(Me.TextBox79)
        Me.Panel3.Controls.Add(Me.TextBox78)
        Me.Panel3.Controls.Add(Me.TextBox77)
        Me.Panel3.Controls.Add(Me.TextBox59)
        Me.Panel3.Controls.Add(Me.TextBox60)
        Me.Panel3.Controls.Add(Me.TextBox61)
        Me.Panel3.Controls.Add(Me.TextBox62)
        Me.Panel3.Controls.Add(Me.TextBox63)
        Me.Panel3.Controls.Add(Me.TextBox64)
        Me.Panel3.Controls.Add(Me.TextBox65)
        Me.Panel3.Controls.Add(Me.TextBox66)
        Me.Panel3.Controls.Add(Me.TextBox68)
        Me.Panel3.Controls.Add(Me.TextBox67)
        Me.Panel3.Controls.Add(Me.C1PictureBox3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = Global.StringResources.StringDecoder.GetString(482594)
        Me.Panel3.Size = New System.Drawing.Size(854, 654)
        Me.Panel3.TabIndex = 0
        '
        'TextBox247
        '
        Me.TextBox247.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox247.Enabled = False
        Me.TextBox247.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(482610), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox247.ForeColor = System.Drawing.Color.Black
        Me.TextBox247.Location = New System.Drawing.Point(616, 494)
        Me.TextBox247.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox247.MaxLength = 1
        Me.TextBox247.Name = Global.StringResources.StringDecoder.GetString(482654)
        Me.TextBox247.Size = New System.Drawing.Size(43, 21)
        Me.TextBox247.TabIndex = 574
        Me.TextBox247.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox246
        '
        Me.TextBox246.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox246.Enabled = False
        Me.TextBox246.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(482678), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox246.ForeColor = System.Drawing.Color.Black
        Me.TextBox246.Location = New System.Drawing.Point(244, 419)
        Me.TextBox246.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox246.MaxLength = 1
        Me.TextBox246.Name = Global.StringResources.StringDecoder.GetString(482722)
        Me.TextBox246.Size = New System.Drawing.Size(43, 21)
        Me.TextBox246.TabIndex = 573
        Me.TextBox246.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox236
        '
        Me.TextBox236.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox236.Enabled = False
        Me.TextBox236.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(482746), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox236.ForeColor = System.Drawing.Color.Black
        Me.TextBox236.Location = New System.Drawing.Point(632, 1004)
        Me.TextBox236.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox236.MaxLength = 20
        Me.TextBox236.Name = Global.StringResources.StringDecoder.GetString(482790)
        Me.TextBox236.Size = New System.Drawing.Size(153, 21)
        Me.TextBox236.TabIndex = 572
        Me.TextBox236.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox235
        '
        Me.TextBox235.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox235.Enabled = False
        Me.TextBox235.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(482814), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox235.ForeColor = System.Drawing.Color.Black
        Me.TextBox235.Location = New System.Drawing.Point(667, 944)
        Me.TextBox235.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox235.MaxLength = 20
        Me.TextBox235.Name = Global.StringResources.StringDecoder.GetString(482858)
        Me.TextBox235.Size = New System.Drawing.Size(118, 21)
        Me.TextBox235.TabIndex = 571
        Me.TextBox235.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox234
        '
        Me.TextBox234.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox234.Enabled = False
        Me.TextBox234.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(482882), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox234.ForeColor = System.Drawing.Color.Black
        Me.TextBox234.Location = New System.Drawing.Point(667, 919)
        Me.TextBox234.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox234.MaxLength = 20
        Me.TextBox234.Name = Global.StringResources.StringDecoder.GetString(482926)
        Me.TextBox234.Size = New System.Drawing.Size(118, 21)
        Me.TextBox234.TabIndex = 570
        Me.TextBox234.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox233
        '
        Me.TextBox233.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox233.Enabled = False
        Me.TextBox233.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(482950), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox233.ForeColor = System.Drawing.Color.Black
        Me.TextBox233.Location = New System.Drawing.Point(667, 894)
        Me.TextBox233.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox233.MaxLength = 20
        Me.TextBox233.Name = Global.StringResources.StringDecoder.GetString(482994)
        Me.TextBox233.Size = New System.Drawing.Size(118, 21)
        Me.TextBox233.TabIndex = 569
        Me.TextBox233.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox232
        '
        Me.TextBox232.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox232.Enabled = False
        Me.TextBox232.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483018), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox232.ForeColor = System.Drawing.Color.Black
        Me.TextBox232.Location = New System.Drawing.Point(667, 869)
        Me.TextBox232.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox232.MaxLength = 20
        Me.TextBox232.Name = Global.StringResources.StringDecoder.GetString(483062)
        Me.TextBox232.Size = New System.Drawing.Size(118, 21)
        Me.TextBox232.TabIndex = 568
        Me.TextBox232.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox231
        '
        Me.TextBox231.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox231.Enabled = False
        Me.TextBox231.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483086), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox231.ForeColor = System.Drawing.Color.Black
        Me.TextBox231.Location = New System.Drawing.Point(667, 844)
        Me.TextBox231.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox231.MaxLength = 20
        Me.TextBox231.Name = Global.StringResources.StringDecoder.GetString(483130)
        Me.TextBox231.Size = New System.Drawing.Size(118, 21)
        Me.TextBox231.TabIndex = 567
        Me.TextBox231.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox230
        '
        Me.TextBox230.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox230.Enabled = False
        Me.TextBox230.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483154), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox230.ForeColor = System.Drawing.Color.Black
        Me.TextBox230.Location = New System.Drawing.Point(667, 819)
        Me.TextBox230.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox230.MaxLength = 20
        Me.TextBox230.Name = Global.StringResources.StringDecoder.GetString(483198)
        Me.TextBox230.Size = New System.Drawing.Size(118, 21)
        Me.TextBox230.TabIndex = 566
        Me.TextBox230.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox229
        '
        Me.TextBox229.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox229.Enabled = False
        Me.TextBox229.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483222), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox229.ForeColor = System.Drawing.Color.Black
        Me.TextBox229.Location = New System.Drawing.Point(667, 794)
        Me.TextBox229.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox229.MaxLength = 20
        Me.TextBox229.Name = Global.StringResources.StringDecoder.GetString(483266)
        Me.TextBox229.Size = New System.Drawing.Size(118, 21)
        Me.TextBox229.TabIndex = 565
        Me.TextBox229.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox228
        '
        Me.TextBox228.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox228.Enabled = False
        Me.TextBox228.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483290), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox228.ForeColor = System.Drawing.Color.Black
        Me.TextBox228.Location = New System.Drawing.Point(667, 769)
        Me.TextBox228.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox228.MaxLength = 20
        Me.TextBox228.Name = Global.StringResources.StringDecoder.GetString(483334)
        Me.TextBox228.Size = New System.Drawing.Size(118, 21)
        Me.TextBox228.TabIndex = 564
        Me.TextBox228.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox227
        '
        Me.TextBox227.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox227.Enabled = False
        Me.TextBox227.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483358), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox227.ForeColor = System.Drawing.Color.Black
        Me.TextBox227.Location = New System.Drawing.Point(667, 744)
        Me.TextBox227.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox227.MaxLength = 20
        Me.TextBox227.Name = Global.StringResources.StringDecoder.GetString(483402)
        Me.TextBox227.Size = New System.Drawing.Size(118, 21)
        Me.TextBox227.TabIndex = 563
        Me.TextBox227.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox226
        '
        Me.TextBox226.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox226.Enabled = False
        Me.TextBox226.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483426), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox226.ForeColor = System.Drawing.Color.Black
        Me.TextBox226.Location = New System.Drawing.Point(667, 719)
        Me.TextBox226.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox226.MaxLength = 20
        Me.TextBox226.Name = Global.StringResources.StringDecoder.GetString(483470)
        Me.TextBox226.Size = New System.Drawing.Size(118, 21)
        Me.TextBox226.TabIndex = 562
        Me.TextBox226.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox225
        '
        Me.TextBox225.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox225.Enabled = False
        Me.TextBox225.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483494), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox225.ForeColor = System.Drawing.Color.Black
        Me.TextBox225.Location = New System.Drawing.Point(667, 694)
        Me.TextBox225.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox225.MaxLength = 20
        Me.TextBox225.Name = Global.StringResources.StringDecoder.GetString(483538)
        Me.TextBox225.Size = New System.Drawing.Size(118, 21)
        Me.TextBox225.TabIndex = 561
        Me.TextBox225.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox224
        '
        Me.TextBox224.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox224.Enabled = False
        Me.TextBox224.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483562), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox224.ForeColor = System.Drawing.Color.Black
        Me.TextBox224.Location = New System.Drawing.Point(667, 669)
        Me.TextBox224.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox224.MaxLength = 20
        Me.TextBox224.Name = Global.StringResources.StringDecoder.GetString(483606)
        Me.TextBox224.Size = New System.Drawing.Size(118, 21)
        Me.TextBox224.TabIndex = 560
        Me.TextBox224.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox223
        '
        Me.TextBox223.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox223.Enabled = False
        Me.TextBox223.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483630), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox223.ForeColor = System.Drawing.Color.Black
        Me.TextBox223.Location = New System.Drawing.Point(667, 644)
        Me.TextBox223.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox223.MaxLength = 20
        Me.TextBox223.Name = Global.StringResources.StringDecoder.GetString(483674)
        Me.TextBox223.Size = New System.Drawing.Size(118, 21)
        Me.TextBox223.TabIndex = 559
        Me.TextBox223.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox222
        '
        Me.TextBox222.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox222.Enabled = False
        Me.TextBox222.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483698), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox222.ForeColor = System.Drawing.Color.Black
        Me.TextBox222.Location = New System.Drawing.Point(667, 619)
        Me.TextBox222.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox222.MaxLength = 20
        Me.TextBox222.Name = Global.StringResources.StringDecoder.GetString(483742)
        Me.TextBox222.Size = New System.Drawing.Size(118, 21)
        Me.TextBox222.TabIndex = 558
        Me.TextBox222.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox221
        '
        Me.TextBox221.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox221.Enabled = False
        Me.TextBox221.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483766), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox221.ForeColor = System.Drawing.Color.Black
        Me.TextBox221.Location = New System.Drawing.Point(667, 594)
        Me.TextBox221.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox221.MaxLength = 20
        Me.TextBox221.Name = Global.StringResources.StringDecoder.GetString(483810)
        Me.TextBox221.Size = New System.Drawing.Size(118, 21)
        Me.TextBox221.TabIndex = 557
        Me.TextBox221.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox220
        '
        Me.TextBox220.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox220.Enabled = False
        Me.TextBox220.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483834), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox220.ForeColor = System.Drawing.Color.Black
        Me.TextBox220.Location = New System.Drawing.Point(667, 569)
        Me.TextBox220.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox220.MaxLength = 20
        Me.TextBox220.Name = Global.StringResources.StringDecoder.GetString(483878)
        Me.TextBox220.Size = New System.Drawing.Size(118, 21)
        Me.TextBox220.TabIndex = 556
        Me.TextBox220.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox219
        '
        Me.TextBox219.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox219.Enabled = False
        Me.TextBox219.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483902), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox219.ForeColor = System.Drawing.Color.Black
        Me.TextBox219.Location = New System.Drawing.Point(667, 544)
        Me.TextBox219.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox219.MaxLength = 20
        Me.TextBox219.Name = Global.StringResources.StringDecoder.GetString(483946)
        Me.TextBox219.Size = New System.Drawing.Size(118, 21)
        Me.TextBox219.TabIndex = 555
        Me.TextBox219.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox218
        '
        Me.TextBox218.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox218.Enabled = False
        Me.TextBox218.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(483970), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox218.ForeColor = System.Drawing.Color.Black
        Me.TextBox218.Location = New System.Drawing.Point(667, 519)
        Me.TextBox218.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox218.MaxLength = 20
        Me.TextBox218.Name = Global.StringResources.StringDecoder.GetString(484014)
        Me.TextBox218.Size = New System.Drawing.Size(118, 21)
        Me.TextBox218.TabIndex = 554
        Me.TextBox218.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox217
        '
        Me.TextBox217.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox217.Enabled = False
        Me.TextBox217.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484038), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox217.ForeColor = System.Drawing.Color.Black
        Me.TextBox217.Location = New System.Drawing.Point(667, 494)
        Me.TextBox217.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox217.MaxLength = 20
        Me.TextBox217.Name = Global.StringResources.StringDecoder.GetString(484082)
        Me.TextBox217.Size = New System.Drawing.Size(118, 21)
        Me.TextBox217.TabIndex = 553
        Me.TextBox217.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox216
        '
        Me.TextBox216.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox216.Enabled = False
        Me.TextBox216.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484106), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox216.ForeColor = System.Drawing.Color.Black
        Me.TextBox216.Location = New System.Drawing.Point(667, 469)
        Me.TextBox216.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox216.MaxLength = 20
        Me.TextBox216.Name = Global.StringResources.StringDecoder.GetString(484150)
        Me.TextBox216.Size = New System.Drawing.Size(118, 21)
        Me.TextBox216.TabIndex = 552
        Me.TextBox216.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox215
        '
        Me.TextBox215.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox215.Enabled = False
        Me.TextBox215.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484174), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox215.ForeColor = System.Drawing.Color.Black
        Me.TextBox215.Location = New System.Drawing.Point(667, 444)
        Me.TextBox215.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox215.MaxLength = 20
        Me.TextBox215.Name = Global.StringResources.StringDecoder.GetString(484218)
        Me.TextBox215.Size = New System.Drawing.Size(118, 21)
        Me.TextBox215.TabIndex = 551
        Me.TextBox215.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox214
        '
        Me.TextBox214.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox214.Enabled = False
        Me.TextBox214.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484242), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox214.ForeColor = System.Drawing.Color.Black
        Me.TextBox214.Location = New System.Drawing.Point(667, 419)
        Me.TextBox214.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox214.MaxLength = 20
        Me.TextBox214.Name = Global.StringResources.StringDecoder.GetString(484286)
        Me.TextBox214.Size = New System.Drawing.Size(118, 21)
        Me.TextBox214.TabIndex = 550
        Me.TextBox214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox213
        '
        Me.TextBox213.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox213.Enabled = False
        Me.TextBox213.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484310), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox213.ForeColor = System.Drawing.Color.Black
        Me.TextBox213.Location = New System.Drawing.Point(667, 394)
        Me.TextBox213.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox213.MaxLength = 20
        Me.TextBox213.Name = Global.StringResources.StringDecoder.GetString(484354)
        Me.TextBox213.Size = New System.Drawing.Size(118, 21)
        Me.TextBox213.TabIndex = 549
        Me.TextBox213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox212
        '
        Me.TextBox212.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox212.Enabled = False
        Me.TextBox212.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484378), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox212.ForeColor = System.Drawing.Color.Black
        Me.TextBox212.Location = New System.Drawing.Point(667, 369)
        Me.TextBox212.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox212.MaxLength = 20
        Me.TextBox212.Name = Global.StringResources.StringDecoder.GetString(484422)
        Me.TextBox212.Size = New System.Drawing.Size(118, 21)
        Me.TextBox212.TabIndex = 548
        Me.TextBox212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox211
        '
        Me.TextBox211.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox211.Enabled = False
        Me.TextBox211.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484446), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox211.ForeColor = System.Drawing.Color.Black
        Me.TextBox211.Location = New System.Drawing.Point(667, 344)
        Me.TextBox211.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox211.MaxLength = 20
        Me.TextBox211.Name = Global.StringResources.StringDecoder.GetString(484490)
        Me.TextBox211.Size = New System.Drawing.Size(118, 21)
        Me.TextBox211.TabIndex = 547
        Me.TextBox211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox210
        '
        Me.TextBox210.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox210.Enabled = False
        Me.TextBox210.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484514), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox210.ForeColor = System.Drawing.Color.Black
        Me.TextBox210.Location = New System.Drawing.Point(667, 319)
        Me.TextBox210.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox210.MaxLength = 20
        Me.TextBox210.Name = Global.StringResources.StringDecoder.GetString(484558)
        Me.TextBox210.Size = New System.Drawing.Size(118, 21)
        Me.TextBox210.TabIndex = 546
        Me.TextBox210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox209
        '
        Me.TextBox209.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox209.Enabled = False
        Me.TextBox209.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484582), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox209.ForeColor = System.Drawing.Color.Black
        Me.TextBox209.Location = New System.Drawing.Point(300, 969)
        Me.TextBox209.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox209.MaxLength = 20
        Me.TextBox209.Name = Global.StringResources.StringDecoder.GetString(484626)
        Me.TextBox209.Size = New System.Drawing.Size(109, 21)
        Me.TextBox209.TabIndex = 545
        Me.TextBox209.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox208
        '
        Me.TextBox208.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox208.Enabled = False
        Me.TextBox208.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484650), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox208.ForeColor = System.Drawing.Color.Black
        Me.TextBox208.Location = New System.Drawing.Point(300, 944)
        Me.TextBox208.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox208.MaxLength = 20
        Me.TextBox208.Name = Global.StringResources.StringDecoder.GetString(484694)
        Me.TextBox208.Size = New System.Drawing.Size(109, 21)
        Me.TextBox208.TabIndex = 544
        Me.TextBox208.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox207
        '
        Me.TextBox207.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox207.Enabled = False
        Me.TextBox207.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484718), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox207.ForeColor = System.Drawing.Color.Black
        Me.TextBox207.Location = New System.Drawing.Point(300, 919)
        Me.TextBox207.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox207.MaxLength = 20
        Me.TextBox207.Name = Global.StringResources.StringDecoder.GetString(484762)
        Me.TextBox207.Size = New System.Drawing.Size(109, 21)
        Me.TextBox207.TabIndex = 543
        Me.TextBox207.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox206
        '
        Me.TextBox206.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox206.Enabled = False
        Me.TextBox206.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484786), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox206.ForeColor = System.Drawing.Color.Black
        Me.TextBox206.Location = New System.Drawing.Point(300, 894)
        Me.TextBox206.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox206.MaxLength = 20
        Me.TextBox206.Name = Global.StringResources.StringDecoder.GetString(484830)
        Me.TextBox206.Size = New System.Drawing.Size(109, 21)
        Me.TextBox206.TabIndex = 542
        Me.TextBox206.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox205
        '
        Me.TextBox205.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox205.Enabled = False
        Me.TextBox205.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484854), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox205.ForeColor = System.Drawing.Color.Black
        Me.TextBox205.Location = New System.Drawing.Point(300, 869)
        Me.TextBox205.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox205.MaxLength = 20
        Me.TextBox205.Name = Global.StringResources.StringDecoder.GetString(484898)
        Me.TextBox205.Size = New System.Drawing.Size(109, 21)
        Me.TextBox205.TabIndex = 541
        Me.TextBox205.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox204
        '
        Me.TextBox204.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox204.Enabled = False
        Me.TextBox204.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484922), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox204.ForeColor = System.Drawing.Color.Black
        Me.TextBox204.Location = New System.Drawing.Point(300, 844)
        Me.TextBox204.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox204.MaxLength = 20
        Me.TextBox204.Name = Global.StringResources.StringDecoder.GetString(484966)
        Me.TextBox204.Size = New System.Drawing.Size(109, 21)
        Me.TextBox204.TabIndex = 540
        Me.TextBox204.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox203
        '
        Me.TextBox203.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox203.Enabled = False
        Me.TextBox203.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(484990), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox203.ForeColor = System.Drawing.Color.Black
        Me.TextBox203.Location = New System.Drawing.Point(300, 819)
        Me.TextBox203.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox203.MaxLength = 20
        Me.TextBox203.Name = Global.StringResources.StringDecoder.GetString(485034)
        Me.TextBox203.Size = New System.Drawing.Size(109, 21)
        Me.TextBox203.TabIndex = 539
        Me.TextBox203.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox202
        '
        Me.TextBox202.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox202.Enabled = False
        Me.TextBox202.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485058), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox202.ForeColor = System.Drawing.Color.Black
        Me.TextBox202.Location = New System.Drawing.Point(300, 794)
        Me.TextBox202.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox202.MaxLength = 20
        Me.TextBox202.Name = Global.StringResources.StringDecoder.GetString(485102)
        Me.TextBox202.Size = New System.Drawing.Size(109, 21)
        Me.TextBox202.TabIndex = 538
        Me.TextBox202.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox201
        '
        Me.TextBox201.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox201.Enabled = False
        Me.TextBox201.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485126), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox201.ForeColor = System.Drawing.Color.Black
        Me.TextBox201.Location = New System.Drawing.Point(300, 769)
        Me.TextBox201.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox201.MaxLength = 20
        Me.TextBox201.Name = Global.StringResources.StringDecoder.GetString(485170)
        Me.TextBox201.Size = New System.Drawing.Size(109, 21)
        Me.TextBox201.TabIndex = 537
        Me.TextBox201.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox200
        '
        Me.TextBox200.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox200.Enabled = False
        Me.TextBox200.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485194), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox200.ForeColor = System.Drawing.Color.Black
        Me.TextBox200.Location = New System.Drawing.Point(300, 744)
        Me.TextBox200.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox200.MaxLength = 20
        Me.TextBox200.Name = Global.StringResources.StringDecoder.GetString(485238)
        Me.TextBox200.Size = New System.Drawing.Size(109, 21)
        Me.TextBox200.TabIndex = 536
        Me.TextBox200.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox199
        '
        Me.TextBox199.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox199.Enabled = False
        Me.TextBox199.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485262), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox199.ForeColor = System.Drawing.Color.Black
        Me.TextBox199.Location = New System.Drawing.Point(300, 719)
        Me.TextBox199.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox199.MaxLength = 20
        Me.TextBox199.Name = Global.StringResources.StringDecoder.GetString(485306)
        Me.TextBox199.Size = New System.Drawing.Size(109, 21)
        Me.TextBox199.TabIndex = 535
        Me.TextBox199.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox198
        '
        Me.TextBox198.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox198.Enabled = False
        Me.TextBox198.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485330), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox198.ForeColor = System.Drawing.Color.Black
        Me.TextBox198.Location = New System.Drawing.Point(300, 694)
        Me.TextBox198.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox198.MaxLength = 20
        Me.TextBox198.Name = Global.StringResources.StringDecoder.GetString(485374)
        Me.TextBox198.Size = New System.Drawing.Size(109, 21)
        Me.TextBox198.TabIndex = 534
        Me.TextBox198.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox197
        '
        Me.TextBox197.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox197.Enabled = False
        Me.TextBox197.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485398), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox197.ForeColor = System.Drawing.Color.Black
        Me.TextBox197.Location = New System.Drawing.Point(300, 669)
        Me.TextBox197.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox197.MaxLength = 20
        Me.TextBox197.Name = Global.StringResources.StringDecoder.GetString(485442)
        Me.TextBox197.Size = New System.Drawing.Size(109, 21)
        Me.TextBox197.TabIndex = 533
        Me.TextBox197.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox196
        '
        Me.TextBox196.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox196.Enabled = False
        Me.TextBox196.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485466), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox196.ForeColor = System.Drawing.Color.Black
        Me.TextBox196.Location = New System.Drawing.Point(300, 644)
        Me.TextBox196.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox196.MaxLength = 20
        Me.TextBox196.Name = Global.StringResources.StringDecoder.GetString(485510)
        Me.TextBox196.Size = New System.Drawing.Size(109, 21)
        Me.TextBox196.TabIndex = 532
        Me.TextBox196.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox195
        '
        Me.TextBox195.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox195.Enabled = False
        Me.TextBox195.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485534), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox195.ForeColor = System.Drawing.Color.Black
        Me.TextBox195.Location = New System.Drawing.Point(300, 619)
        Me.TextBox195.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox195.MaxLength = 20
        Me.TextBox195.Name = Global.StringResources.StringDecoder.GetString(485578)
        Me.TextBox195.Size = New System.Drawing.Size(109, 21)
        Me.TextBox195.TabIndex = 531
        Me.TextBox195.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox194
        '
        Me.TextBox194.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox194.Enabled = False
        Me.TextBox194.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485602), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox194.ForeColor = System.Drawing.Color.Black
        Me.TextBox194.Location = New System.Drawing.Point(300, 594)
        Me.TextBox194.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox194.MaxLength = 20
        Me.TextBox194.Name = Global.StringResources.StringDecoder.GetString(485646)
        Me.TextBox194.Size = New System.Drawing.Size(109, 21)
        Me.TextBox194.TabIndex = 530
        Me.TextBox194.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox193
        '
        Me.TextBox193.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox193.Enabled = False
        Me.TextBox193.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485670), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox193.ForeColor = System.Drawing.Color.Black
        Me.TextBox193.Location = New System.Drawing.Point(300, 569)
        Me.TextBox193.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox193.MaxLength = 20
        Me.TextBox193.Name = Global.StringResources.StringDecoder.GetString(485714)
        Me.TextBox193.Size = New System.Drawing.Size(109, 21)
        Me.TextBox193.TabIndex = 529
        Me.TextBox193.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox192
        '
        Me.TextBox192.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox192.Enabled = False
        Me.TextBox192.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485738), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox192.ForeColor = System.Drawing.Color.Black
        Me.TextBox192.Location = New System.Drawing.Point(300, 544)
        Me.TextBox192.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox192.MaxLength = 20
        Me.TextBox192.Name = Global.StringResources.StringDecoder.GetString(485782)
        Me.TextBox192.Size = New System.Drawing.Size(109, 21)
        Me.TextBox192.TabIndex = 528
        Me.TextBox192.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox191
        '
        Me.TextBox191.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox191.Enabled = False
        Me.TextBox191.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485806), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox191.ForeColor = System.Drawing.Color.Black
        Me.TextBox191.Location = New System.Drawing.Point(300, 519)
        Me.TextBox191.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox191.MaxLength = 20
        Me.TextBox191.Name = Global.StringResources.StringDecoder.GetString(485850)
        Me.TextBox191.Size = New System.Drawing.Size(109, 21)
        Me.TextBox191.TabIndex = 527
        Me.TextBox191.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox190
        '
        Me.TextBox190.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox190.Enabled = False
        Me.TextBox190.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485874), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox190.ForeColor = System.Drawing.Color.Black
        Me.TextBox190.Location = New System.Drawing.Point(300, 494)
        Me.TextBox190.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox190.MaxLength = 20
        Me.TextBox190.Name = Global.StringResources.StringDecoder.GetString(485918)
        Me.TextBox190.Size = New System.Drawing.Size(109, 21)
        Me.TextBox190.TabIndex = 526
        Me.TextBox190.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox189
        '
        Me.TextBox189.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox189.Enabled = False
        Me.TextBox189.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(485942), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox189.ForeColor = System.Drawing.Color.Black
        Me.TextBox189.Location = New System.Drawing.Point(300, 469)
        Me.TextBox189.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox189.MaxLength = 20
        Me.TextBox189.Name = Global.StringResources.StringDecoder.GetString(485986)
        Me.TextBox189.Size = New System.Drawing.Size(109, 21)
        Me.TextBox189.TabIndex = 525
        Me.TextBox189.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox188
        '
        Me.TextBox188.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox188.Enabled = False
        Me.TextBox188.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(486010), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox188.ForeColor = System.Drawing.Color.Black
        Me.TextBox188.Location = New System.Drawing.Point(300, 444)
        Me.TextBox188.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox188.MaxLength = 20
        Me.TextBox188.Name = Global.StringResources.StringDecoder.GetString(486054)
        Me.TextBox188.Size = New System.Drawing.Size(109, 21)
        Me.TextBox188.TabIndex = 524
        Me.TextBox188.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox187
        '
        Me.TextBox187.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox187.Enabled = False
        Me.TextBox187.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(486078), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox187.ForeColor = System.Drawing.Color.Black
        Me.TextBox187.Location = New System.Drawing.Point(300, 419)
        Me.TextBox187.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox187.MaxLength = 20
        Me.TextBox187.Name = Global.StringResources.StringDecoder.GetString(486122)
        Me.TextBox187.Size = New System.Drawing.Size(109, 21)
        Me.TextBox187.TabIndex = 523
        Me.TextBox187.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox186
        '
        Me.TextBox186.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox186.Enabled = False
        Me.TextBox186.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(486146), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox186.ForeColor = System.Drawing.Color.Black
        Me.TextBox186.Location = New System.Drawing.Point(300, 394)
        Me.TextBox186.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox186.MaxLength = 20
        Me.TextBox186.Name = Global.StringResources.StringDecoder.GetString(486190)
        Me.TextBox186.Size = New System.Drawing.Size(109, 21)
        Me.TextBox186.TabIndex = 522
        Me.TextBox186.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox185
        '
        Me.TextBox185.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox185.Enabled = False
        Me.TextBox185.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(486214), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox185.ForeColor = System.Drawing.Color.Black
        Me.TextBox185.Location = New System.Drawing.Point(300, 369)
        Me.TextBox185.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox185.MaxLength = 20
        Me.TextBox185.Name = Global.StringResources.StringDecoder.GetString(486258)
        Me.TextBox185.Size = New System.Drawing.Size(109, 21)
        Me.TextBox185.TabIndex = 521
        Me.TextBox185.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox184
        '
        Me.TextBox184.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox184.Enabled = False
        Me.TextBox184.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(486282), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox184.ForeColor = System.Drawing.Color.Black
        Me.TextBox184.Location = New System.Drawing.Point(300, 344)
        Me.TextBox184.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox184.MaxLength = 20
        Me.TextBox184.Name = Global.StringResources.StringDecoder.GetString(486326)
        Me.TextBox184.Size = New System.Drawing.Size(109, 21)
        Me.TextBox184.TabIndex = 520
        Me.TextBox184.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox183
        '
        Me.TextBox183.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox183.Enabled = False
        Me.TextBox183.Font = New System.Drawing.Font(Global.StringResources.StringDecoder.GetString(486350), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox183.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
