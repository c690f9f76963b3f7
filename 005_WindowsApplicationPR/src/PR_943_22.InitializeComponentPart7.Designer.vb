Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        C1PictureBox5.Size = New System.Drawing.Size(843, 1100)
        C1PictureBox5.TabIndex = 6
        C1PictureBox5.TabStop = False
        TabPage6.AutoScroll = True
        TabPage6.Controls.Add(Me.Panel6)
        TabPage6.Location = New System.Drawing.Point(4, 24)
        TabPage6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672172)
        TabPage6.Size = New System.Drawing.Size(860, 660)
        TabPage6.TabIndex = 4
        TabPage6.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672192)
        TabPage6.UseVisualStyleBackColor = True
        Panel6.AutoScroll = True
        Panel6.Controls.Add(Me.TextBox440)
        Panel6.Controls.Add(Me.TextBox439)
        Panel6.Controls.Add(Me.TextBox438)
        Panel6.Controls.Add(Me.TextBox437)
        Panel6.Controls.Add(Me.TextBox436)
        Panel6.Controls.Add(Me.TextBox435)
        Panel6.Controls.Add(Me.TextBox434)
        Panel6.Controls.Add(Me.TextBox397)
        Panel6.Controls.Add(Me.TextBox413)
        Panel6.Controls.Add(Me.TextBox414)
        Panel6.Controls.Add(Me.TextBox415)
        Panel6.Controls.Add(Me.TextBox416)
        Panel6.Controls.Add(Me.TextBox417)
        Panel6.Controls.Add(Me.TextBox418)
        Panel6.Controls.Add(Me.TextBox419)
        Panel6.Controls.Add(Me.TextBox420)
        Panel6.Controls.Add(Me.TextBox421)
        Panel6.Controls.Add(Me.TextBox422)
        Panel6.Controls.Add(Me.TextBox423)
        Panel6.Controls.Add(Me.TextBox424)
        Panel6.Controls.Add(Me.TextBox425)
        Panel6.Controls.Add(Me.TextBox426)
        Panel6.Controls.Add(Me.TextBox427)
        Panel6.Controls.Add(Me.TextBox398)
        Panel6.Controls.Add(Me.TextBox399)
        Panel6.Controls.Add(Me.TextBox400)
        Panel6.Controls.Add(Me.TextBox401)
        Panel6.Controls.Add(Me.TextBox402)
        Panel6.Controls.Add(Me.TextBox403)
        Panel6.Controls.Add(Me.TextBox404)
        Panel6.Controls.Add(Me.TextBox405)
        Panel6.Controls.Add(Me.TextBox406)
        Panel6.Controls.Add(Me.TextBox407)
        Panel6.Controls.Add(Me.TextBox408)
        Panel6.Controls.Add(Me.TextBox409)
        Panel6.Controls.Add(Me.TextBox410)
        Panel6.Controls.Add(Me.TextBox411)
        Panel6.Controls.Add(Me.TextBox412)
        Panel6.Controls.Add(Me.TextBox382)
        Panel6.Controls.Add(Me.TextBox383)
        Panel6.Controls.Add(Me.TextBox384)
        Panel6.Controls.Add(Me.TextBox385)
        Panel6.Controls.Add(Me.TextBox386)
        Panel6.Controls.Add(Me.TextBox387)
        Panel6.Controls.Add(Me.TextBox388)
        Panel6.Controls.Add(Me.TextBox389)
        Panel6.Controls.Add(Me.TextBox390)
        Panel6.Controls.Add(Me.TextBox391)
        Panel6.Controls.Add(Me.TextBox392)
        Panel6.Controls.Add(Me.TextBox393)
        Panel6.Controls.Add(Me.TextBox394)
        Panel6.Controls.Add(Me.TextBox395)
        Panel6.Controls.Add(Me.TextBox396)
        Panel6.Controls.Add(Me.TextBox367)
        Panel6.Controls.Add(Me.TextBox368)
        Panel6.Controls.Add(Me.TextBox369)
        Panel6.Controls.Add(Me.TextBox370)
        Panel6.Controls.Add(Me.TextBox371)
        Panel6.Controls.Add(Me.TextBox372)
        Panel6.Controls.Add(Me.TextBox373)
        Panel6.Controls.Add(Me.TextBox374)
        Panel6.Controls.Add(Me.TextBox375)
        Panel6.Controls.Add(Me.TextBox376)
        Panel6.Controls.Add(Me.TextBox377)
        Panel6.Controls.Add(Me.TextBox378)
        Panel6.Controls.Add(Me.TextBox379)
        Panel6.Controls.Add(Me.TextBox380)
        Panel6.Controls.Add(Me.TextBox381)
        Panel6.Controls.Add(Me.TextBox351)
        Panel6.Controls.Add(Me.TextBox352)
        Panel6.Controls.Add(Me.TextBox353)
        Panel6.Controls.Add(Me.TextBox354)
        Panel6.Controls.Add(Me.TextBox355)
        Panel6.Controls.Add(Me.TextBox356)
        Panel6.Controls.Add(Me.TextBox357)
        Panel6.Controls.Add(Me.TextBox358)
        Panel6.Controls.Add(Me.TextBox359)
        Panel6.Controls.Add(Me.TextBox360)
        Panel6.Controls.Add(Me.TextBox361)
        Panel6.Controls.Add(Me.TextBox362)
        Panel6.Controls.Add(Me.TextBox363)
        Panel6.Controls.Add(Me.TextBox364)
        Panel6.Controls.Add(Me.TextBox365)
        Panel6.Controls.Add(Me.TextBox366)
        Panel6.Controls.Add(Me.TextBox336)
        Panel6.Controls.Add(Me.TextBox337)
        Panel6.Controls.Add(Me.TextBox338)
        Panel6.Controls.Add(Me.TextBox339)
        Panel6.Controls.Add(Me.TextBox340)
        Panel6.Controls.Add(Me.TextBox341)
        Panel6.Controls.Add(Me.TextBox342)
        Panel6.Controls.Add(Me.TextBox343)
        Panel6.Controls.Add(Me.TextBox344)
        Panel6.Controls.Add(Me.TextBox345)
        Panel6.Controls.Add(Me.TextBox346)
        Panel6.Controls.Add(Me.TextBox347)
        Panel6.Controls.Add(Me.TextBox348)
        Panel6.Controls.Add(Me.TextBox349)
        Panel6.Controls.Add(Me.TextBox350)
        Panel6.Controls.Add(Me.TextBox321)
        Panel6.Controls.Add(Me.TextBox322)
        Panel6.Controls.Add(Me.TextBox323)
        Panel6.Controls.Add(Me.TextBox324)
        Panel6.Controls.Add(Me.TextBox325)
        Panel6.Controls.Add(Me.TextBox326)
        Panel6.Controls.Add(Me.TextBox327)
        Panel6.Controls.Add(Me.TextBox328)
        Panel6.Controls.Add(Me.TextBox329)
        Panel6.Controls.Add(Me.TextBox330)
        Panel6.Controls.Add(Me.TextBox331)
        Panel6.Controls.Add(Me.TextBox332)
        Panel6.Controls.Add(Me.TextBox333)
        Panel6.Controls.Add(Me.TextBox334)
        Panel6.Controls.Add(Me.TextBox335)
        Panel6.Controls.Add(Me.TextBox306)
        Panel6.Controls.Add(Me.TextBox307)
        Panel6.Controls.Add(Me.TextBox308)
        Panel6.Controls.Add(Me.TextBox309)
        Panel6.Controls.Add(Me.TextBox310)
        Panel6.Controls.Add(Me.TextBox311)
        Panel6.Controls.Add(Me.TextBox312)
        Panel6.Controls.Add(Me.TextBox313)
        Panel6.Controls.Add(Me.TextBox314)
        Panel6.Controls.Add(Me.TextBox315)
        Panel6.Controls.Add(Me.TextBox316)
        Panel6.Controls.Add(Me.TextBox317)
        Panel6.Controls.Add(Me.TextBox318)
        Panel6.Controls.Add(Me.TextBox319)
        Panel6.Controls.Add(Me.TextBox320)
        Panel6.Controls.Add(Me.TextBox290)
        Panel6.Controls.Add(Me.TextBox291)
        Panel6.Controls.Add(Me.TextBox292)
        Panel6.Controls.Add(Me.TextBox293)
        Panel6.Controls.Add(Me.TextBox294)
        Panel6.Controls.Add(Me.TextBox295)
        Panel6.Controls.Add(Me.TextBox296)
        Panel6.Controls.Add(Me.TextBox297)
        Panel6.Controls.Add(Me.TextBox298)
        Panel6.Controls.Add(Me.TextBox299)
        Panel6.Controls.Add(Me.TextBox300)
        Panel6.Controls.Add(Me.TextBox301)
        Panel6.Controls.Add(Me.TextBox302)
        Panel6.Controls.Add(Me.TextBox303)
        Panel6.Controls.Add(Me.TextBox304)
        Panel6.Controls.Add(Me.TextBox305)
        Panel6.Controls.Add(Me.TextBox275)
        Panel6.Controls.Add(Me.TextBox276)
        Panel6.Controls.Add(Me.TextBox277)
        Panel6.Controls.Add(Me.TextBox278)
        Panel6.Controls.Add(Me.TextBox279)
        Panel6.Controls.Add(Me.TextBox280)
        Panel6.Controls.Add(Me.TextBox281)
        Panel6.Controls.Add(Me.TextBox282)
        Panel6.Controls.Add(Me.TextBox283)
        Panel6.Controls.Add(Me.TextBox284)
        Panel6.Controls.Add(Me.TextBox285)
        Panel6.Controls.Add(Me.TextBox286)
        Panel6.Controls.Add(Me.TextBox287)
        Panel6.Controls.Add(Me.TextBox288)
        Panel6.Controls.Add(Me.TextBox289)
        Panel6.Controls.Add(Me.TextBox259)
        Panel6.Controls.Add(Me.TextBox260)
        Panel6.Controls.Add(Me.TextBox261)
        Panel6.Controls.Add(Me.TextBox262)
        Panel6.Controls.Add(Me.TextBox263)
        Panel6.Controls.Add(Me.TextBox264)
        Panel6.Controls.Add(Me.TextBox265)
        Panel6.Controls.Add(Me.TextBox266)
        Panel6.Controls.Add(Me.TextBox267)
        Panel6.Controls.Add(Me.TextBox268)
        Panel6.Controls.Add(Me.TextBox269)
        Panel6.Controls.Add(Me.TextBox270)
        Panel6.Controls.Add(Me.TextBox271)
        Panel6.Controls.Add(Me.TextBox272)
        Panel6.Controls.Add(Me.TextBox273)
        Panel6.Controls.Add(Me.TextBox274)
        Panel6.Controls.Add(Me.TextBox244)
        Panel6.Controls.Add(Me.TextBox245)
        Panel6.Controls.Add(Me.TextBox246)
        Panel6.Controls.Add(Me.TextBox247)
        Panel6.Controls.Add(Me.TextBox248)
        Panel6.Controls.Add(Me.TextBox249)
        Panel6.Controls.Add(Me.TextBox250)
        Panel6.Controls.Add(Me.TextBox251)
        Panel6.Controls.Add(Me.TextBox252)
        Panel6.Controls.Add(Me.TextBox253)
        Panel6.Controls.Add(Me.TextBox254)
        Panel6.Controls.Add(Me.TextBox255)
        Panel6.Controls.Add(Me.TextBox256)
        Panel6.Controls.Add(Me.TextBox257)
        Panel6.Controls.Add(Me.TextBox258)
        Panel6.Controls.Add(Me.C1PictureBox6)
        Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Panel6.Location = New System.Drawing.Point(0, 0)
        Panel6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672224)
        Panel6.Size = New System.Drawing.Size(860, 660)
        Panel6.TabIndex = 0
        TextBox440.BackColor = System.Drawing.SystemColors.Info
        TextBox440.Enabled = False
        TextBox440.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672240), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox440.ForeColor = System.Drawing.Color.Black
        TextBox440.Location = New System.Drawing.Point(570, 683)
        TextBox440.Margin = New System.Windows.Forms.Padding(4)
        TextBox440.MaxLength = 20
        TextBox440.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672284)
        TextBox440.Size = New System.Drawing.Size(111, 17)
        TextBox440.TabIndex = 797
        TextBox440.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox439.BackColor = System.Drawing.SystemColors.Info
        TextBox439.Enabled = False
        TextBox439.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672308), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox439.ForeColor = System.Drawing.Color.Black
        TextBox439.Location = New System.Drawing.Point(690, 670)
        TextBox439.Margin = New System.Windows.Forms.Padding(4)
        TextBox439.MaxLength = 20
        TextBox439.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672352)
        TextBox439.Size = New System.Drawing.Size(111, 17)
        TextBox439.TabIndex = 796
        TextBox439.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox438.BackColor = System.Drawing.SystemColors.Info
        TextBox438.Enabled = False
        TextBox438.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672376), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox438.ForeColor = System.Drawing.Color.Black
        TextBox438.Location = New System.Drawing.Point(439, 670)
        TextBox438.Margin = New System.Windows.Forms.Padding(4)
        TextBox438.MaxLength = 20
        TextBox438.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672420)
        TextBox438.Size = New System.Drawing.Size(111, 17)
        TextBox438.TabIndex = 795
        TextBox438.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox437.BackColor = System.Drawing.SystemColors.Info
        TextBox437.Enabled = False
        TextBox437.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672444), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox437.ForeColor = System.Drawing.Color.Black
        TextBox437.Location = New System.Drawing.Point(190, 670)
        TextBox437.Margin = New System.Windows.Forms.Padding(4)
        TextBox437.MaxLength = 20
        TextBox437.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672488)
        TextBox437.Size = New System.Drawing.Size(111, 17)
        TextBox437.TabIndex = 794
        TextBox437.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox436.BackColor = System.Drawing.SystemColors.Info
        TextBox436.Enabled = False
        TextBox436.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672512), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox436.ForeColor = System.Drawing.Color.Black
        TextBox436.Location = New System.Drawing.Point(690, 353)
        TextBox436.Margin = New System.Windows.Forms.Padding(4)
        TextBox436.MaxLength = 20
        TextBox436.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672556)
        TextBox436.Size = New System.Drawing.Size(111, 17)
        TextBox436.TabIndex = 793
        TextBox436.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox435.BackColor = System.Drawing.SystemColors.Info
        TextBox435.Enabled = False
        TextBox435.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672580), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox435.ForeColor = System.Drawing.Color.Black
        TextBox435.Location = New System.Drawing.Point(439, 353)
        TextBox435.Margin = New System.Windows.Forms.Padding(4)
        TextBox435.MaxLength = 20
        TextBox435.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672624)
        TextBox435.Size = New System.Drawing.Size(111, 17)
        TextBox435.TabIndex = 792
        TextBox435.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox434.BackColor = System.Drawing.SystemColors.Info
        TextBox434.Enabled = False
        TextBox434.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672648), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox434.ForeColor = System.Drawing.Color.Black
        TextBox434.Location = New System.Drawing.Point(190, 353)
        TextBox434.Margin = New System.Windows.Forms.Padding(4)
        TextBox434.MaxLength = 20
        TextBox434.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672692)
        TextBox434.Size = New System.Drawing.Size(111, 17)
        TextBox434.TabIndex = 791
        TextBox434.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox397.BackColor = System.Drawing.SystemColors.Info
        TextBox397.Enabled = False
        TextBox397.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672716), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox397.ForeColor = System.Drawing.Color.Black
        TextBox397.Location = New System.Drawing.Point(570, 396)
        TextBox397.Margin = New System.Windows.Forms.Padding(4)
        TextBox397.MaxLength = 20
        TextBox397.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672760)
        TextBox397.Size = New System.Drawing.Size(101, 17)
        TextBox397.TabIndex = 790
        TextBox397.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox413.BackColor = System.Drawing.SystemColors.Info
        TextBox413.Enabled = False
        TextBox413.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672784), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox413.ForeColor = System.Drawing.Color.Black
        TextBox413.Location = New System.Drawing.Point(690, 413)
        TextBox413.Margin = New System.Windows.Forms.Padding(4)
        TextBox413.MaxLength = 20
        TextBox413.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672828)
        TextBox413.Size = New System.Drawing.Size(111, 17)
        TextBox413.TabIndex = 789
        TextBox413.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox414.BackColor = System.Drawing.SystemColors.Info
        TextBox414.Enabled = False
        TextBox414.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672852), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox414.ForeColor = System.Drawing.Color.Black
        TextBox414.Location = New System.Drawing.Point(690, 430)
        TextBox414.Margin = New System.Windows.Forms.Padding(4)
        TextBox414.MaxLength = 20
        TextBox414.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672896)
        TextBox414.Size = New System.Drawing.Size(111, 17)
        TextBox414.TabIndex = 788
        TextBox414.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox415.BackColor = System.Drawing.SystemColors.Info
        TextBox415.Enabled = False
        TextBox415.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672920), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox415.ForeColor = System.Drawing.Color.Black
        TextBox415.Location = New System.Drawing.Point(690, 447)
        TextBox415.Margin = New System.Windows.Forms.Padding(4)
        TextBox415.MaxLength = 20
        TextBox415.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672964)
        TextBox415.Size = New System.Drawing.Size(111, 17)
        TextBox415.TabIndex = 787
        TextBox415.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox416.BackColor = System.Drawing.SystemColors.Info
        TextBox416.Enabled = False
        TextBox416.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(672988), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox416.ForeColor = System.Drawing.Color.Black
        TextBox416.Location = New System.Drawing.Point(690, 464)
        TextBox416.Margin = New System.Windows.Forms.Padding(4)
        TextBox416.MaxLength = 20
        TextBox416.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673032)
        TextBox416.Size = New System.Drawing.Size(111, 17)
        TextBox416.TabIndex = 786
        TextBox416.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox417.BackColor = System.Drawing.SystemColors.Info
        TextBox417.Enabled = False
        TextBox417.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673056), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox417.ForeColor = System.Drawing.Color.Black
        TextBox417.Location = New System.Drawing.Point(690, 481)
        TextBox417.Margin = New System.Windows.Forms.Padding(4)
        TextBox417.MaxLength = 20
        TextBox417.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673100)
        TextBox417.Size = New System.Drawing.Size(111, 17)
        TextBox417.TabIndex = 785
        TextBox417.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox418.BackColor = System.Drawing.SystemColors.Info
        TextBox418.Enabled = False
        TextBox418.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673124), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox418.ForeColor = System.Drawing.Color.Black
        TextBox418.Location = New System.Drawing.Point(690, 498)
        TextBox418.Margin = New System.Windows.Forms.Padding(4)
        TextBox418.MaxLength = 20
        TextBox418.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673168)
        TextBox418.Size = New System.Drawing.Size(111, 17)
        TextBox418.TabIndex = 784
        TextBox418.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox419.BackColor = System.Drawing.SystemColors.Info
        TextBox419.Enabled = False
        TextBox419.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673192), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox419.ForeColor = System.Drawing.Color.Black
        TextBox419.Location = New System.Drawing.Point(690, 515)
        TextBox419.Margin = New System.Windows.Forms.Padding(4)
        TextBox419.MaxLength = 20
        TextBox419.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673236)
        TextBox419.Size = New System.Drawing.Size(111, 17)
        TextBox419.TabIndex = 783
        TextBox419.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox420.BackColor = System.Drawing.SystemColors.Info
        TextBox420.Enabled = False
        TextBox420.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673260), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox420.ForeColor = System.Drawing.Color.Black
        TextBox420.Location = New System.Drawing.Point(690, 532)
        TextBox420.Margin = New System.Windows.Forms.Padding(4)
        TextBox420.MaxLength = 20
        TextBox420.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673304)
        TextBox420.Size = New System.Drawing.Size(111, 17)
        TextBox420.TabIndex = 782
        TextBox420.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox421.BackColor = System.Drawing.SystemColors.Info
        TextBox421.Enabled = False
        TextBox421.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673328), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox421.ForeColor = System.Drawing.Color.Black
        TextBox421.Location = New System.Drawing.Point(690, 549)
        TextBox421.Margin = New System.Windows.Forms.Padding(4)
        TextBox421.MaxLength = 20
        TextBox421.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673372)
        TextBox421.Size = New System.Drawing.Size(111, 17)
        TextBox421.TabIndex = 781
        TextBox421.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox422.BackColor = System.Drawing.SystemColors.Info
        TextBox422.Enabled = False
        TextBox422.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673396), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox422.ForeColor = System.Drawing.Color.Black
        TextBox422.Location = New System.Drawing.Point(690, 566)
        TextBox422.Margin = New System.Windows.Forms.Padding(4)
        TextBox422.MaxLength = 20
        TextBox422.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673440)
        TextBox422.Size = New System.Drawing.Size(111, 17)
        TextBox422.TabIndex = 780
        TextBox422.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox423.BackColor = System.Drawing.SystemColors.Info
        TextBox423.Enabled = False
        TextBox423.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673464), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox423.ForeColor = System.Drawing.Color.Black
        TextBox423.Location = New System.Drawing.Point(690, 583)
        TextBox423.Margin = New System.Windows.Forms.Padding(4)
        TextBox423.MaxLength = 20
        TextBox423.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673508)
        TextBox423.Size = New System.Drawing.Size(111, 17)
        TextBox423.TabIndex = 779
        TextBox423.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox424.BackColor = System.Drawing.SystemColors.Info
        TextBox424.Enabled = False
        TextBox424.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673532), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox424.ForeColor = System.Drawing.Color.Black
        TextBox424.Location = New System.Drawing.Point(690, 600)
        TextBox424.Margin = New System.Windows.Forms.Padding(4)
        TextBox424.MaxLength = 20
        TextBox424.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673576)
        TextBox424.Size = New System.Drawing.Size(111, 17)
        TextBox424.TabIndex = 778
        TextBox424.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox425.BackColor = System.Drawing.SystemColors.Info
        TextBox425.Enabled = False
        TextBox425.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673600), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox425.ForeColor = System.Drawing.Color.Black
        TextBox425.Location = New System.Drawing.Point(690, 617)
        TextBox425.Margin = New System.Windows.Forms.Padding(4)
        TextBox425.MaxLength = 20
        TextBox425.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673644)
        TextBox425.Size = New System.Drawing.Size(111, 17)
        TextBox425.TabIndex = 777
        TextBox425.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox426.BackColor = System.Drawing.SystemColors.Info
        TextBox426.Enabled = False
        TextBox426.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673668), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox426.ForeColor = System.Drawing.Color.Black
        TextBox426.Location = New System.Drawing.Point(690, 634)
        TextBox426.Margin = New System.Windows.Forms.Padding(4)
        TextBox426.MaxLength = 20
        TextBox426.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673712)
        TextBox426.Size = New System.Drawing.Size(111, 17)
        TextBox426.TabIndex = 776
        TextBox426.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox427.BackColor = System.Drawing.SystemColors.Info
        TextBox427.Enabled = False
        TextBox427.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673736), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox427.ForeColor = System.Drawing.Color.Black
        TextBox427.Location = New System.Drawing.Point(690, 651)
        TextBox427.Margin = New System.Windows.Forms.Padding(4)
        TextBox427.MaxLength = 20
        TextBox427.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673780)
        TextBox427.Size = New System.Drawing.Size(111, 17)
        TextBox427.TabIndex = 775
        TextBox427.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox398.BackColor = System.Drawing.SystemColors.Info
        TextBox398.Enabled = False
        TextBox398.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673804), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox398.ForeColor = System.Drawing.Color.Black
        TextBox398.Location = New System.Drawing.Point(570, 413)
        TextBox398.Margin = New System.Windows.Forms.Padding(4)
        TextBox398.MaxLength = 20
        TextBox398.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673848)
        TextBox398.Size = New System.Drawing.Size(101, 17)
        TextBox398.TabIndex = 774
        TextBox398.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox399.BackColor = System.Drawing.SystemColors.Info
        TextBox399.Enabled = False
        TextBox399.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673872), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox399.ForeColor = System.Drawing.Color.Black
        TextBox399.Location = New System.Drawing.Point(570, 430)
        TextBox399.Margin = New System.Windows.Forms.Padding(4)
        TextBox399.MaxLength = 20
        TextBox399.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673916)
        TextBox399.Size = New System.Drawing.Size(101, 17)
        TextBox399.TabIndex = 773
        TextBox399.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox400.BackColor = System.Drawing.SystemColors.Info
        TextBox400.Enabled = False
        TextBox400.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673940), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox400.ForeColor = System.Drawing.Color.Black
        TextBox400.Location = New System.Drawing.Point(570, 447)
        TextBox400.Margin = New System.Windows.Forms.Padding(4)
        TextBox400.MaxLength = 20
        TextBox400.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(673984)
        TextBox400.Size = New System.Drawing.Size(101, 17)
        TextBox400.TabIndex = 772
        TextBox400.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox401.BackColor = System.Drawing.SystemColors.Info
        TextBox401.Enabled = False
        TextBox401.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674008), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox401.ForeColor = System.Drawing.Color.Black
        TextBox401.Location = New System.Drawing.Point(570, 464)
        TextBox401.Margin = New System.Windows.Forms.Padding(4)
        TextBox401.MaxLength = 20
        TextBox401.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674052)
        TextBox401.Size = New System.Drawing.Size(101, 17)
        TextBox401.TabIndex = 771
        TextBox401.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox402.BackColor = System.Drawing.SystemColors.Info
        TextBox402.Enabled = False
        TextBox402.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674076), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox402.ForeColor = System.Drawing.Color.Black
        TextBox402.Location = New System.Drawing.Point(570, 481)
        TextBox402.Margin = New System.Windows.Forms.Padding(4)
        TextBox402.MaxLength = 20
        TextBox402.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674120)
        TextBox402.Size = New System.Drawing.Size(101, 17)
        TextBox402.TabIndex = 770
        TextBox402.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox403.BackColor = System.Drawing.SystemColors.Info
        TextBox403.Enabled = False
        TextBox403.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674144), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox403.ForeColor = System.Drawing.Color.Black
        TextBox403.Location = New System.Drawing.Point(570, 498)
        TextBox403.Margin = New System.Windows.Forms.Padding(4)
        TextBox403.MaxLength = 20
        TextBox403.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674188)
        TextBox403.Size = New System.Drawing.Size(101, 17)
        TextBox403.TabIndex = 769
        TextBox403.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox404.BackColor = System.Drawing.SystemColors.Info
        TextBox404.Enabled = False
        TextBox404.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674212), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox404.ForeColor = System.Drawing.Color.Black
        TextBox404.Location = New System.Drawing.Point(570, 515)
        TextBox404.Margin = New System.Windows.Forms.Padding(4)
        TextBox404.MaxLength = 20
        TextBox404.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674256)
        TextBox404.Size = New System.Drawing.Size(101, 17)
        TextBox404.TabIndex = 768
        TextBox404.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox405.BackColor = System.Drawing.SystemColors.Info
        TextBox405.Enabled = False
        TextBox405.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674280), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox405.ForeColor = System.Drawing.Color.Black
        TextBox405.Location = New System.Drawing.Point(570, 532)
        TextBox405.Margin = New System.Windows.Forms.Padding(4)
        TextBox405.MaxLength = 20
        TextBox405.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674324)
        TextBox405.Size = New System.Drawing.Size(101, 17)
        TextBox405.TabIndex = 767
        TextBox405.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox406.BackColor = System.Drawing.SystemColors.Info
        TextBox406.Enabled = False
        TextBox406.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674348), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox406.ForeColor = System.Drawing.Color.Black
        TextBox406.Location = New System.Drawing.Point(570, 549)
        TextBox406.Margin = New System.Windows.Forms.Padding(4)
        TextBox406.MaxLength = 20
        TextBox406.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674392)
        TextBox406.Size = New System.Drawing.Size(101, 17)
        TextBox406.TabIndex = 766
        TextBox406.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox407.BackColor = System.Drawing.SystemColors.Info
        TextBox407.Enabled = False
        TextBox407.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674416), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox407.ForeColor = System.Drawing.Color.Black
        TextBox407.Location = New System.Drawing.Point(570, 566)
        TextBox407.Margin = New System.Windows.Forms.Padding(4)
        TextBox407.MaxLength = 20
        TextBox407.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674460)
        TextBox407.Size = New System.Drawing.Size(101, 17)
        TextBox407.TabIndex = 765
        TextBox407.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox408.BackColor = System.Drawing.SystemColors.Info
        TextBox408.Enabled = False
        TextBox408.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674484), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox408.ForeColor = System.Drawing.Color.Black
        TextBox408.Location = New System.Drawing.Point(570, 583)
        TextBox408.Margin = New System.Windows.Forms.Padding(4)
        TextBox408.MaxLength = 20
        TextBox408.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674528)
        TextBox408.Size = New System.Drawing.Size(101, 17)
        TextBox408.TabIndex = 764
        TextBox408.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox409.BackColor = System.Drawing.SystemColors.Info
        TextBox409.Enabled = False
        TextBox409.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674552), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox409.ForeColor = System.Drawing.Color.Black
        TextBox409.Location = New System.Drawing.Point(570, 600)
        TextBox409.Margin = New System.Windows.Forms.Padding(4)
        TextBox409.MaxLength = 20
        TextBox409.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674596)
        TextBox409.Size = New System.Drawing.Size(101, 17)
        TextBox409.TabIndex = 763
        TextBox409.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox410.BackColor = System.Drawing.SystemColors.Info
        TextBox410.Enabled = False
        TextBox410.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674620), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox410.ForeColor = System.Drawing.Color.Black
        TextBox410.Location = New System.Drawing.Point(570, 617)
        TextBox410.Margin = New System.Windows.Forms.Padding(4)
        TextBox410.MaxLength = 20
        TextBox410.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674664)
        TextBox410.Size = New System.Drawing.Size(101, 17)
        TextBox410.TabIndex = 762
        TextBox410.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox411.BackColor = System.Drawing.SystemColors.Info
        TextBox411.Enabled = False
        TextBox411.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674688), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox411.ForeColor = System.Drawing.Color.Black
        TextBox411.Location = New System.Drawing.Point(570, 634)
        TextBox411.Margin = New System.Windows.Forms.Padding(4)
        TextBox411.MaxLength = 20
        TextBox411.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674732)
        TextBox411.Size = New System.Drawing.Size(101, 17)
        TextBox411.TabIndex = 761
        TextBox411.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox412.BackColor = System.Drawing.SystemColors.Info
        TextBox412.Enabled = False
        TextBox412.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674756), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox412.ForeColor = System.Drawing.Color.Black
        TextBox412.Location = New System.Drawing.Point(690, 396)
        TextBox412.Margin = New System.Windows.Forms.Padding(4)
        TextBox412.MaxLength = 20
        TextBox412.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674800)
        TextBox412.Size = New System.Drawing.Size(111, 17)
        TextBox412.TabIndex = 760
        TextBox412.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox382.BackColor = System.Drawing.SystemColors.Info
        TextBox382.Enabled = False
        TextBox382.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674824), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox382.ForeColor = System.Drawing.Color.Black
        TextBox382.Location = New System.Drawing.Point(439, 396)
        TextBox382.Margin = New System.Windows.Forms.Padding(4)
        TextBox382.MaxLength = 20
        TextBox382.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674868)
        TextBox382.Size = New System.Drawing.Size(111, 17)
        TextBox382.TabIndex = 759
        TextBox382.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox383.BackColor = System.Drawing.SystemColors.Info
        TextBox383.Enabled = False
        TextBox383.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674892), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox383.ForeColor = System.Drawing.Color.Black
        TextBox383.Location = New System.Drawing.Point(439, 413)
        TextBox383.Margin = New System.Windows.Forms.Padding(4)
        TextBox383.MaxLength = 20
        TextBox383.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674936)
        TextBox383.Size = New System.Drawing.Size(111, 17)
        TextBox383.TabIndex = 758
        TextBox383.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox384.BackColor = System.Drawing.SystemColors.Info
        TextBox384.Enabled = False
        TextBox384.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(674960), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox384.ForeColor = System.Drawing.Color.Black
        TextBox384.Location = New System.Drawing.Point(439, 430)
        TextBox384.Margin = New System.Windows.Forms.Padding(4)
        TextBox384.MaxLength = 20
        TextBox384.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675004)
        TextBox384.Size = New System.Drawing.Size(111, 17)
        TextBox384.TabIndex = 757
        TextBox384.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox385.BackColor = System.Drawing.SystemColors.Info
        TextBox385.Enabled = False
        TextBox385.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675028), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox385.ForeColor = System.Drawing.Color.Black
        TextBox385.Location = New System.Drawing.Point(439, 447)
        TextBox385.Margin = New System.Windows.Forms.Padding(4)
        TextBox385.MaxLength = 20
        TextBox385.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675072)
        TextBox385.Size = New System.Drawing.Size(111, 17)
        TextBox385.TabIndex = 756
        TextBox385.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TextBox386.BackColor = System.Drawing.SystemColors.Info
        TextBox386.Enabled = False
        TextBox386.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675096), 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox386.ForeColor = System.Drawing.Color.Black
        TextBox386.Location = New System.Drawing.Point(439, 464)
        TextBox386.Margin = New System.Windows.Forms.Padding(4)
        TextBox386.MaxLength = 20
        TextBox386.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(675140)
        TextBox386.Size = New System.Drawing.Size(111, 17)
        TextBox386.TabIndex = 755
    End Sub
End Class
