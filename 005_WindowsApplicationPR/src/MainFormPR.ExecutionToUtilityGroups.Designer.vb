Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFormPR))
        Me.RibbonGroup21.Items.Add(Me.RibbonButton249)
        Me.RibbonGroup21.Items.Add(Me.RibbonButton115)
        Me.RibbonGroup21.Name = "RibbonGroup21"
        Me.RibbonGroup21.Text = "Execution"
        Me.RibbonGroup21.Visible = False
        '
        'RibbonButton111
        '
        Me.RibbonButton111.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton111.Name = "RibbonButton111"
        Me.RibbonButton111.Text = "Copy"
        Me.RibbonButton111.ToolTip = "Copy standard deduction"
        '
        'RibbonButton112
        '
        Me.RibbonButton112.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton112.Name = "RibbonButton112"
        Me.RibbonButton112.Text = "Copy"
        Me.RibbonButton112.ToolTip = "Copy custom deduction data from last payroll period"
        '
        'RibbonButton113
        '
        Me.RibbonButton113.Enabled = False
        Me.RibbonButton113.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton113.Name = "RibbonButton113"
        Me.RibbonButton113.Text = "Copy"
        Me.RibbonButton113.ToolTip = "Copy mandated company contributions from last payroll period"
        '
        'RibbonButton114
        '
        Me.RibbonButton114.Enabled = False
        Me.RibbonButton114.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton114.Name = "RibbonButton114"
        Me.RibbonButton114.Text = "Copy"
        Me.RibbonButton114.ToolTip = "Copy custom company contribution from last payroll period"
        '
        'RibbonButton248
        '
        Me.RibbonButton248.Name = "RibbonButton248"
        Me.RibbonButton248.SmallImage = CType(resources.GetObject("RibbonButton248.SmallImage"), System.Drawing.Image)
        Me.RibbonButton248.Text = "Calculate All"
        '
        'RibbonButton249
        '
        Me.RibbonButton249.Name = "RibbonButton249"
        Me.RibbonButton249.SmallImage = CType(resources.GetObject("RibbonButton249.SmallImage"), System.Drawing.Image)
        Me.RibbonButton249.Text = "Post"
        '
        'RibbonButton115
        '
        Me.RibbonButton115.Name = "RibbonButton115"
        Me.RibbonButton115.SmallImage = CType(resources.GetObject("RibbonButton115.SmallImage"), System.Drawing.Image)
        Me.RibbonButton115.Text = "Sync"
        '
        'RibbonGroup22
        '
        Me.RibbonGroup22.Items.Add(Me.RibbonButton116)
        Me.RibbonGroup22.Items.Add(Me.RibbonButton118)
        Me.RibbonGroup22.Items.Add(Me.RibbonButton117)
        Me.RibbonGroup22.Items.Add(Me.RibbonButton253)
        Me.RibbonGroup22.Items.Add(Me.RibbonButton254)
        Me.RibbonGroup22.Name = "RibbonGroup22"
        Me.RibbonGroup22.Text = "Earnings"
        Me.RibbonGroup22.Visible = False
        '
        'RibbonButton116
        '
        Me.RibbonButton116.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton116.Name = "RibbonButton116"
        Me.RibbonButton116.Text = "Copy"
        Me.RibbonButton116.ToolTip = "Copy earning data from last payroll period"
        '
        'RibbonButton118
        '
        Me.RibbonButton118.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton118.Name = "RibbonButton118"
        Me.RibbonButton118.Text = "Copy"
        Me.RibbonButton118.ToolTip = "Copy fixed time table setup from last payroll period"
        '
        'RibbonButton117
        '
        Me.RibbonButton117.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton117.Name = "RibbonButton117"
        Me.RibbonButton117.Text = "Copy"
        Me.RibbonButton117.ToolTip = "Copy other earning data from last payroll period"
        '
        'RibbonButton253
        '
        Me.RibbonButton253.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton253.Name = "RibbonButton253"
        Me.RibbonButton253.Text = "Cutoff"
        Me.RibbonButton253.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.TextBeforeImage
        Me.RibbonButton253.ToolTip = "Prints Cutoff Report"
        '
        'RibbonButton254
        '
        Me.RibbonButton254.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton254.Name = "RibbonButton254"
        Me.RibbonButton254.Text = "Record Time"
        Me.RibbonButton254.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.TextBeforeImage
        Me.RibbonButton254.ToolTip = "Prints Record Time Report"
        '
        'RibbonGroup23
        '
        Me.RibbonGroup23.Items.Add(Me.RibbonButton119)
        Me.RibbonGroup23.Items.Add(Me.RibbonButton255)
        Me.RibbonGroup23.Items.Add(Me.RibbonButton122)
        Me.RibbonGroup23.Items.Add(Me.RibbonButton121)
        Me.RibbonGroup23.Items.Add(Me.RibbonButton120)
        Me.RibbonGroup23.Name = "RibbonGroup23"
        Me.RibbonGroup23.Text = "Adjustments"
        Me.RibbonGroup23.Visible = False
        '
        'RibbonButton119
        '
        Me.RibbonButton119.Name = "RibbonButton119"
        Me.RibbonButton119.SmallImage = CType(resources.GetObject("RibbonButton119.SmallImage"), System.Drawing.Image)
        Me.RibbonButton119.Text = "Other Income"
        Me.RibbonButton119.ToolTip = "Other Income Setup"
        '
        'RibbonButton255
        '
        Me.RibbonButton255.Name = "RibbonButton255"
        Me.RibbonButton255.SmallImage = CType(resources.GetObject("RibbonButton255.SmallImage"), System.Drawing.Image)
        Me.RibbonButton255.Text = "Taxes"
        '
        'RibbonButton122
        '
        Me.RibbonButton122.Name = "RibbonButton122"
        Me.RibbonButton122.SmallImage = CType(resources.GetObject("RibbonButton122.SmallImage"), System.Drawing.Image)
        Me.RibbonButton122.Text = "Allowance"
        '
        'RibbonButton121
        '
        Me.RibbonButton121.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton121.Name = "RibbonButton121"
        Me.RibbonButton121.Text = "Copy"
        Me.RibbonButton121.ToolTip = "Copy allowance from last payroll period"
        '
        'RibbonButton120
        '
        Me.RibbonButton120.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton120.Name = "RibbonButton120"
        Me.RibbonButton120.Text = "Copy"
        Me.RibbonButton120.ToolTip = "Copy other income from last payroll period"
        '
        'RibbonGroup24
        '
        Me.RibbonGroup24.Items.Add(Me.RibbonButton123)
        Me.RibbonGroup24.Items.Add(Me.RibbonButton124)
        Me.RibbonGroup24.Items.Add(Me.RibbonButton125)
        Me.RibbonGroup24.Items.Add(Me.RibbonButton139)
        Me.RibbonGroup24.Name = "RibbonGroup24"
        Me.RibbonGroup24.Text = "Deductions"
        Me.RibbonGroup24.Visible = False
        '
        'RibbonButton123
        '
        Me.RibbonButton123.Name = "RibbonButton123"
        Me.RibbonButton123.SmallImage = CType(resources.GetObject("RibbonButton123.SmallImage"), System.Drawing.Image)
        Me.RibbonButton123.Text = "Standard"
        Me.RibbonButton123.ToolTip = "Standard Deduction Setup"
        '
        'RibbonButton124
        '
        Me.RibbonButton124.Name = "RibbonButton124"
        Me.RibbonButton124.SmallImage = CType(resources.GetObject("RibbonButton124.SmallImage"), System.Drawing.Image)
        Me.RibbonButton124.Text = "Custom"
        Me.RibbonButton124.ToolTip = "Custom Deduction Setup"
        '
        'RibbonButton125
        '
        Me.RibbonButton125.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton125.Name = "RibbonButton125"
        Me.RibbonButton125.Text = "Copy"
        Me.RibbonButton125.ToolTip = "Copy custom deduction data from last payroll period"
        '
        'RibbonButton139
        '
        Me.RibbonButton139.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton139.Name = "RibbonButton139"
        Me.RibbonButton139.Text = "Copy"
        '
        'RibbonGroup25
        '
        Me.RibbonGroup25.Items.Add(Me.RibbonButton259)
        Me.RibbonGroup25.Items.Add(Me.RibbonButton129)
        Me.RibbonGroup25.Items.Add(Me.RibbonButton127)
        Me.RibbonGroup25.Items.Add(Me.RibbonButton260)
        Me.RibbonGroup25.Items.Add(Me.RibbonButton126)
        Me.RibbonGroup25.Items.Add(Me.RibbonButton128)
        Me.RibbonGroup25.Name = "RibbonGroup25"
        Me.RibbonGroup25.Text = "Contributions"
        Me.RibbonGroup25.Visible = False
        '
        'RibbonButton259
        '
        Me.RibbonButton259.Name = "RibbonButton259"
        Me.RibbonButton259.SmallImage = CType(resources.GetObject("RibbonButton259.SmallImage"), System.Drawing.Image)
        Me.RibbonButton259.Text = "Mandated Setup"
        '
        'RibbonButton129
        '
        Me.RibbonButton129.Name = "RibbonButton129"
        Me.RibbonButton129.SmallImage = CType(resources.GetObject("RibbonButton129.SmallImage"), System.Drawing.Image)
        Me.RibbonButton129.Text = "Custom Setup"
        '
        'RibbonButton127
        '
        Me.RibbonButton127.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton127.Name = "RibbonButton127"
        Me.RibbonButton127.Text = "Copy"
        Me.RibbonButton127.ToolTip = "Copy mandated contribution from last payroll period"
        '
        'RibbonButton260
        '
        Me.RibbonButton260.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton260.Name = "RibbonButton260"
        Me.RibbonButton260.Text = "Copy"
        Me.RibbonButton260.ToolTip = "Copy custom contribution from last payroll period"
        '
        'RibbonButton126
        '
        Me.RibbonButton126.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton126.Name = "RibbonButton126"
        Me.RibbonButton126.Text = "Copy"
        Me.RibbonButton126.ToolTip = "Copy Fixed Setup to Variable Setup"
        '
        'RibbonButton128
        '
        Me.RibbonButton128.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton128.Name = "RibbonButton128"
        Me.RibbonButton128.Text = "Copy"
        Me.RibbonButton128.ToolTip = "Copy custom contribution data from last payroll period"
        '
        'RibbonGroup26
        '
        Me.RibbonGroup26.Items.Add(Me.RibbonButton130)
        Me.RibbonGroup26.Items.Add(Me.RibbonButton131)
        Me.RibbonGroup26.Items.Add(Me.RibbonButton132)
        Me.RibbonGroup26.Items.Add(Me.RibbonButton133)
        Me.RibbonGroup26.Items.Add(Me.RibbonButton134)
        Me.RibbonGroup26.Name = "RibbonGroup26"
        Me.RibbonGroup26.Text = "Compensations"
        Me.RibbonGroup26.Visible = False
        '
        'RibbonButton130
        '
        Me.RibbonButton130.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton130.Name = "RibbonButton130"
        Me.RibbonButton130.Text = "Copy"
        Me.RibbonButton130.ToolTip = "Copy earning data from last payroll period sir"
        '
        'RibbonButton131
        '
        Me.RibbonButton131.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton131.Name = "RibbonButton131"
        Me.RibbonButton131.Text = "Copy"
        Me.RibbonButton131.ToolTip = "Copy fixed time table setup from last payroll period"
        '
        'RibbonButton132
        '
        Me.RibbonButton132.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton132.Name = "RibbonButton132"
        Me.RibbonButton132.Text = "Copy"
        Me.RibbonButton132.ToolTip = "Copy absent data from last payroll period"
        '
        'RibbonButton133
        '
        Me.RibbonButton133.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton133.Name = "RibbonButton133"
        Me.RibbonButton133.Text = "Copy"
        Me.RibbonButton133.ToolTip = "Copy profit sharing earning data from last payroll period"
        '
        'RibbonButton134
        '
        Me.RibbonButton134.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton134.Name = "RibbonButton134"
        Me.RibbonButton134.Text = "Copy"
        Me.RibbonButton134.ToolTip = "Copy other earning data from last payroll period"
        '
        'RibbonGroup27
        '
        Me.RibbonGroup27.Items.Add(Me.RibbonButton256)
        Me.RibbonGroup27.Items.Add(Me.RibbonButton257)
        Me.RibbonGroup27.Items.Add(Me.RibbonButton258)
        Me.RibbonGroup27.Items.Add(Me.RibbonButton108)
        Me.RibbonGroup27.Items.Add(Me.RibbonButton135)
        Me.RibbonGroup27.Items.Add(Me.RibbonButton136)
        Me.RibbonGroup27.Name = "RibbonGroup27"
        Me.RibbonGroup27.Text = "Reports"
        Me.RibbonGroup27.Visible = False
        '
        'RibbonButton256
        '
        Me.RibbonButton256.Name = "RibbonButton256"
        Me.RibbonButton256.SmallImage = CType(resources.GetObject("RibbonButton256.SmallImage"), System.Drawing.Image)
        Me.RibbonButton256.Text = "Payroll Entries"
        '
        'RibbonButton257
        '
        Me.RibbonButton257.Name = "RibbonButton257"
        Me.RibbonButton257.SmallImage = CType(resources.GetObject("RibbonButton257.SmallImage"), System.Drawing.Image)
        Me.RibbonButton257.Text = "Final Payroll"
        '
        'RibbonButton258
        '
        Me.RibbonButton258.Name = "RibbonButton258"
        Me.RibbonButton258.SmallImage = CType(resources.GetObject("RibbonButton258.SmallImage"), System.Drawing.Image)
        Me.RibbonButton258.Text = "Recap of Payroll"
        '
        'RibbonButton108
        '
        Me.RibbonButton108.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton108.Name = "RibbonButton108"
        Me.RibbonButton108.Text = "Summary"
        Me.RibbonButton108.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonButton135
        '
        Me.RibbonButton135.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton135.Name = "RibbonButton135"
        Me.RibbonButton135.Text = "Advice"
        Me.RibbonButton135.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonButton135.ToolTip = "Pay Advice"
        '
        'RibbonButton136
        '
        Me.RibbonButton136.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton136.Name = "RibbonButton136"
        Me.RibbonButton136.Text = "Remittance"
        Me.RibbonButton136.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonButton136.ToolTip = "Remittance Report"
        '
        'RibbonGroup28
        '
        Me.RibbonGroup28.Items.Add(Me.RibbonButton284)
        Me.RibbonGroup28.Items.Add(Me.RibbonButton285)
        Me.RibbonGroup28.Items.Add(Me.RibbonButton141)
        Me.RibbonGroup28.Items.Add(Me.RibbonButton137)
        Me.RibbonGroup28.Items.Add(Me.RibbonButton296)
        Me.RibbonGroup28.Items.Add(Me.RibbonButton140)
        Me.RibbonGroup28.Name = "RibbonGroup28"
        Me.RibbonGroup28.Text = "Logs"
        Me.RibbonGroup28.Visible = False
        '
        'RibbonButton284
        '
        Me.RibbonButton284.Name = "RibbonButton284"
        Me.RibbonButton284.SmallImage = CType(resources.GetObject("RibbonButton284.SmallImage"), System.Drawing.Image)
        Me.RibbonButton284.Text = "Pay Period"
        '
        'RibbonButton285
        '
        Me.RibbonButton285.Name = "RibbonButton285"
        Me.RibbonButton285.SmallImage = CType(resources.GetObject("RibbonButton285.SmallImage"), System.Drawing.Image)
        Me.RibbonButton285.Text = "Attendance"
        '
        'RibbonButton141
        '
        Me.RibbonButton141.Name = "RibbonButton141"
        Me.RibbonButton141.SmallImage = CType(resources.GetObject("RibbonButton141.SmallImage"), System.Drawing.Image)
        Me.RibbonButton141.Text = "Overtime"
        '
        'RibbonButton137
        '
        Me.RibbonButton137.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton137.Name = "RibbonButton137"
        Me.RibbonButton137.Text = "Copy"
        Me.RibbonButton137.ToolTip = "Copy other income from last payroll period"
        '
        'RibbonButton296
        '
        Me.RibbonButton296.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton296.Name = "RibbonButton296"
        Me.RibbonButton296.Text = "Alphalist of Employees"
        Me.RibbonButton296.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.TextBeforeImage
        '
        'RibbonButton140
        '
        Me.RibbonButton140.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton140.Name = "RibbonButton140"
        Me.RibbonButton140.Text = "Reference Checklist"
        Me.RibbonButton140.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.TextBeforeImage
        Me.RibbonButton140.ToolTip = "Reference Checklist Report"
        '
        'RibbonGroup29
        '
        Me.RibbonGroup29.Items.Add(Me.RibbonButton286)
        Me.RibbonGroup29.Items.Add(Me.RibbonButton287)
        Me.RibbonGroup29.Items.Add(Me.RibbonButton325)
        Me.RibbonGroup29.Items.Add(Me.RibbonButton142)
        Me.RibbonGroup29.Items.Add(Me.RibbonButton143)
        Me.RibbonGroup29.Items.Add(Me.RibbonButton144)
        Me.RibbonGroup29.Items.Add(Me.RibbonButton145)
        Me.RibbonGroup29.Name = "RibbonGroup29"
        Me.RibbonGroup29.Text = "Records"
        Me.RibbonGroup29.Visible = False
        '
        'RibbonButton286
        '
        Me.RibbonButton286.Name = "RibbonButton286"
        Me.RibbonButton286.SmallImage = CType(resources.GetObject("RibbonButton286.SmallImage"), System.Drawing.Image)
        Me.RibbonButton286.Text = "Pay Per Mode"
        '
        'RibbonButton287
        '
        Me.RibbonButton287.Name = "RibbonButton287"
        Me.RibbonButton287.SmallImage = CType(resources.GetObject("RibbonButton287.SmallImage"), System.Drawing.Image)
        Me.RibbonButton287.Text = "Pay Per Report"
        '
        'RibbonButton325
        '
        Me.RibbonButton325.Name = "RibbonButton325"
        Me.RibbonButton325.SmallImage = CType(resources.GetObject("RibbonButton325.SmallImage"), System.Drawing.Image)
        Me.RibbonButton325.Text = "Deductibles"
        '
        'RibbonButton142
        '
        Me.RibbonButton142.Enabled = False
        Me.RibbonButton142.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton142.Name = "RibbonButton142"
        Me.RibbonButton142.Text = "Copy"
        Me.RibbonButton142.ToolTip = "Copy mandated company contributions from last payroll period"
        '
        'RibbonButton143
        '
        Me.RibbonButton143.Enabled = False
        Me.RibbonButton143.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton143.Name = "RibbonButton143"
        Me.RibbonButton143.Text = "Allocation"
        Me.RibbonButton143.ToolTip = "Copy allocation from last payroll period"
        '
        'RibbonButton144
        '
        Me.RibbonButton144.Enabled = False
        Me.RibbonButton144.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton144.Name = "RibbonButton144"
        Me.RibbonButton144.Text = "Copy"
        Me.RibbonButton144.ToolTip = "Copy custom company contribution from last payroll period"
        '
        'RibbonButton145
        '
        Me.RibbonButton145.Enabled = False
        Me.RibbonButton145.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton145.Name = "RibbonButton145"
        Me.RibbonButton145.Text = "Copy"
        Me.RibbonButton145.ToolTip = "Copy TAX from last payroll period"
        '
        'RibbonGroup30
        '
        Me.RibbonGroup30.Items.Add(Me.RibbonButton288)
        Me.RibbonGroup30.Items.Add(Me.RibbonButton289)
        Me.RibbonGroup30.Items.Add(Me.RibbonButton149)
        Me.RibbonGroup30.Items.Add(Me.RibbonButton146)
        Me.RibbonGroup30.Items.Add(Me.RibbonButton148)
        Me.RibbonGroup30.Items.Add(Me.RibbonButton147)
        Me.RibbonGroup30.Items.Add(Me.RibbonButton138)
        Me.RibbonGroup30.Name = "RibbonGroup30"
        Me.RibbonGroup30.Text = "List"
        Me.RibbonGroup30.Visible = False
        '
        'RibbonButton288
        '
        Me.RibbonButton288.Name = "RibbonButton288"
        Me.RibbonButton288.SmallImage = CType(resources.GetObject("RibbonButton288.SmallImage"), System.Drawing.Image)
        Me.RibbonButton288.Text = "Employee"
        '
        'RibbonButton289
        '
        Me.RibbonButton289.Name = "RibbonButton289"
        Me.RibbonButton289.SmallImage = CType(resources.GetObject("RibbonButton289.SmallImage"), System.Drawing.Image)
        Me.RibbonButton289.Text = "Transaction"
        '
        'RibbonButton149
        '
        Me.RibbonButton149.Name = "RibbonButton149"
        Me.RibbonButton149.SmallImage = CType(resources.GetObject("RibbonButton149.SmallImage"), System.Drawing.Image)
        Me.RibbonButton149.Text = "Unposted"
        '
        'RibbonButton146
        '
        Me.RibbonButton146.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton146.Name = "RibbonButton146"
        Me.RibbonButton146.Text = "Copy"
        Me.RibbonButton146.ToolTip = "Copy other income from last payroll period"
        '
        'RibbonButton148
        '
        Me.RibbonButton148.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton148.Name = "RibbonButton148"
        Me.RibbonButton148.Text = "Copy"
        Me.RibbonButton148.ToolTip = "Copy other income from last payroll period"
        '
        'RibbonButton147
        '
        Me.RibbonButton147.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton147.Name = "RibbonButton147"
        Me.RibbonButton147.Text = "Changes"
        Me.RibbonButton147.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonButton147.ToolTip = "Changes Report"
        '
        'RibbonButton138
        '
        Me.RibbonButton138.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton138.Name = "RibbonButton138"
        Me.RibbonButton138.Text = "Unproof"
        Me.RibbonButton138.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonGroup31
        '
        Me.RibbonGroup31.Items.Add(Me.RibbonButton150)
        Me.RibbonGroup31.Items.Add(Me.RibbonButton151)
        Me.RibbonGroup31.Name = "RibbonGroup31"
        Me.RibbonGroup31.Text = "Checks"
        Me.RibbonGroup31.Visible = False
        '
        'RibbonButton150
        '
        Me.RibbonButton150.Name = "RibbonButton150"
        Me.RibbonButton150.SmallImage = CType(resources.GetObject("RibbonButton150.SmallImage"), System.Drawing.Image)
        Me.RibbonButton150.Text = "Pay Per Mode"
        Me.RibbonButton150.ToolTip = "Pay Per Mode"
        '
        'RibbonButton151
        '
        Me.RibbonButton151.Name = "RibbonButton151"
        Me.RibbonButton151.SmallImage = CType(resources.GetObject("RibbonButton151.SmallImage"), System.Drawing.Image)
        Me.RibbonButton151.Text = "Pay Per Report"
        Me.RibbonButton151.ToolTip = "Pay Per Report"
        '
        'RibbonGroup32
        '
        Me.RibbonGroup32.Items.Add(Me.RibbonButton152)
        Me.RibbonGroup32.Items.Add(Me.RibbonButton154)
        Me.RibbonGroup32.Items.Add(Me.RibbonButton153)
        Me.RibbonGroup32.Name = "RibbonGroup32"
        Me.RibbonGroup32.Text = "Net 2"
        Me.RibbonGroup32.Visible = False
        '
        'RibbonButton152
        '
        Me.RibbonButton152.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton152.Name = "RibbonButton152"
        Me.RibbonButton152.Text = "Copy"
        Me.RibbonButton152.ToolTip = "Copy other income from last payroll period"
        '
        'RibbonButton154
        '
        Me.RibbonButton154.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton154.Name = "RibbonButton154"
        Me.RibbonButton154.Text = "Cheque List"
        Me.RibbonButton154.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonButton154.ToolTip = "Cheque List Report"
        '
        'RibbonButton153
        '
        Me.RibbonButton153.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton153.Name = "RibbonButton153"
        Me.RibbonButton153.Text = "Transmittal"
        Me.RibbonButton153.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonButton153.ToolTip = "Transmittal Report"
        '
        'RibbonGroup33
        '
        Me.RibbonGroup33.Items.Add(Me.RibbonButton156)
        Me.RibbonGroup33.Items.Add(Me.RibbonButton158)
        Me.RibbonGroup33.Items.Add(Me.RibbonButton157)
        Me.RibbonGroup33.Items.Add(Me.RibbonButton323)
        Me.RibbonGroup33.Name = "RibbonGroup33"
        Me.RibbonGroup33.Text = "Bank"
        Me.RibbonGroup33.Visible = False
        '
        'RibbonButton156
        '
        Me.RibbonButton156.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton156.Name = "RibbonButton156"
        Me.RibbonButton156.Text = "Copy"
        Me.RibbonButton156.ToolTip = "Copy account from last payroll period"
        '
        'RibbonButton158
        '
        Me.RibbonButton158.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton158.Name = "RibbonButton158"
        Me.RibbonButton158.Text = "Copy"
        Me.RibbonButton158.ToolTip = "Copy Bank Transfer Format from last payroll period"
        '
        'RibbonButton157
        '
        Me.RibbonButton157.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton157.Name = "RibbonButton157"
        Me.RibbonButton157.Text = "Payroll List"
        Me.RibbonButton157.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.TextBeforeImage
        Me.RibbonButton157.ToolTip = "Payroll List Report"
        '
        'RibbonButton323
        '
        Me.RibbonButton323.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton323.Name = "RibbonButton323"
        Me.RibbonButton323.SmallImage = CType(resources.GetObject("RibbonButton323.SmallImage"), System.Drawing.Image)
        Me.RibbonButton323.Text = "Bank Setup"
        Me.RibbonButton323.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.TextBeforeImage
        '
        'RibbonGroup34
        '
        Me.RibbonGroup34.Items.Add(Me.RibbonButton269)
        Me.RibbonGroup34.Items.Add(Me.RibbonButton270)
        Me.RibbonGroup34.Items.Add(Me.RibbonButton160)
        Me.RibbonGroup34.Name = "RibbonGroup34"
        Me.RibbonGroup34.Text = "Book"
        Me.RibbonGroup34.Visible = False
        '
        'RibbonButton269
        '
        Me.RibbonButton269.Name = "RibbonButton269"
        Me.RibbonButton269.SmallImage = CType(resources.GetObject("RibbonButton269.SmallImage"), System.Drawing.Image)
        Me.RibbonButton269.Text = "Account"
        '
        'RibbonButton270
        '
        Me.RibbonButton270.Name = "RibbonButton270"
        Me.RibbonButton270.SmallImage = CType(resources.GetObject("RibbonButton270.SmallImage"), System.Drawing.Image)
        Me.RibbonButton270.Text = "Map Code"
        '
        'RibbonButton160
        '
        Me.RibbonButton160.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton160.Name = "RibbonButton160"
        Me.RibbonButton160.Text = "Copy"
        Me.RibbonButton160.ToolTip = "Copy payroll entries from last payroll period"
        '
        'RibbonGroup35
        '
        Me.RibbonGroup35.Items.Add(Me.RibbonButton267)
        Me.RibbonGroup35.Items.Add(Me.RibbonButton268)
        Me.RibbonGroup35.Items.Add(Me.RibbonButton161)
        Me.RibbonGroup35.Items.Add(Me.RibbonButton162)
        Me.RibbonGroup35.Items.Add(Me.RibbonButton163)
        Me.RibbonGroup35.Items.Add(Me.RibbonButton164)
        Me.RibbonGroup35.Name = "RibbonGroup35"
        Me.RibbonGroup35.Text = "Utility"
        Me.RibbonGroup35.Visible = False
        '
        'RibbonButton267
        '
        Me.RibbonButton267.Name = "RibbonButton267"
        Me.RibbonButton267.SmallImage = CType(resources.GetObject("RibbonButton267.SmallImage"), System.Drawing.Image)
        Me.RibbonButton267.Text = "ATM"
    End Sub

End Class
