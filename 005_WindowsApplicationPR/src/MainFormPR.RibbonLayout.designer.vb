Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFormPR))
        CType(Me.RibbonButton268, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton268"
        CType(Me.RibbonButton268, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton268.SmallImage"), System.Drawing.Image)
        Me.RibbonButton268.Text = "RibbonButton268"
        CType(Me.RibbonButton161, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton161, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton161"
        Me.RibbonButton161.Text = "Export"
        CType(Me.RibbonButton161, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton162, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton162, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton162"
        Me.RibbonButton162.Text = "Export"
        CType(Me.RibbonButton162, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton163, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton163, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton163"
        Me.RibbonButton163.Text = "Save as "
        CType(Me.RibbonButton163, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Copy employee time and/or expense receipt files to a folder selected by the user" &
    ""
        CType(Me.RibbonButton164, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton164, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton164"
        Me.RibbonButton164.Text = "Export"
        CType(Me.RibbonButton164, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        Me.RibbonGroup36.Items.Add(Me.RibbonButton166)
        Me.RibbonGroup36.Items.Add(Me.RibbonButton165)
        Me.RibbonGroup36.Items.Add(Me.RibbonButton214)
        Me.RibbonGroup36.Name = "RibbonGroup36"
        Me.RibbonGroup36.Text = "Team Briefs"
        Me.RibbonGroup36.Visible = False
        CType(Me.RibbonButton166, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton166"
        CType(Me.RibbonButton166, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton166.SmallImage"), System.Drawing.Image)
        Me.RibbonButton166.Text = "Save as "
        CType(Me.RibbonButton165, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton165"
        CType(Me.RibbonButton165, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton165.SmallImage"), System.Drawing.Image)
        Me.RibbonButton165.Text = "Preview"
        CType(Me.RibbonButton214, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton214, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton214"
        Me.RibbonButton214.Text = "Export"
        Me.RibbonGroup37.Items.Add(Me.RibbonButton167)
        Me.RibbonGroup37.Items.Add(Me.RibbonButton168)
        Me.RibbonGroup37.Items.Add(Me.RibbonButton169)
        Me.RibbonGroup37.Name = "RibbonGroup37"
        Me.RibbonGroup37.Text = "Equipment Validation"
        Me.RibbonGroup37.Visible = False
        CType(Me.RibbonButton167, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton167, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton167"
        Me.RibbonButton167.Text = "Export"
        CType(Me.RibbonButton167, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton168, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton168, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton168"
        Me.RibbonButton168.Text = "Export"
        CType(Me.RibbonButton168, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton169, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton169, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton169"
        Me.RibbonButton169.Text = "Export"
        CType(Me.RibbonButton169, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        Me.RibbonGroup38.Items.Add(Me.RibbonButton272)
        Me.RibbonGroup38.Items.Add(Me.RibbonButton273)
        Me.RibbonGroup38.Items.Add(Me.RibbonButton171)
        Me.RibbonGroup38.Items.Add(Me.RibbonButton170)
        Me.RibbonGroup38.Name = "ribGrpOneOnOnes"
        Me.RibbonGroup38.Text = "1On1s MultiSite"
        Me.RibbonGroup38.Visible = False
        CType(Me.RibbonButton272, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton272"
        CType(Me.RibbonButton272, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton272.SmallImage"), System.Drawing.Image)
        Me.RibbonButton272.Text = "Detail Report"
        CType(Me.RibbonButton273, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton273"
        CType(Me.RibbonButton273, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton273.SmallImage"), System.Drawing.Image)
        Me.RibbonButton273.Text = "Summary Report"
        CType(Me.RibbonButton171, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.pdficon_large
        CType(Me.RibbonButton171, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton171"
        Me.RibbonButton171.Text = "Mgr Detail"
        CType(Me.RibbonButton171, C1.Win.C1Ribbon.RibbonItem).TextImageRelation = CType(1, C1.Win.C1Ribbon.TextImageRelation)
        CType(Me.RibbonButton171, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Monthly report by Manager - detail view"
        CType(Me.RibbonButton170, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.pdficon_large
        CType(Me.RibbonButton170, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton170"
        Me.RibbonButton170.Text = "Mgr Summary"
        CType(Me.RibbonButton170, C1.Win.C1Ribbon.RibbonItem).TextImageRelation = CType(1, C1.Win.C1Ribbon.TextImageRelation)
        CType(Me.RibbonButton170, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Monthly report by Manager - summary view"
        Me.RibbonGroup39.Items.Add(Me.RibbonButton172)
        Me.RibbonGroup39.Items.Add(Me.RibbonButton173)
        Me.RibbonGroup39.Name = "ribGrp2Analysis"
        Me.RibbonGroup39.Text = "2nd Shift Analysis"
        Me.RibbonGroup39.Visible = False
        CType(Me.RibbonButton172, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton172, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton172"
        Me.RibbonButton172.Text = "Export"
        CType(Me.RibbonButton172, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton173, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton173, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton173"
        Me.RibbonButton173.Text = "Save as "
        CType(Me.RibbonButton173, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Save report to excel"
        Me.RibbonGroup40.Items.Add(Me.RibbonButton174)
        Me.RibbonGroup40.Items.Add(Me.RibbonButton175)
        Me.RibbonGroup40.Items.Add(Me.RibbonButton176)
        Me.RibbonGroup40.Items.Add(Me.RibbonButton177)
        Me.RibbonGroup40.Items.Add(Me.RibbonButton178)
        Me.RibbonGroup40.Items.Add(Me.RibbonButton179)
        Me.RibbonGroup40.Name = "RibbonGroup40"
        Me.RibbonGroup40.Text = "Quality Audit"
        Me.RibbonGroup40.Visible = False
        CType(Me.RibbonButton174, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton174, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton174"
        Me.RibbonButton174.Text = "Export"
        CType(Me.RibbonButton174, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton175, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton175, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton175"
        Me.RibbonButton175.Text = "Export"
        CType(Me.RibbonButton175, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton176, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton176, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton176"
        Me.RibbonButton176.Text = "Export"
        CType(Me.RibbonButton176, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton177, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.pdficon_large
        CType(Me.RibbonButton177, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton177"
        Me.RibbonButton177.Text = "Coaching"
        CType(Me.RibbonButton177, C1.Win.C1Ribbon.RibbonItem).TextImageRelation = CType(2, C1.Win.C1Ribbon.TextImageRelation)
        CType(Me.RibbonButton177, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Summary report for emails sent - coaching focus"
        CType(Me.RibbonButton178, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.pdficon_large
        CType(Me.RibbonButton178, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton178"
        Me.RibbonButton178.Text = "Tracking"
        CType(Me.RibbonButton178, C1.Win.C1Ribbon.RibbonItem).TextImageRelation = CType(2, C1.Win.C1Ribbon.TextImageRelation)
        CType(Me.RibbonButton178, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Summary report for emails sent - tracking focus"
        CType(Me.RibbonButton179, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton179"
        CType(Me.RibbonButton179, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton179.SmallImage"), System.Drawing.Image)
        Me.RibbonButton179.Text = "Send Emails"
        Me.RibbonGroup41.Items.Add(Me.RibbonButton290)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton291)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton209)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton208)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton308)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton200)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton201)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton202)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton203)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton204)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton205)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton206)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton207)
        Me.RibbonGroup41.Items.Add(Me.RibbonButton321)
        Me.RibbonGroup41.Name = "RibbonGroup41"
        Me.RibbonGroup41.Text = "Training Records Report"
        Me.RibbonGroup41.Visible = False
        CType(Me.RibbonButton290, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton290"
        CType(Me.RibbonButton290, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton290.SmallImage"), System.Drawing.Image)
        Me.RibbonButton290.Text = "New Records"
        CType(Me.RibbonButton291, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton291"
        CType(Me.RibbonButton291, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton291.SmallImage"), System.Drawing.Image)
        Me.RibbonButton291.Text = "Outstanding Records"
        CType(Me.RibbonButton209, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton209"
        CType(Me.RibbonButton209, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton209.SmallImage"), System.Drawing.Image)
        Me.RibbonButton209.Text = "Employee File"
        Me.RibbonButton209.Visible = False
        CType(Me.RibbonButton208, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton208"
        CType(Me.RibbonButton208, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton208.SmallImage"), System.Drawing.Image)
        Me.RibbonButton208.Text = "History File"
        CType(Me.RibbonButton308, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton308"
        CType(Me.RibbonButton308, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton308.SmallImage"), System.Drawing.Image)
        Me.RibbonButton308.Text = "Overdue Training"
        CType(Me.RibbonButton200, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton200, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton200"
        Me.RibbonButton200.Text = "Export R1"
        CType(Me.RibbonButton200, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by Course"
        CType(Me.RibbonButton200, C1.Win.C1Ribbon.RibbonItem).Visible = False
        CType(Me.RibbonButton201, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton201, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton201"
        Me.RibbonButton201.Text = "Export R2"
        CType(Me.RibbonButton201, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by provider"
        CType(Me.RibbonButton201, C1.Win.C1Ribbon.RibbonItem).Visible = False
        CType(Me.RibbonButton202, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton202, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton202"
        Me.RibbonButton202.Text = "Export R5"
        CType(Me.RibbonButton202, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by provider"
        CType(Me.RibbonButton202, C1.Win.C1Ribbon.RibbonItem).Visible = False
        CType(Me.RibbonButton203, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton203, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton203"
        Me.RibbonButton203.Text = "Export R3"
        CType(Me.RibbonButton203, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by course"
        CType(Me.RibbonButton203, C1.Win.C1Ribbon.RibbonItem).Visible = False
        CType(Me.RibbonButton204, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton204, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton204"
        Me.RibbonButton204.Text = "Export R5"
        CType(Me.RibbonButton204, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by course"
        CType(Me.RibbonButton204, C1.Win.C1Ribbon.RibbonItem).Visible = False
        CType(Me.RibbonButton205, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton205, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton205"
        Me.RibbonButton205.Text = "Export R4"
        CType(Me.RibbonButton205, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by course"
        CType(Me.RibbonButton205, C1.Win.C1Ribbon.RibbonItem).Visible = False
        CType(Me.RibbonButton206, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton206, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton206"
        Me.RibbonButton206.Text = "Export R6"
        CType(Me.RibbonButton206, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by course"
        CType(Me.RibbonButton206, C1.Win.C1Ribbon.RibbonItem).Visible = False
        CType(Me.RibbonButton207, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton207, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton207"
        Me.RibbonButton207.Text = "Export R7"
        CType(Me.RibbonButton207, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by course"
        CType(Me.RibbonButton207, C1.Win.C1Ribbon.RibbonItem).Visible = False
        CType(Me.RibbonButton321, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton321"
        CType(Me.RibbonButton321, C1.Win.C1Ribbon.RibbonItem).SmallImage = My.Resources.Resources.Copy
        Me.RibbonButton321.Text = "Export All"
        CType(Me.RibbonButton321, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Import attendance"
        Me.RibbonGroup42.Items.Add(Me.RibbonButton274)
        Me.RibbonGroup42.Items.Add(Me.RibbonButton275)
        Me.RibbonGroup42.Items.Add(Me.RibbonButton199)
        Me.RibbonGroup42.Items.Add(Me.RibbonButton198)
        Me.RibbonGroup42.Items.Add(Me.RibbonButton197)
        Me.RibbonGroup42.Name = "RibbonGroup42"
        Me.RibbonGroup42.Text = "New Hire - Training"
        Me.RibbonGroup42.Visible = False
        CType(Me.RibbonButton274, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton274"
        CType(Me.RibbonButton274, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton274.SmallImage"), System.Drawing.Image)
        Me.RibbonButton274.Text = "Course Question Data"
        CType(Me.RibbonButton275, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton275"
        CType(Me.RibbonButton275, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton275.SmallImage"), System.Drawing.Image)
        Me.RibbonButton275.Text = "Course Question Answers"
        CType(Me.RibbonButton199, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton199"
        CType(Me.RibbonButton199, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton199.SmallImage"), System.Drawing.Image)
        Me.RibbonButton199.Text = "New Hire Detail"
        CType(Me.RibbonButton198, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton198, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton198"
        Me.RibbonButton198.Text = "Export Detail"
        CType(Me.RibbonButton198, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by Course"
        CType(Me.RibbonButton197, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton197, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton197"
        Me.RibbonButton197.Text = "Export Detail"
        CType(Me.RibbonButton197, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Organized by Month"
        Me.RibbonGroup43.Items.Add(Me.RibbonButton190)
        Me.RibbonGroup43.Items.Add(Me.RibbonButton191)
        Me.RibbonGroup43.Items.Add(Me.RibbonButton192)
        Me.RibbonGroup43.Items.Add(Me.RibbonButton193)
        Me.RibbonGroup43.Items.Add(Me.RibbonButton194)
        Me.RibbonGroup43.Items.Add(Me.RibbonMenu5)
        Me.RibbonGroup43.Items.Add(Me.RibbonButton292)
        Me.RibbonGroup43.Items.Add(Me.RibbonButton293)
        Me.RibbonGroup43.Items.Add(Me.RibbonButton195)
        Me.RibbonGroup43.Items.Add(Me.RibbonButton196)
        Me.RibbonGroup43.Name = "RibbonGroup43"
        Me.RibbonGroup43.Text = "Online Course Report"
        Me.RibbonGroup43.Visible = False
        CType(Me.RibbonButton190, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton190, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton190"
        Me.RibbonButton190.Text = "Export R1"
        CType(Me.RibbonButton190, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Completed by Course"
        CType(Me.RibbonButton191, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton191, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton191"
        Me.RibbonButton191.Text = "Export R2 Summary"
        CType(Me.RibbonButton191, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Outstanding Courses Summary - by Employee"
        CType(Me.RibbonButton192, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton192, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton192"
        Me.RibbonButton192.Text = "Export R2 Detail"
        CType(Me.RibbonButton192, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Outstanding Courses - Detail"
        CType(Me.RibbonButton193, C1.Win.C1Ribbon.RibbonItem).Enabled = False
        CType(Me.RibbonButton193, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton193, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton193"
        Me.RibbonButton193.Text = "Export R3"
        CType(Me.RibbonButton193, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Trainee Detail"
        CType(Me.RibbonButton194, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton194, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton194"
        Me.RibbonButton194.Text = "Export R3"
        CType(Me.RibbonButton194, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Trainee Detail"
        Me.RibbonMenu5.Items.Add(Me.RibbonButton316)
        Me.RibbonMenu5.Items.Add(Me.RibbonButton317)
        Me.RibbonMenu5.Items.Add(Me.RibbonButton318)
        Me.RibbonMenu5.Items.Add(Me.RibbonButton319)
        CType(Me.RibbonMenu5, C1.Win.C1Ribbon.RibbonItem).Name = "ribMnuOLR1R5"
        CType(Me.RibbonMenu5, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("ribMnuOLR1R5.SmallImage"), System.Drawing.Image)
        Me.RibbonMenu5.Text = "Completed Inhouse & OJT"
        CType(Me.RibbonButton316, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton316"
        Me.RibbonButton316.Text = "Export R1 - by Course"
        CType(Me.RibbonButton317, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton317"
        Me.RibbonButton317.Text = "Export R5 - by Employee"
        CType(Me.RibbonButton318, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton318"
        Me.RibbonButton318.Text = "Export R5 - by Course"
        CType(Me.RibbonButton319, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton319"
        Me.RibbonButton319.Text = "Export R5 Detail - by Course"
        CType(Me.RibbonButton292, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton292"
        CType(Me.RibbonButton292, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton292.SmallImage"), System.Drawing.Image)
        Me.RibbonButton292.Text = "Expired Courses"
        CType(Me.RibbonButton293, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton293"
        CType(Me.RibbonButton293, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton293.SmallImage"), System.Drawing.Image)
        Me.RibbonButton293.Text = "Non Mandatory"
        CType(Me.RibbonButton195, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.pdficon_large
        CType(Me.RibbonButton195, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton195"
        Me.RibbonButton195.Text = "Outstanding Summary"
        CType(Me.RibbonButton195, C1.Win.C1Ribbon.RibbonItem).TextImageRelation = CType(2, C1.Win.C1Ribbon.TextImageRelation)
        CType(Me.RibbonButton196, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.pdficon_large
        CType(Me.RibbonButton196, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton196"
        Me.RibbonButton196.Text = "Outstanding Summary (Mgr)"
        CType(Me.RibbonButton196, C1.Win.C1Ribbon.RibbonItem).TextImageRelation = CType(2, C1.Win.C1Ribbon.TextImageRelation)
        Me.RibbonGroup44.Items.Add(Me.RibbonButton294)
        Me.RibbonGroup44.Items.Add(Me.RibbonButton295)
        Me.RibbonGroup44.Items.Add(Me.RibbonButton189)
        Me.RibbonGroup44.Items.Add(Me.RibbonButton187)
        Me.RibbonGroup44.Items.Add(Me.RibbonButton188)
        Me.RibbonGroup44.Name = "RibbonGroup44"
        Me.RibbonGroup44.Text = "eModules Report"
        Me.RibbonGroup44.Visible = False
        CType(Me.RibbonButton294, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton294"
        CType(Me.RibbonButton294, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton294.SmallImage"), System.Drawing.Image)
        Me.RibbonButton294.Text = "New Records"
        CType(Me.RibbonButton295, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton295"
        CType(Me.RibbonButton295, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton295.SmallImage"), System.Drawing.Image)
        Me.RibbonButton295.Text = "Outstanding Records"
        CType(Me.RibbonButton189, C1.Win.C1Ribbon.RibbonItem).Enabled = False
        CType(Me.RibbonButton189, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton189"
        CType(Me.RibbonButton189, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton189.SmallImage"), System.Drawing.Image)
        Me.RibbonButton189.Text = "Familiarization Report"
        CType(Me.RibbonButton187, C1.Win.C1Ribbon.RibbonItem).Enabled = False
        CType(Me.RibbonButton187, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton187, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton187"
        Me.RibbonButton187.Text = "Detail Report"
        CType(Me.RibbonButton187, C1.Win.C1Ribbon.RibbonItem).ToolTip = "eModules Detail Series 2"
        CType(Me.RibbonButton188, C1.Win.C1Ribbon.RibbonItem).Enabled = False
        CType(Me.RibbonButton188, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton188, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton188"
        Me.RibbonButton188.Text = "Detail Report"
        CType(Me.RibbonButton188, C1.Win.C1Ribbon.RibbonItem).ToolTip = "eModules Detail Series 1"
        Me.RibbonGroup45.Name = "RibbonGroup45"
        Me.RibbonGroup45.Text = "Send eModules Report"
        Me.RibbonGroup45.Visible = False
        Me.RibbonGroup46.Items.Add(Me.RibbonButton276)
        Me.RibbonGroup46.Items.Add(Me.RibbonButton277)
        Me.RibbonGroup46.Items.Add(Me.RibbonButton186)
        Me.RibbonGroup46.Items.Add(Me.RibbonButton155)
        Me.RibbonGroup46.Name = "RibbonGroup46"
        Me.RibbonGroup46.Text = "New Hire Task Sign-off"
        Me.RibbonGroup46.Visible = False
        CType(Me.RibbonButton276, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton276"
        CType(Me.RibbonButton276, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton276.SmallImage"), System.Drawing.Image)
        Me.RibbonButton276.Text = "New Hire Data"
        CType(Me.RibbonButton277, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton277"
        CType(Me.RibbonButton277, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton277.SmallImage"), System.Drawing.Image)
        Me.RibbonButton277.Text = "New Hire Defibs"
        CType(Me.RibbonButton186, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton186, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton186"
        Me.RibbonButton186.Text = "Export"
        CType(Me.RibbonButton186, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Create a report for the date range entered"
        CType(Me.RibbonButton155, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.pdficon_large
        CType(Me.RibbonButton155, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton155"
        Me.RibbonButton155.Text = "New Hire Sign Off"
        CType(Me.RibbonButton155, C1.Win.C1Ribbon.RibbonItem).TextImageRelation = CType(1, C1.Win.C1Ribbon.TextImageRelation)
        Me.RibbonGroup47.Items.Add(Me.RibbonButton282)
        Me.RibbonGroup47.Items.Add(Me.RibbonButton283)
        Me.RibbonGroup47.Items.Add(Me.RibbonButton183)
        Me.RibbonGroup47.Items.Add(Me.RibbonButton184)
        Me.RibbonGroup47.Items.Add(Me.RibbonButton185)
        Me.RibbonGroup47.Items.Add(Me.RibbonButton26)
        Me.RibbonGroup47.Name = "RibbonGroup47"
        Me.RibbonGroup47.Text = "Skills Matrix"
        Me.RibbonGroup47.Visible = False
        CType(Me.RibbonButton282, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton282"
        CType(Me.RibbonButton282, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton282.SmallImage"), System.Drawing.Image)
        Me.RibbonButton282.Text = "Current Skills"
        CType(Me.RibbonButton283, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton283"
        CType(Me.RibbonButton283, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton283.SmallImage"), System.Drawing.Image)
        Me.RibbonButton283.Text = "Expired Skills"
        CType(Me.RibbonButton183, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton183, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton183"
        Me.RibbonButton183.Text = "Export R1"
        CType(Me.RibbonButton183, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Detailed Skills Per Employee Report (with category)"
        CType(Me.RibbonButton184, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton184, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton184"
        Me.RibbonButton184.Text = "Export R2"
        CType(Me.RibbonButton184, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Detailed Defibrillator Report"
        CType(Me.RibbonButton185, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton185, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton185"
        Me.RibbonButton185.Text = "Export R3"
        CType(Me.RibbonButton185, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Summary of All Skills Validated (including category created from)"
        CType(Me.RibbonButton26, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton26, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton26"
        CType(Me.RibbonButton26, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton26.SmallImage"), System.Drawing.Image)
        Me.RibbonButton26.Text = "Export All"
        CType(Me.RibbonButton26, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Import attendance"
        Me.RibbonGroup48.Items.Add(Me.RibbonButton182)
        Me.RibbonGroup48.Items.Add(Me.RibbonButton241)
        Me.RibbonGroup48.Items.Add(Me.RibbonButton159)
        Me.RibbonGroup48.Name = "ribGrpMedical"
        Me.RibbonGroup48.Text = "Medical"
        Me.RibbonGroup48.Visible = False
        CType(Me.RibbonButton182, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton182"
        CType(Me.RibbonButton182, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton182.SmallImage"), System.Drawing.Image)
        Me.RibbonButton182.Text = "N95"
        CType(Me.RibbonButton182, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Shows employees N95 mask information if they have been trained"
        CType(Me.RibbonButton241, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton241"
        CType(Me.RibbonButton241, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton241.SmallImage"), System.Drawing.Image)
        Me.RibbonButton241.Text = "Physicals"
        CType(Me.RibbonButton241, C1.Win.C1Ribbon.RibbonItem).ToolTip = "Physicals - Ventilation (ECA), PFT, & Respirator Physcial Reports"
        CType(Me.RibbonButton159, C1.Win.C1Ribbon.RibbonItem).LargeImage = My.Resources.Resources.Copy
        CType(Me.RibbonButton159, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton159"
        Me.RibbonButton159.Text = "Export"
        Me.RibbonGroup49.Items.Add(Me.RibbonButton180)
        Me.RibbonGroup49.Items.Add(Me.RibbonButton181)
        Me.RibbonGroup49.Name = "ribGrpMedMonitor"
        Me.RibbonGroup49.Text = "Med Monitor"
        Me.RibbonGroup49.Visible = False
        CType(Me.RibbonButton180, C1.Win.C1Ribbon.RibbonItem).Name = "RibbonButton180"
        CType(Me.RibbonButton180, C1.Win.C1Ribbon.RibbonItem).SmallImage = CType(resources.GetObject("RibbonButton180.SmallImage"), System.Drawing.Image)
    End Sub
End Class
