Partial Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFormPR))
        Me.RibbonButton7.Name = "RibbonButton7"
        Me.RibbonButton7.Text = "Scan"
        Me.RibbonButton7.ToolTip = "Clear form and update all if changes"
        Me.RibbonSeparator2.Name = "RibbonSeparator2"
        Me.RibbonButton27.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton27.Name = "RibbonButton27"
        Me.RibbonButton27.Text = "Monthly Bonus List"
        Me.RibbonButton27.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton27.ToolTip = "Monthly Bonus List"
        Me.RibbonButton12.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton12.Name = "RibbonButton12"
        Me.RibbonButton12.Text = "Payroll Summary Report"
        Me.RibbonButton12.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton12.ToolTip = "Payroll Summary Report"
        Me.RibbonButton28.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton28.Name = "RibbonButton28"
        Me.RibbonButton28.Text = "Insurance Report"
        Me.RibbonButton28.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton28.ToolTip = "Insurance Report"
        Me.RibbonButton9.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton9.Name = "RibbonButton9"
        Me.RibbonButton9.Text = "Lumpsum/Bank Report"
        Me.RibbonButton9.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton9.ToolTip = "Lumpsum/Bank Report"
        Me.RibbonGroup5.Items.Add(Me.RibbonButton22)
        Me.RibbonGroup5.Items.Add(Me.RibbonButton309)
        Me.RibbonGroup5.Name = "RibbonGroup5"
        Me.RibbonGroup5.Text = "Account Receivable"
        Me.RibbonGroup5.Visible = False
        Me.RibbonButton22.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton22.Name = "RibbonButton22"
        Me.RibbonButton22.Text = "Costcode Entry"
        Me.RibbonButton22.ToolTip = "Costcode Entry"
        Me.RibbonButton309.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton309.Name = "RibbonButton309"
        Me.RibbonButton309.SmallImage = CType(resources.GetObject("RibbonButton309.SmallImage"), System.Drawing.Image)
        Me.RibbonButton309.Text = "Stock Report"
        Me.RibbonButton309.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonGroup7.Items.Add(Me.RibbonButton235)
        Me.RibbonGroup7.Items.Add(Me.RibbonButton234)
        Me.RibbonGroup7.Items.Add(Me.RibbonButton233)
        Me.RibbonGroup7.Name = "RibbonGroup7"
        Me.RibbonGroup7.Text = "Costcode"
        Me.RibbonGroup7.Visible = False
        Me.RibbonButton235.Name = "RibbonButton235"
        Me.RibbonButton235.SmallImage = CType(resources.GetObject("RibbonButton235.SmallImage"), System.Drawing.Image)
        Me.RibbonButton235.Text = "Add"
        Me.RibbonButton234.Name = "RibbonButton234"
        Me.RibbonButton234.SmallImage = CType(resources.GetObject("RibbonButton234.SmallImage"), System.Drawing.Image)
        Me.RibbonButton234.Text = "Delete"
        Me.RibbonButton233.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton233.Name = "RibbonButton233"
        Me.RibbonButton233.Text = "Edit/Print Costcode"
        Me.RibbonButton233.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton233.ToolTip = "Edit/Print Costcode"
        Me.RibbonGroup8.Items.Add(Me.RibbonButton53)
        Me.RibbonGroup8.Items.Add(Me.RibbonButton54)
        Me.RibbonGroup8.Items.Add(Me.RibbonButton55)
        Me.RibbonGroup8.Items.Add(Me.RibbonButton64)
        Me.RibbonGroup8.Items.Add(Me.RibbonButton52)
        Me.RibbonGroup8.Items.Add(Me.RibbonButton88)
        Me.RibbonGroup8.Name = "RibbonGroup8"
        Me.RibbonGroup8.Text = "Loan"
        Me.RibbonGroup8.Visible = False
        Me.RibbonButton53.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton53.Name = "RibbonButton53"
        Me.RibbonButton53.Text = "Loan Entry"
        Me.RibbonButton53.ToolTip = "Loan Entry"
        Me.RibbonButton54.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton54.Name = "RibbonButton54"
        Me.RibbonButton54.Text = "Installment Entry"
        Me.RibbonButton54.ToolTip = "Installment Entry"
        Me.RibbonButton55.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton55.Name = "RibbonButton55"
        Me.RibbonButton55.Text = "Installment Editing"
        Me.RibbonButton55.ToolTip = "Installment Editing"
        Me.RibbonButton64.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton64.Name = "RibbonButton64"
        Me.RibbonButton64.Text = "Edit/Print Loan"
        Me.RibbonButton64.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton64.ToolTip = "Edit/Print Loan"
        Me.RibbonButton52.Enabled = False
        Me.RibbonButton52.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton52.Name = "RibbonButton52"
        Me.RibbonButton52.Text = "Edit/Print Installment"
        Me.RibbonButton52.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton52.ToolTip = "Edit/Print Installment"
        Me.RibbonButton88.Name = "RibbonButton88"
        Me.RibbonButton88.SmallImage = CType(resources.GetObject("RibbonButton88.SmallImage"), System.Drawing.Image)
        Me.RibbonButton88.Text = "Installment Editing"
        Me.RibbonGroup9.Items.Add(Me.RibbonButton67)
        Me.RibbonGroup9.Items.Add(Me.RibbonButton68)
        Me.RibbonGroup9.Items.Add(Me.RibbonButton69)
        Me.RibbonGroup9.Items.Add(Me.RibbonButton70)
        Me.RibbonGroup9.Items.Add(Me.RibbonButton236)
        Me.RibbonGroup9.Items.Add(Me.RibbonButton71)
        Me.RibbonGroup9.Name = "RibbonGroup9"
        Me.RibbonGroup9.Text = "Adjustment"
        Me.RibbonGroup9.Visible = False
        Me.RibbonButton67.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton67.Name = "RibbonButton67"
        Me.RibbonButton67.Text = "Salary Adjust Entry"
        Me.RibbonButton67.ToolTip = "Salary Adjust Entry"
        Me.RibbonButton68.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton68.Name = "RibbonButton68"
        Me.RibbonButton68.Text = "EPF Adjust Entry"
        Me.RibbonButton68.ToolTip = "EPF Adjust Entry"
        Me.RibbonButton69.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton69.Name = "RibbonButton69"
        Me.RibbonButton69.Text = "SOCSO Adjust Entry"
        Me.RibbonButton69.ToolTip = "SOCSO Adjust Entry"
        Me.RibbonButton70.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton70.Name = "RibbonButton70"
        Me.RibbonButton70.Text = "Tax Adjust Entry"
        Me.RibbonButton70.ToolTip = "Tax Adjust Entry"
        Me.RibbonButton236.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton236.Name = "RibbonButton236"
        Me.RibbonButton236.Text = "Edit/Print Adjustment"
        Me.RibbonButton236.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton236.ToolTip = "Edit/Print Adjustment"
        Me.RibbonButton71.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton71.Name = "RibbonButton71"
        Me.RibbonButton71.Text = "Edit/Print Adjustment Remark"
        Me.RibbonButton71.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton71.ToolTip = "Edit/Print Adjustment Remark"
        Me.RibbonGroup10.Items.Add(Me.RibbonButton75)
        Me.RibbonGroup10.Items.Add(Me.RibbonButton74)
        Me.RibbonGroup10.Items.Add(Me.RibbonButton72)
        Me.RibbonGroup10.Items.Add(Me.RibbonButton73)
        Me.RibbonGroup10.Name = "RibbonGroup10"
        Me.RibbonGroup10.Text = "Bonus"
        Me.RibbonGroup10.Visible = False
        Me.RibbonButton75.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton75.Name = "RibbonButton75"
        Me.RibbonButton75.Text = "New Bonus Entry"
        Me.RibbonButton75.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonButton75.ToolTip = "New Bonus Entry"
        Me.RibbonButton74.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton74.Name = "RibbonButton74"
        Me.RibbonButton74.Text = "New Bonus Entry B"
        Me.RibbonButton74.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonButton74.ToolTip = "New Bonus Entry B"
        Me.RibbonButton72.Name = "RibbonButton72"
        Me.RibbonButton72.SmallImage = CType(resources.GetObject("RibbonButton72.SmallImage"), System.Drawing.Image)
        Me.RibbonButton72.Text = "Edit Bonus Amount,7"
        Me.RibbonButton72.ToolTip = "Edit Bonus Amount (Old method on edit/import/print)"
        Me.RibbonButton73.Name = "RibbonButton73"
        Me.RibbonButton73.SmallImage = CType(resources.GetObject("RibbonButton73.SmallImage"), System.Drawing.Image)
        Me.RibbonButton73.Text = "Edit Bonus Amount (Import)"
        Me.RibbonButton73.ToolTip = "Edit Bonus Amount (Import)"
        Me.RibbonGroup11.Items.Add(Me.RibbonButton78)
        Me.RibbonGroup11.Items.Add(Me.RibbonButton79)
        Me.RibbonGroup11.Items.Add(Me.RibbonButton80)
        Me.RibbonGroup11.Items.Add(Me.RibbonButton81)
        Me.RibbonGroup11.Items.Add(Me.RibbonButton82)
        Me.RibbonGroup11.Name = "RibbonGroup11"
        Me.RibbonGroup11.Text = "Pay Adv"
        Me.RibbonGroup11.Visible = False
        Me.RibbonButton78.Name = "RibbonButton78"
        Me.RibbonButton78.SmallImage = CType(resources.GetObject("RibbonButton78.SmallImage"), System.Drawing.Image)
        Me.RibbonButton78.Text = "Payment Advice (Add)"
        Me.RibbonButton78.ToolTip = "Payment Advice Info. Entry"
        Me.RibbonButton79.Name = "RibbonButton79"
        Me.RibbonButton79.SmallImage = CType(resources.GetObject("RibbonButton79.SmallImage"), System.Drawing.Image)
        Me.RibbonButton79.Text = "Payment Advice (Export)"
        Me.RibbonButton79.ToolTip = "Payment Advice Info. Export into Excel"
        Me.RibbonButton80.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton80.Name = "RibbonButton80"
        Me.RibbonButton80.Text = "Payment Advice (By Workdate)"
        Me.RibbonButton80.ToolTip = "Payment Advice Info. Entry (By Workdate)"
        Me.RibbonButton81.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton81.Name = "RibbonButton81"
        Me.RibbonButton81.Text = "Payment Advice (Print)"
        Me.RibbonButton81.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton81.ToolTip = "Payment Advice Info. Print Out"
        Me.RibbonButton81.Visible = False
        Me.RibbonButton82.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton82.Name = "RibbonButton82"
        Me.RibbonButton82.Text = "Recheck"
        Me.RibbonButton82.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton82.ToolTip = "Recheck"
        Me.RibbonGroup12.Items.Add(Me.RibbonButton83)
        Me.RibbonGroup12.Items.Add(Me.RibbonButton84)
        Me.RibbonGroup12.Name = "RibbonGroup12"
        Me.RibbonGroup12.Text = "NPL"
        Me.RibbonGroup12.Visible = False
        Me.RibbonButton83.Name = "RibbonButton83"
        Me.RibbonButton83.SmallImage = CType(resources.GetObject("RibbonButton83.SmallImage"), System.Drawing.Image)
        Me.RibbonButton83.Text = "NPL (Add)"
        Me.RibbonButton83.ToolTip = "NPL(No Pay Leave) Info. Entry"
        Me.RibbonButton84.Name = "RibbonButton84"
        Me.RibbonButton84.SmallImage = CType(resources.GetObject("RibbonButton84.SmallImage"), System.Drawing.Image)
        Me.RibbonButton84.Text = "NPL (Export)"
        Me.RibbonButton84.ToolTip = "NPL (No Pay Leave) Info. Export into Excel"
        Me.RibbonGroup13.Items.Add(Me.RibbonButton85)
        Me.RibbonGroup13.Items.Add(Me.RibbonButton50)
        Me.RibbonGroup13.Items.Add(Me.RibbonButton86)
        Me.RibbonGroup13.Items.Add(Me.RibbonButton87)
        Me.RibbonGroup13.Name = "RibbonGroup13"
        Me.RibbonGroup13.Text = "OT"
        Me.RibbonGroup13.Visible = False
        Me.RibbonButton85.Name = "RibbonButton85"
        Me.RibbonButton85.SmallImage = CType(resources.GetObject("RibbonButton85.SmallImage"), System.Drawing.Image)
        Me.RibbonButton85.Text = "OT (Add)"
        Me.RibbonButton85.ToolTip = "Over Time (OT) Info. Entry"
        Me.RibbonButton85.Visible = False
        Me.RibbonButton50.Name = "RibbonButton50"
        Me.RibbonButton50.SmallImage = CType(resources.GetObject("RibbonButton50.SmallImage"), System.Drawing.Image)
        Me.RibbonButton50.Text = "OT (Export)"
        Me.RibbonButton86.Name = "RibbonButton86"
        Me.RibbonButton86.SmallImage = CType(resources.GetObject("RibbonButton86.SmallImage"), System.Drawing.Image)
        Me.RibbonButton86.Text = "OT (Export Team)"
        Me.RibbonButton86.ToolTip = "Overtime Add/Minus"
        Me.RibbonButton87.Name = "RibbonButton87"
        Me.RibbonButton87.SmallImage = CType(resources.GetObject("RibbonButton87.SmallImage"), System.Drawing.Image)
        Me.RibbonButton87.Text = "OT (Add/Minus)"
        Me.RibbonGroup14.Items.Add(Me.RibbonButton226)
        Me.RibbonGroup14.Items.Add(Me.RibbonButton322)
        Me.RibbonGroup14.Items.Add(Me.RibbonButton89)
        Me.RibbonGroup14.Name = "RibbonGroup14"
        Me.RibbonGroup14.Text = "TBL/TBL2/NRB"
        Me.RibbonGroup14.Visible = False
        Me.RibbonButton226.Name = "RibbonButton226"
        Me.RibbonButton226.SmallImage = CType(resources.GetObject("RibbonButton226.SmallImage"), System.Drawing.Image)
        Me.RibbonButton226.Text = "TBL/TBL2/NRB (Add)"
        Me.RibbonButton322.Name = "RibbonButton322"
        Me.RibbonButton322.SmallImage = CType(resources.GetObject("RibbonButton322.SmallImage"), System.Drawing.Image)
        Me.RibbonButton322.Text = "TBL/TBL2/NRB (Export)"
        Me.RibbonButton89.Enabled = False
        Me.RibbonButton89.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton89.Name = "RibbonButton89"
        Me.RibbonButton89.Text = "Edit/Print/Import TBL"
        Me.RibbonButton89.ToolTip = "Edit/Print/Import Team Based Incentive"
        Me.RibbonGroup15.Items.Add(Me.RibbonButton242)
        Me.RibbonGroup15.Items.Add(Me.RibbonButton243)
        Me.RibbonGroup15.Items.Add(Me.RibbonButton92)
        Me.RibbonGroup15.Items.Add(Me.RibbonButton91)
        Me.RibbonGroup15.Name = "RibbonGroup15"
        Me.RibbonGroup15.Text = "EA"
        Me.RibbonGroup15.Visible = False
        Me.RibbonButton242.Name = "RibbonButton242"
        Me.RibbonButton242.SmallImage = CType(resources.GetObject("RibbonButton242.SmallImage"), System.Drawing.Image)
        Me.RibbonButton242.Text = "EA (Costing)"
        Me.RibbonButton242.ToolTip = "Employee Analysis (Costing)"
        Me.RibbonButton243.Name = "RibbonButton243"
        Me.RibbonButton243.SmallImage = CType(resources.GetObject("RibbonButton243.SmallImage"), System.Drawing.Image)
        Me.RibbonButton243.Text = "EA (PR Year)"
        Me.RibbonButton92.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton92.Name = "RibbonButton92"
        Me.RibbonButton92.Text = "New VA/TA"
        Me.RibbonButton92.ToolTip = "New VA/TA"
        Me.RibbonButton91.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton91.Name = "RibbonButton91"
        Me.RibbonButton91.Text = "Edit/Print VA"
        Me.RibbonButton91.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton91.ToolTip = "Edit/Print VA"
        Me.RibbonGroup16.Items.Add(Me.RibbonButton93)
        Me.RibbonGroup16.Items.Add(Me.RibbonButton94)
        Me.RibbonGroup16.Items.Add(Me.RibbonButton95)
        Me.RibbonGroup16.Items.Add(Me.RibbonButton96)
        Me.RibbonGroup16.Name = "RibbonGroup16"
        Me.RibbonGroup16.Text = "PW"
        Me.RibbonGroup16.Visible = False
        Me.RibbonButton93.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton93.Name = "RibbonButton93"
        Me.RibbonButton93.Text = "New PW Entry"
        Me.RibbonButton93.ToolTip = "New PW Entry"
        Me.RibbonButton94.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton94.Name = "RibbonButton94"
        Me.RibbonButton94.Text = "Manual PW Entry"
        Me.RibbonButton94.ToolTip = "Manual PW Entry"
        Me.RibbonButton95.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton95.Name = "RibbonButton95"
        Me.RibbonButton95.Text = "Edit/Print PW"
        Me.RibbonButton95.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton95.ToolTip = "Edit/Print PW"
        Me.RibbonButton96.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton96.Name = "RibbonButton96"
        Me.RibbonButton96.Text = "Export PW"
        Me.RibbonButton96.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton96.ToolTip = "Export PW"
        Me.RibbonGroup17.Items.Add(Me.RibbonButton97)
        Me.RibbonGroup17.Items.Add(Me.RibbonButton244)
        Me.RibbonGroup17.Items.Add(Me.RibbonButton98)
        Me.RibbonGroup17.Items.Add(Me.RibbonButton99)
        Me.RibbonGroup17.Name = "RibbonGroup17"
        Me.RibbonGroup17.Text = "MI"
        Me.RibbonGroup17.Visible = False
        Me.RibbonButton97.Name = "RibbonButton97"
        Me.RibbonButton97.SmallImage = CType(resources.GetObject("RibbonButton97.SmallImage"), System.Drawing.Image)
        Me.RibbonButton97.Text = "MI (Edit/Delete)"
        Me.RibbonButton97.ToolTip = "Media Incentive Edit/Delete"
        Me.RibbonButton244.Name = "RibbonButton244"
        Me.RibbonButton244.SmallImage = CType(resources.GetObject("RibbonButton244.SmallImage"), System.Drawing.Image)
        Me.RibbonButton244.Text = "Import New MI"
        Me.RibbonButton244.ToolTip = "Import New Media Incentive"
        Me.RibbonButton98.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton98.Name = "RibbonButton98"
        Me.RibbonButton98.Text = "New MI Entry"
        Me.RibbonButton98.ToolTip = "New MI Entry"
        Me.RibbonButton99.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton99.Name = "RibbonButton99"
        Me.RibbonButton99.Text = "Outstation Incentive"
        Me.RibbonButton99.ToolTip = "New Outstation Incentive Entry"
        Me.RibbonGroup18.Items.Add(Me.RibbonButton100)
        Me.RibbonGroup18.Items.Add(Me.RibbonButton245)
        Me.RibbonGroup18.Name = "RibbonGroup18"
        Me.RibbonGroup18.Text = "OI"
        Me.RibbonGroup18.Visible = False
        Me.RibbonButton100.Name = "RibbonButton100"
        Me.RibbonButton100.SmallImage = CType(resources.GetObject("RibbonButton100.SmallImage"), System.Drawing.Image)
        Me.RibbonButton100.Text = "OI (Edit/Delete)"
        Me.RibbonButton100.ToolTip = "Outstation Incentive Edit/Delete"
        Me.RibbonButton245.Name = "RibbonButton245"
        Me.RibbonButton245.SmallImage = CType(resources.GetObject("RibbonButton245.SmallImage"), System.Drawing.Image)
        Me.RibbonButton245.Text = "Import New OI"
        Me.RibbonGroup19.Items.Add(Me.RibbonButton101)
        Me.RibbonGroup19.Items.Add(Me.RibbonButton102)
        Me.RibbonGroup19.Items.Add(Me.RibbonButton103)
        Me.RibbonGroup19.Items.Add(Me.RibbonButton104)
        Me.RibbonGroup19.Items.Add(Me.RibbonButton246)
        Me.RibbonGroup19.Items.Add(Me.RibbonButton247)
        Me.RibbonGroup19.Items.Add(Me.RibbonButton239)
        Me.RibbonGroup19.Name = "RibbonGroup19"
        Me.RibbonGroup19.Text = "ETD"
        Me.RibbonGroup19.Visible = False
        Me.RibbonButton101.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton101.Name = "RibbonButton101"
        Me.RibbonButton101.Text = "ETD Entry"
        Me.RibbonButton101.ToolTip = "ETD Entry"
        Me.RibbonButton102.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton102.Name = "RibbonButton102"
        Me.RibbonButton102.Text = "ETD Transfer"
        Me.RibbonButton102.ToolTip = "ETD Transfer"
        Me.RibbonButton103.Enabled = False
        Me.RibbonButton103.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton103.Name = "RibbonButton103"
        Me.RibbonButton103.Text = "Local Travel Entry"
        Me.RibbonButton103.ToolTip = "ETD Local Travel Entry"
        Me.RibbonButton104.Enabled = False
        Me.RibbonButton104.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton104.Name = "RibbonButton104"
        Me.RibbonButton104.Text = "Ferry Entry"
        Me.RibbonButton104.ToolTip = "ETD Ferry Entry"
        Me.RibbonButton246.Name = "RibbonButton246"
        Me.RibbonButton246.SmallImage = CType(resources.GetObject("RibbonButton246.SmallImage"), System.Drawing.Image)
        Me.RibbonButton246.Text = "ETD (Edit/Delete)"
        Me.RibbonButton247.Name = "RibbonButton247"
        Me.RibbonButton247.SmallImage = CType(resources.GetObject("RibbonButton247.SmallImage"), System.Drawing.Image)
        Me.RibbonButton247.Text = "ETD (Import)"
        Me.RibbonButton239.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton239.Name = "RibbonButton239"
        Me.RibbonButton239.Text = "ETD Fee"
        Me.RibbonButton239.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.ImageAboveText
        Me.RibbonGroup20.Items.Add(Me.RibbonButton105)
        Me.RibbonGroup20.Items.Add(Me.RibbonButton106)
        Me.RibbonGroup20.Items.Add(Me.RibbonButton107)
        Me.RibbonGroup20.Items.Add(Me.RibbonButton230)
        Me.RibbonGroup20.Items.Add(Me.RibbonButton109)
        Me.RibbonGroup20.Items.Add(Me.RibbonButton252)
        Me.RibbonGroup20.Items.Add(Me.RibbonButton110)
        Me.RibbonGroup20.Name = "RibbonGroup20"
        Me.RibbonGroup20.Text = "Claim"
        Me.RibbonGroup20.Visible = False
        Me.RibbonButton105.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton105.Name = "RibbonButton105"
        Me.RibbonButton105.Text = "Unset GL Entry"
        Me.RibbonButton105.ToolTip = "Unset GL Entry"
        Me.RibbonButton106.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton106.Name = "RibbonButton106"
        Me.RibbonButton106.Text = "Tree Seedling Entry"
        Me.RibbonButton106.ToolTip = "Tree Seedling Entry"
        Me.RibbonButton107.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton107.Name = "RibbonButton107"
        Me.RibbonButton107.Text = "Sports Entry"
        Me.RibbonButton107.ToolTip = "Sports Entry"
        Me.RibbonButton230.LargeImage = My.Resources.Resources.Copy
        Me.RibbonButton230.Name = "RibbonButton230"
        Me.RibbonButton230.Text = "VE Claim Entry"
        Me.RibbonButton109.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton109.Name = "RibbonButton109"
        Me.RibbonButton109.Text = "Unset GL"
        Me.RibbonButton109.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton109.ToolTip = "Unset GL"
        Me.RibbonButton252.LargeImage = My.Resources.Resources.pdficon_large
        Me.RibbonButton252.Name = "RibbonButton252"
        Me.RibbonButton252.Text = "New/Edit/Print VE"
        Me.RibbonButton252.TextImageRelation = C1.Win.C1Ribbon.TextImageRelation.Overlay
        Me.RibbonButton110.Name = "RibbonButton110"
        Me.RibbonButton110.SmallImage = CType(resources.GetObject("RibbonButton110.SmallImage"), System.Drawing.Image)
        Me.RibbonButton110.Text = "Sports Report"
        Me.RibbonGroup21.Items.Add(Me.RibbonButton111)
        Me.RibbonGroup21.Items.Add(Me.RibbonButton112)
        Me.RibbonGroup21.Items.Add(Me.RibbonButton113)
        Me.RibbonGroup21.Items.Add(Me.RibbonButton114)
        Me.RibbonGroup21.Items.Add(Me.RibbonButton248)
    End Sub

End Class
