Partial Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'C1PictureBox5
        '
        Me.C1PictureBox5.Size = New System.Drawing.Size(843, 1100)
        Me.C1PictureBox5.TabIndex = 6
        Me.C1PictureBox5.TabStop = False

        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.Panel6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636102)
        Me.TabPage6.Size = New System.Drawing.Size(860, 660)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636122)
        Me.TabPage6.UseVisualStyleBackColor = True

        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.Controls.Add(Me.TextBox440)
        Me.Panel6.Controls.Add(Me.TextBox439)
        Me.Panel6.Controls.Add(Me.TextBox438)
        Me.Panel6.Controls.Add(Me.TextBox437)
        Me.Panel6.Controls.Add(Me.TextBox436)
        Me.Panel6.Controls.Add(Me.TextBox435)
        Me.Panel6.Controls.Add(Me.TextBox434)
        Me.Panel6.Controls.Add(Me.TextBox397)
        Me.Panel6.Controls.Add(Me.TextBox413)
        Me.Panel6.Controls.Add(Me.TextBox414)
        Me.Panel6.Controls.Add(Me.TextBox415)
        Me.Panel6.Controls.Add(Me.TextBox416)
        Me.Panel6.Controls.Add(Me.TextBox417)
        Me.Panel6.Controls.Add(Me.TextBox418)
        Me.Panel6.Controls.Add(Me.TextBox419)
        Me.Panel6.Controls.Add(Me.TextBox420)
        Me.Panel6.Controls.Add(Me.TextBox421)
        Me.Panel6.Controls.Add(Me.TextBox422)
        Me.Panel6.Controls.Add(Me.TextBox423)
        Me.Panel6.Controls.Add(Me.TextBox424)
        Me.Panel6.Controls.Add(Me.TextBox425)
        Me.Panel6.Controls.Add(Me.TextBox426)
        Me.Panel6.Controls.Add(Me.TextBox427)
        Me.Panel6.Controls.Add(Me.TextBox398)
        Me.Panel6.Controls.Add(Me.TextBox399)
        Me.Panel6.Controls.Add(Me.TextBox400)
        Me.Panel6.Controls.Add(Me.TextBox401)
        Me.Panel6.Controls.Add(Me.TextBox402)
        Me.Panel6.Controls.Add(Me.TextBox403)
        Me.Panel6.Controls.Add(Me.TextBox404)
        Me.Panel6.Controls.Add(Me.TextBox405)
        Me.Panel6.Controls.Add(Me.TextBox406)
        Me.Panel6.Controls.Add(Me.TextBox407)
        Me.Panel6.Controls.Add(Me.TextBox408)
        Me.Panel6.Controls.Add(Me.TextBox409)
        Me.Panel6.Controls.Add(Me.TextBox410)
        Me.Panel6.Controls.Add(Me.TextBox411)
        Me.Panel6.Controls.Add(Me.TextBox412)
        Me.Panel6.Controls.Add(Me.TextBox382)
        Me.Panel6.Controls.Add(Me.TextBox383)
        Me.Panel6.Controls.Add(Me.TextBox384)
        Me.Panel6.Controls.Add(Me.TextBox385)
        Me.Panel6.Controls.Add(Me.TextBox386)
        Me.Panel6.Controls.Add(Me.TextBox387)
        Me.Panel6.Controls.Add(Me.TextBox388)
        Me.Panel6.Controls.Add(Me.TextBox389)
        Me.Panel6.Controls.Add(Me.TextBox390)
        Me.Panel6.Controls.Add(Me.TextBox391)
        Me.Panel6.Controls.Add(Me.TextBox392)
        Me.Panel6.Controls.Add(Me.TextBox393)
        Me.Panel6.Controls.Add(Me.TextBox394)
        Me.Panel6.Controls.Add(Me.TextBox395)
        Me.Panel6.Controls.Add(Me.TextBox396)
        Me.Panel6.Controls.Add(Me.TextBox367)
        Me.Panel6.Controls.Add(Me.TextBox368)
        Me.Panel6.Controls.Add(Me.TextBox369)
        Me.Panel6.Controls.Add(Me.TextBox370)
        Me.Panel6.Controls.Add(Me.TextBox371)
        Me.Panel6.Controls.Add(Me.TextBox372)
        Me.Panel6.Controls.Add(Me.TextBox373)
        Me.Panel6.Controls.Add(Me.TextBox374)
        Me.Panel6.Controls.Add(Me.TextBox375)
        Me.Panel6.Controls.Add(Me.TextBox376)
        Me.Panel6.Controls.Add(Me.TextBox377)
        Me.Panel6.Controls.Add(Me.TextBox378)
        Me.Panel6.Controls.Add(Me.TextBox379)
        Me.Panel6.Controls.Add(Me.TextBox380)
        Me.Panel6.Controls.Add(Me.TextBox381)
        Me.Panel6.Controls.Add(Me.TextBox351)
        Me.Panel6.Controls.Add(Me.TextBox352)
        Me.Panel6.Controls.Add(Me.TextBox353)
        Me.Panel6.Controls.Add(Me.TextBox354)
        Me.Panel6.Controls.Add(Me.TextBox355)
        Me.Panel6.Controls.Add(Me.TextBox356)
        Me.Panel6.Controls.Add(Me.TextBox357)
        Me.Panel6.Controls.Add(Me.TextBox358)
        Me.Panel6.Controls.Add(Me.TextBox359)
        Me.Panel6.Controls.Add(Me.TextBox360)
        Me.Panel6.Controls.Add(Me.TextBox361)
        Me.Panel6.Controls.Add(Me.TextBox362)
        Me.Panel6.Controls.Add(Me.TextBox363)
        Me.Panel6.Controls.Add(Me.TextBox364)
        Me.Panel6.Controls.Add(Me.TextBox365)
        Me.Panel6.Controls.Add(Me.TextBox366)
        Me.Panel6.Controls.Add(Me.TextBox336)
        Me.Panel6.Controls.Add(Me.TextBox337)
        Me.Panel6.Controls.Add(Me.TextBox338)
        Me.Panel6.Controls.Add(Me.TextBox339)
        Me.Panel6.Controls.Add(Me.TextBox340)
        Me.Panel6.Controls.Add(Me.TextBox341)
        Me.Panel6.Controls.Add(Me.TextBox342)
        Me.Panel6.Controls.Add(Me.TextBox343)
        Me.Panel6.Controls.Add(Me.TextBox344)
        Me.Panel6.Controls.Add(Me.TextBox345)
        Me.Panel6.Controls.Add(Me.TextBox346)
        Me.Panel6.Controls.Add(Me.TextBox347)
        Me.Panel6.Controls.Add(Me.TextBox348)
        Me.Panel6.Controls.Add(Me.TextBox349)
        Me.Panel6.Controls.Add(Me.TextBox350)
        Me.Panel6.Controls.Add(Me.TextBox321)
        Me.Panel6.Controls.Add(Me.TextBox322)
        Me.Panel6.Controls.Add(Me.TextBox323)
        Me.Panel6.Controls.Add(Me.TextBox324)
        Me.Panel6.Controls.Add(Me.TextBox325)
        Me.Panel6.Controls.Add(Me.TextBox326)
        Me.Panel6.Controls.Add(Me.TextBox327)
        Me.Panel6.Controls.Add(Me.TextBox328)
        Me.Panel6.Controls.Add(Me.TextBox329)
        Me.Panel6.Controls.Add(Me.TextBox330)
        Me.Panel6.Controls.Add(Me.TextBox331)
        Me.Panel6.Controls.Add(Me.TextBox332)
        Me.Panel6.Controls.Add(Me.TextBox333)
        Me.Panel6.Controls.Add(Me.TextBox334)
        Me.Panel6.Controls.Add(Me.TextBox335)
        Me.Panel6.Controls.Add(Me.TextBox306)
        Me.Panel6.Controls.Add(Me.TextBox307)
        Me.Panel6.Controls.Add(Me.TextBox308)
        Me.Panel6.Controls.Add(Me.TextBox309)
        Me.Panel6.Controls.Add(Me.TextBox310)
        Me.Panel6.Controls.Add(Me.TextBox311)
        Me.Panel6.Controls.Add(Me.TextBox312)
        Me.Panel6.Controls.Add(Me.TextBox313)
        Me.Panel6.Controls.Add(Me.TextBox314)
        Me.Panel6.Controls.Add(Me.TextBox315)
        Me.Panel6.Controls.Add(Me.TextBox316)
        Me.Panel6.Controls.Add(Me.TextBox317)
        Me.Panel6.Controls.Add(Me.TextBox318)
        Me.Panel6.Controls.Add(Me.TextBox319)
        Me.Panel6.Controls.Add(Me.TextBox320)
        Me.Panel6.Controls.Add(Me.TextBox290)
        Me.Panel6.Controls.Add(Me.TextBox291)
        Me.Panel6.Controls.Add(Me.TextBox292)
        Me.Panel6.Controls.Add(Me.TextBox293)
        Me.Panel6.Controls.Add(Me.TextBox294)
        Me.Panel6.Controls.Add(Me.TextBox295)
        Me.Panel6.Controls.Add(Me.TextBox296)
        Me.Panel6.Controls.Add(Me.TextBox297)
        Me.Panel6.Controls.Add(Me.TextBox298)
        Me.Panel6.Controls.Add(Me.TextBox299)
        Me.Panel6.Controls.Add(Me.TextBox300)
        Me.Panel6.Controls.Add(Me.TextBox301)
        Me.Panel6.Controls.Add(Me.TextBox302)
        Me.Panel6.Controls.Add(Me.TextBox303)
        Me.Panel6.Controls.Add(Me.TextBox304)
        Me.Panel6.Controls.Add(Me.TextBox305)
        Me.Panel6.Controls.Add(Me.TextBox275)
        Me.Panel6.Controls.Add(Me.TextBox276)
        Me.Panel6.Controls.Add(Me.TextBox277)
        Me.Panel6.Controls.Add(Me.TextBox278)
        Me.Panel6.Controls.Add(Me.TextBox279)
        Me.Panel6.Controls.Add(Me.TextBox280)
        Me.Panel6.Controls.Add(Me.TextBox281)
        Me.Panel6.Controls.Add(Me.TextBox282)
        Me.Panel6.Controls.Add(Me.TextBox283)
        Me.Panel6.Controls.Add(Me.TextBox284)
        Me.Panel6.Controls.Add(Me.TextBox285)
        Me.Panel6.Controls.Add(Me.TextBox286)
        Me.Panel6.Controls.Add(Me.TextBox287)
        Me.Panel6.Controls.Add(Me.TextBox288)
        Me.Panel6.Controls.Add(Me.TextBox289)
        Me.Panel6.Controls.Add(Me.TextBox259)
        Me.Panel6.Controls.Add(Me.TextBox260)
        Me.Panel6.Controls.Add(Me.TextBox261)
        Me.Panel6.Controls.Add(Me.TextBox262)
        Me.Panel6.Controls.Add(Me.TextBox263)
        Me.Panel6.Controls.Add(Me.TextBox264)
        Me.Panel6.Controls.Add(Me.TextBox265)
        Me.Panel6.Controls.Add(Me.TextBox266)
        Me.Panel6.Controls.Add(Me.TextBox267)
        Me.Panel6.Controls.Add(Me.TextBox268)
        Me.Panel6.Controls.Add(Me.TextBox269)
        Me.Panel6.Controls.Add(Me.TextBox270)
        Me.Panel6.Controls.Add(Me.TextBox271)
        Me.Panel6.Controls.Add(Me.TextBox272)
        Me.Panel6.Controls.Add(Me.TextBox273)
        Me.Panel6.Controls.Add(Me.TextBox274)
        Me.Panel6.Controls.Add(Me.TextBox244)
        Me.Panel6.Controls.Add(Me.TextBox245)
        Me.Panel6.Controls.Add(Me.TextBox246)
        Me.Panel6.Controls.Add(Me.TextBox247)
        Me.Panel6.Controls.Add(Me.TextBox248)
        Me.Panel6.Controls.Add(Me.TextBox249)
        Me.Panel6.Controls.Add(Me.TextBox250)
        Me.Panel6.Controls.Add(Me.TextBox251)
        Me.Panel6.Controls.Add(Me.TextBox252)
        Me.Panel6.Controls.Add(Me.TextBox253)
        Me.Panel6.Controls.Add(Me.TextBox254)
        Me.Panel6.Controls.Add(Me.TextBox255)
        Me.Panel6.Controls.Add(Me.TextBox256)
        Me.Panel6.Controls.Add(Me.TextBox257)
        Me.Panel6.Controls.Add(Me.TextBox258)
        Me.Panel6.Controls.Add(Me.C1PictureBox6)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636154)
        Me.Panel6.Size = New System.Drawing.Size(860, 660)
        Me.Panel6.TabIndex = 0
        '
        'TextBox440
        '
        Me.TextBox440.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox440.Enabled = False
        Me.TextBox440.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636170), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox440.ForeColor = System.Drawing.Color.Black
        Me.TextBox440.Location = New System.Drawing.Point(570, 683)
        Me.TextBox440.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox440.MaxLength = 20
        Me.TextBox440.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636214)
        Me.TextBox440.Size = New System.Drawing.Size(111, 17)
        Me.TextBox440.TabIndex = 797
        Me.TextBox440.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox439
        '
        Me.TextBox439.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox439.Enabled = False
        Me.TextBox439.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636238), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox439.ForeColor = System.Drawing.Color.Black
        Me.TextBox439.Location = New System.Drawing.Point(690, 670)
        Me.TextBox439.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox439.MaxLength = 20
        Me.TextBox439.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636282)
        Me.TextBox439.Size = New System.Drawing.Size(111, 17)
        Me.TextBox439.TabIndex = 796
        Me.TextBox439.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox438
        '
        Me.TextBox438.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox438.Enabled = False
        Me.TextBox438.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636306), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox438.ForeColor = System.Drawing.Color.Black
        Me.TextBox438.Location = New System.Drawing.Point(439, 670)
        Me.TextBox438.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox438.MaxLength = 20
        Me.TextBox438.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636350)
        Me.TextBox438.Size = New System.Drawing.Size(111, 17)
        Me.TextBox438.TabIndex = 795
        Me.TextBox438.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox437
        '
        Me.TextBox437.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox437.Enabled = False
        Me.TextBox437.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636374), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox437.ForeColor = System.Drawing.Color.Black
        Me.TextBox437.Location = New System.Drawing.Point(190, 670)
        Me.TextBox437.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox437.MaxLength = 20
        Me.TextBox437.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636418)
        Me.TextBox437.Size = New System.Drawing.Size(111, 17)
        Me.TextBox437.TabIndex = 794
        Me.TextBox437.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox436
        '
        Me.TextBox436.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox436.Enabled = False
        Me.TextBox436.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636442), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox436.ForeColor = System.Drawing.Color.Black
        Me.TextBox436.Location = New System.Drawing.Point(690, 353)
        Me.TextBox436.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox436.MaxLength = 20
        Me.TextBox436.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636486)
        Me.TextBox436.Size = New System.Drawing.Size(111, 17)
        Me.TextBox436.TabIndex = 793
        Me.TextBox436.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox435
        '
        Me.TextBox435.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox435.Enabled = False
        Me.TextBox435.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636510), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox435.ForeColor = System.Drawing.Color.Black
        Me.TextBox435.Location = New System.Drawing.Point(439, 353)
        Me.TextBox435.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox435.MaxLength = 20
        Me.TextBox435.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636554)
        Me.TextBox435.Size = New System.Drawing.Size(111, 17)
        Me.TextBox435.TabIndex = 792
        Me.TextBox435.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox434
        '
        Me.TextBox434.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox434.Enabled = False
        Me.TextBox434.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636578), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox434.ForeColor = System.Drawing.Color.Black
        Me.TextBox434.Location = New System.Drawing.Point(190, 353)
        Me.TextBox434.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox434.MaxLength = 20
        Me.TextBox434.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636622)
        Me.TextBox434.Size = New System.Drawing.Size(111, 17)
        Me.TextBox434.TabIndex = 791
        Me.TextBox434.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox397
        '
        Me.TextBox397.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox397.Enabled = False
        Me.TextBox397.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636646), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox397.ForeColor = System.Drawing.Color.Black
        Me.TextBox397.Location = New System.Drawing.Point(570, 396)
        Me.TextBox397.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox397.MaxLength = 20
        Me.TextBox397.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636690)
        Me.TextBox397.Size = New System.Drawing.Size(101, 17)
        Me.TextBox397.TabIndex = 790
        Me.TextBox397.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox413
        '
        Me.TextBox413.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox413.Enabled = False
        Me.TextBox413.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636714), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox413.ForeColor = System.Drawing.Color.Black
        Me.TextBox413.Location = New System.Drawing.Point(690, 413)
        Me.TextBox413.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox413.MaxLength = 20
        Me.TextBox413.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636758)
        Me.TextBox413.Size = New System.Drawing.Size(111, 17)
        Me.TextBox413.TabIndex = 789
        Me.TextBox413.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox414
        '
        Me.TextBox414.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox414.Enabled = False
        Me.TextBox414.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636782), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox414.ForeColor = System.Drawing.Color.Black
        Me.TextBox414.Location = New System.Drawing.Point(690, 430)
        Me.TextBox414.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox414.MaxLength = 20
        Me.TextBox414.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636826)
        Me.TextBox414.Size = New System.Drawing.Size(111, 17)
        Me.TextBox414.TabIndex = 788
        Me.TextBox414.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox415
        '
        Me.TextBox415.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox415.Enabled = False
        Me.TextBox415.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636850), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox415.ForeColor = System.Drawing.Color.Black
        Me.TextBox415.Location = New System.Drawing.Point(690, 447)
        Me.TextBox415.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox415.MaxLength = 20
        Me.TextBox415.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636894)
        Me.TextBox415.Size = New System.Drawing.Size(111, 17)
        Me.TextBox415.TabIndex = 787
        Me.TextBox415.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox416
        '
        Me.TextBox416.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox416.Enabled = False
        Me.TextBox416.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636918), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox416.ForeColor = System.Drawing.Color.Black
        Me.TextBox416.Location = New System.Drawing.Point(690, 464)
        Me.TextBox416.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox416.MaxLength = 20
        Me.TextBox416.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636962)
        Me.TextBox416.Size = New System.Drawing.Size(111, 17)
        Me.TextBox416.TabIndex = 786
        Me.TextBox416.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox417
        '
        Me.TextBox417.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox417.Enabled = False
        Me.TextBox417.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(636986), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox417.ForeColor = System.Drawing.Color.Black
        Me.TextBox417.Location = New System.Drawing.Point(690, 481)
        Me.TextBox417.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox417.MaxLength = 20
        Me.TextBox417.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637030)
        Me.TextBox417.Size = New System.Drawing.Size(111, 17)
        Me.TextBox417.TabIndex = 785
        Me.TextBox417.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox418
        '
        Me.TextBox418.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox418.Enabled = False
        Me.TextBox418.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637054), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox418.ForeColor = System.Drawing.Color.Black
        Me.TextBox418.Location = New System.Drawing.Point(690, 498)
        Me.TextBox418.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox418.MaxLength = 20
        Me.TextBox418.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637098)
        Me.TextBox418.Size = New System.Drawing.Size(111, 17)
        Me.TextBox418.TabIndex = 784
        Me.TextBox418.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox419
        '
        Me.TextBox419.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox419.Enabled = False
        Me.TextBox419.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637122), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox419.ForeColor = System.Drawing.Color.Black
        Me.TextBox419.Location = New System.Drawing.Point(690, 515)
        Me.TextBox419.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox419.MaxLength = 20
        Me.TextBox419.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637166)
        Me.TextBox419.Size = New System.Drawing.Size(111, 17)
        Me.TextBox419.TabIndex = 783
        Me.TextBox419.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox420
        '
        Me.TextBox420.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox420.Enabled = False
        Me.TextBox420.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637190), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox420.ForeColor = System.Drawing.Color.Black
        Me.TextBox420.Location = New System.Drawing.Point(690, 532)
        Me.TextBox420.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox420.MaxLength = 20
        Me.TextBox420.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637234)
        Me.TextBox420.Size = New System.Drawing.Size(111, 17)
        Me.TextBox420.TabIndex = 782
        Me.TextBox420.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox421
        '
        Me.TextBox421.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox421.Enabled = False
        Me.TextBox421.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637258), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox421.ForeColor = System.Drawing.Color.Black
        Me.TextBox421.Location = New System.Drawing.Point(690, 549)
        Me.TextBox421.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox421.MaxLength = 20
        Me.TextBox421.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637302)
        Me.TextBox421.Size = New System.Drawing.Size(111, 17)
        Me.TextBox421.TabIndex = 781
        Me.TextBox421.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox422
        '
        Me.TextBox422.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox422.Enabled = False
        Me.TextBox422.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637326), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox422.ForeColor = System.Drawing.Color.Black
        Me.TextBox422.Location = New System.Drawing.Point(690, 566)
        Me.TextBox422.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox422.MaxLength = 20
        Me.TextBox422.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637370)
        Me.TextBox422.Size = New System.Drawing.Size(111, 17)
        Me.TextBox422.TabIndex = 780
        Me.TextBox422.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox423
        '
        Me.TextBox423.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox423.Enabled = False
        Me.TextBox423.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637394), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox423.ForeColor = System.Drawing.Color.Black
        Me.TextBox423.Location = New System.Drawing.Point(690, 583)
        Me.TextBox423.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox423.MaxLength = 20
        Me.TextBox423.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637438)
        Me.TextBox423.Size = New System.Drawing.Size(111, 17)
        Me.TextBox423.TabIndex = 779
        Me.TextBox423.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox424
        '
        Me.TextBox424.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox424.Enabled = False
        Me.TextBox424.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637462), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox424.ForeColor = System.Drawing.Color.Black
        Me.TextBox424.Location = New System.Drawing.Point(690, 600)
        Me.TextBox424.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox424.MaxLength = 20
        Me.TextBox424.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637506)
        Me.TextBox424.Size = New System.Drawing.Size(111, 17)
        Me.TextBox424.TabIndex = 778
        Me.TextBox424.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox425
        '
        Me.TextBox425.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox425.Enabled = False
        Me.TextBox425.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637530), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox425.ForeColor = System.Drawing.Color.Black
        Me.TextBox425.Location = New System.Drawing.Point(690, 617)
        Me.TextBox425.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox425.MaxLength = 20
        Me.TextBox425.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637574)
        Me.TextBox425.Size = New System.Drawing.Size(111, 17)
        Me.TextBox425.TabIndex = 777
        Me.TextBox425.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox426
        '
        Me.TextBox426.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox426.Enabled = False
        Me.TextBox426.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637598), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox426.ForeColor = System.Drawing.Color.Black
        Me.TextBox426.Location = New System.Drawing.Point(690, 634)
        Me.TextBox426.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox426.MaxLength = 20
        Me.TextBox426.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637642)
        Me.TextBox426.Size = New System.Drawing.Size(111, 17)
        Me.TextBox426.TabIndex = 776
        Me.TextBox426.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox427
        '
        Me.TextBox427.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox427.Enabled = False
        Me.TextBox427.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637666), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox427.ForeColor = System.Drawing.Color.Black
        Me.TextBox427.Location = New System.Drawing.Point(690, 651)
        Me.TextBox427.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox427.MaxLength = 20
        Me.TextBox427.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637710)
        Me.TextBox427.Size = New System.Drawing.Size(111, 17)
        Me.TextBox427.TabIndex = 775
        Me.TextBox427.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox398
        '
        Me.TextBox398.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox398.Enabled = False
        Me.TextBox398.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637734), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox398.ForeColor = System.Drawing.Color.Black
        Me.TextBox398.Location = New System.Drawing.Point(570, 413)
        Me.TextBox398.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox398.MaxLength = 20
        Me.TextBox398.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637778)
        Me.TextBox398.Size = New System.Drawing.Size(101, 17)
        Me.TextBox398.TabIndex = 774
        Me.TextBox398.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox399
        '
        Me.TextBox399.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox399.Enabled = False
        Me.TextBox399.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637802), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox399.ForeColor = System.Drawing.Color.Black
        Me.TextBox399.Location = New System.Drawing.Point(570, 430)
        Me.TextBox399.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox399.MaxLength = 20
        Me.TextBox399.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637846)
        Me.TextBox399.Size = New System.Drawing.Size(101, 17)
        Me.TextBox399.TabIndex = 773
        Me.TextBox399.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox400
        '
        Me.TextBox400.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox400.Enabled = False
        Me.TextBox400.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637870), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox400.ForeColor = System.Drawing.Color.Black
        Me.TextBox400.Location = New System.Drawing.Point(570, 447)
        Me.TextBox400.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox400.MaxLength = 20
        Me.TextBox400.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637914)
        Me.TextBox400.Size = New System.Drawing.Size(101, 17)
        Me.TextBox400.TabIndex = 772
        Me.TextBox400.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox401
        '
        Me.TextBox401.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox401.Enabled = False
        Me.TextBox401.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637938), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox401.ForeColor = System.Drawing.Color.Black
        Me.TextBox401.Location = New System.Drawing.Point(570, 464)
        Me.TextBox401.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox401.MaxLength = 20
        Me.TextBox401.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(637982)
        Me.TextBox401.Size = New System.Drawing.Size(101, 17)
        Me.TextBox401.TabIndex = 771
        Me.TextBox401.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox402
        '
        Me.TextBox402.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox402.Enabled = False
        Me.TextBox402.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638006), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox402.ForeColor = System.Drawing.Color.Black
        Me.TextBox402.Location = New System.Drawing.Point(570, 481)
        Me.TextBox402.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox402.MaxLength = 20
        Me.TextBox402.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638050)
        Me.TextBox402.Size = New System.Drawing.Size(101, 17)
        Me.TextBox402.TabIndex = 770
        Me.TextBox402.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox403
        '
        Me.TextBox403.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox403.Enabled = False
        Me.TextBox403.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638074), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox403.ForeColor = System.Drawing.Color.Black
        Me.TextBox403.Location = New System.Drawing.Point(570, 498)
        Me.TextBox403.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox403.MaxLength = 20
        Me.TextBox403.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638118)
        Me.TextBox403.Size = New System.Drawing.Size(101, 17)
        Me.TextBox403.TabIndex = 769
        Me.TextBox403.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox404
        '
        Me.TextBox404.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox404.Enabled = False
        Me.TextBox404.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638142), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox404.ForeColor = System.Drawing.Color.Black
        Me.TextBox404.Location = New System.Drawing.Point(570, 515)
        Me.TextBox404.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox404.MaxLength = 20
        Me.TextBox404.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638186)
        Me.TextBox404.Size = New System.Drawing.Size(101, 17)
        Me.TextBox404.TabIndex = 768
        Me.TextBox404.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox405
        '
        Me.TextBox405.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox405.Enabled = False
        Me.TextBox405.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638210), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox405.ForeColor = System.Drawing.Color.Black
        Me.TextBox405.Location = New System.Drawing.Point(570, 532)
        Me.TextBox405.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox405.MaxLength = 20
        Me.TextBox405.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638254)
        Me.TextBox405.Size = New System.Drawing.Size(101, 17)
        Me.TextBox405.TabIndex = 767
        Me.TextBox405.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox406
        '
        Me.TextBox406.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox406.Enabled = False
        Me.TextBox406.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638278), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox406.ForeColor = System.Drawing.Color.Black
        Me.TextBox406.Location = New System.Drawing.Point(570, 549)
        Me.TextBox406.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox406.MaxLength = 20
        Me.TextBox406.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638322)
        Me.TextBox406.Size = New System.Drawing.Size(101, 17)
        Me.TextBox406.TabIndex = 766
        Me.TextBox406.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox407
        '
        Me.TextBox407.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox407.Enabled = False
        Me.TextBox407.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638346), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox407.ForeColor = System.Drawing.Color.Black
        Me.TextBox407.Location = New System.Drawing.Point(570, 566)
        Me.TextBox407.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox407.MaxLength = 20
        Me.TextBox407.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638390)
        Me.TextBox407.Size = New System.Drawing.Size(101, 17)
        Me.TextBox407.TabIndex = 765
        Me.TextBox407.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox408
        '
        Me.TextBox408.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox408.Enabled = False
        Me.TextBox408.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638414), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox408.ForeColor = System.Drawing.Color.Black
        Me.TextBox408.Location = New System.Drawing.Point(570, 583)
        Me.TextBox408.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox408.MaxLength = 20
        Me.TextBox408.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638458)
        Me.TextBox408.Size = New System.Drawing.Size(101, 17)
        Me.TextBox408.TabIndex = 764
        Me.TextBox408.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox409
        '
        Me.TextBox409.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox409.Enabled = False
        Me.TextBox409.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638482), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox409.ForeColor = System.Drawing.Color.Black
        Me.TextBox409.Location = New System.Drawing.Point(570, 600)
        Me.TextBox409.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox409.MaxLength = 20
        Me.TextBox409.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638526)
        Me.TextBox409.Size = New System.Drawing.Size(101, 17)
        Me.TextBox409.TabIndex = 763
        Me.TextBox409.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox410
        '
        Me.TextBox410.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox410.Enabled = False
        Me.TextBox410.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638550), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox410.ForeColor = System.Drawing.Color.Black
        Me.TextBox410.Location = New System.Drawing.Point(570, 617)
        Me.TextBox410.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox410.MaxLength = 20
        Me.TextBox410.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638594)
        Me.TextBox410.Size = New System.Drawing.Size(101, 17)
        Me.TextBox410.TabIndex = 762
        Me.TextBox410.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox411
        '
        Me.TextBox411.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox411.Enabled = False
        Me.TextBox411.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638618), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox411.ForeColor = System.Drawing.Color.Black
        Me.TextBox411.Location = New System.Drawing.Point(570, 634)
        Me.TextBox411.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox411.MaxLength = 20
        Me.TextBox411.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638662)
        Me.TextBox411.Size = New System.Drawing.Size(101, 17)
        Me.TextBox411.TabIndex = 761
        Me.TextBox411.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox412
        '
        Me.TextBox412.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox412.Enabled = False
        Me.TextBox412.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638686), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox412.ForeColor = System.Drawing.Color.Black
        Me.TextBox412.Location = New System.Drawing.Point(690, 396)
        Me.TextBox412.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox412.MaxLength = 20
        Me.TextBox412.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638730)
        Me.TextBox412.Size = New System.Drawing.Size(111, 17)
        Me.TextBox412.TabIndex = 760
        Me.TextBox412.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox382
        '
        Me.TextBox382.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox382.Enabled = False
        Me.TextBox382.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638754), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox382.ForeColor = System.Drawing.Color.Black
        Me.TextBox382.Location = New System.Drawing.Point(439, 396)
        Me.TextBox382.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox382.MaxLength = 20
        Me.TextBox382.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638798)
        Me.TextBox382.Size = New System.Drawing.Size(111, 17)
        Me.TextBox382.TabIndex = 759
        Me.TextBox382.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox383
        '
        Me.TextBox383.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox383.Enabled = False
        Me.TextBox383.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638822), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox383.ForeColor = System.Drawing.Color.Black
        Me.TextBox383.Location = New System.Drawing.Point(439, 413)
        Me.TextBox383.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox383.MaxLength = 20
        Me.TextBox383.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638866)
        Me.TextBox383.Size = New System.Drawing.Size(111, 17)
        Me.TextBox383.TabIndex = 758
        Me.TextBox383.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox384
        '
        Me.TextBox384.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox384.Enabled = False
        Me.TextBox384.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638890), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox384.ForeColor = System.Drawing.Color.Black
        Me.TextBox384.Location = New System.Drawing.Point(439, 430)
        Me.TextBox384.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox384.MaxLength = 20
        Me.TextBox384.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638934)
        Me.TextBox384.Size = New System.Drawing.Size(111, 17)
        Me.TextBox384.TabIndex = 757
        Me.TextBox384.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox385
        '
        Me.TextBox385.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox385.Enabled = False
        Me.TextBox385.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(638958), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox385.ForeColor = System.Drawing.Color.Black
        Me.TextBox385.Location = New System.Drawing.Point(439, 447)
        Me.TextBox385.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox385.MaxLength = 20
        Me.TextBox385.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(639002)
        Me.TextBox385.Size = New System.Drawing.Size(111, 17)
        Me.TextBox385.TabIndex = 756
        Me.TextBox385.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox386
        '
        Me.TextBox386.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox386.Enabled = False
        Me.TextBox386.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(639026), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox386.ForeColor = System.Drawing.Color.Black
        Me.TextBox386.Location = New System.Drawing.Point(439, 464)
        Me.TextBox386.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox386.MaxLength = 20
        Me.TextBox386.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(639070)
        Me.TextBox386.Size = New System.Drawing.Size(111, 17)
        Me.TextBox386.TabIndex = 755
    End Sub

End Class
