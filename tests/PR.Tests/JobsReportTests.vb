Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The payroll reports of the main window's ribbon, from the company's checks to the report viewer.</summary>
<Collection("PR")>
Public Class JobsReportTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,CA,Colorado")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub PayrollRegister_PrintsTheChecksOfTheDates()
        co.AddBusiness()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))

        Dim text = Company.PrintedText(Sub(f)
                                           If TypeOf f Is PR_Register AndAlso f.Tag Is Nothing Then
                                               f.Tag = "printing"
                                               Company.Later(f, f.Controls.OfType(Of Button).Single(Function(b) b.Text = "Print"))
                                           ElseIf Company.Describe(f).Contains("Occured Error") Then
                                               ' The report builder also hands its file to the system's PDF reader, which this machine has not.
                                               f.Close()
                                           ElseIf TypeOf f Is PR_Register Then
                                               f.Close()
                                           End If
                                       End Sub, Sub() co.Press("ActPR_Register"))
        Assert.Contains("Payroll Register Report", text)
        Assert.Contains("Lee, Ann", text)
        Assert.Contains("811.80", text)
    End Sub
    <Fact>
    Public Sub EmployeeList_PrintsTheEmployeesAsTheListShowsThem()
        co.AddEmployee("101", "Lee", "PA", 25D, 40)

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_ActivitiesForm AndAlso f.Tag Is Nothing Then
                                                f.Tag = "printing"
                                                Company.Later(f, DirectCast(f, PR_ActivitiesForm).ActPrint)
                                            ElseIf TypeOf f Is PR_ActivitiesForm Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton3"))
        Assert.Contains("Employee ID | Last Name | First Name", report)
        Assert.Contains("101 | Lee | Ann", report)
    End Sub

    <Fact>
    Public Sub EmployerAnnualSWT_TotalsEachMonthsWagesAndStateWithholding()
        co.AddBusiness()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            ' An employee subject to the state's unemployment tax, as the report lists them.
            db.PR_EmployeeInfo.Single.SUI = True
            db.SubmitChanges()
        End Using
        co.PayGrossToNet(id)

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_EmployerAnnualSWTReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim swt = DirectCast(f, PR_EmployerAnnualSWTReport)
                                                swt.ComboBox1.SelectedItem = "2026"
                                                swt.ComboBox2.SelectedItem = "PA"
                                                Company.Later(f, swt.ActOk)
                                            ElseIf TypeOf f Is PR_EmployerAnnualSWTReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton44"))
        Assert.Contains("December | 1,000.00 | 1,000.00 | 30.70", report)
    End Sub

    <Fact>
    Public Sub EmployerAnnualSUI_ListsEachEmployeesStateUnemploymentWages()
        co.AddBusiness()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            db.PR_EmployeeInfo.Single.SUI = True
            db.SubmitChanges()
        End Using
        co.PayGrossToNet(id)

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_EmployerAnnualSUIReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim sui = DirectCast(f, PR_EmployerAnnualSUIReport)
                                                sui.ComboBox1.SelectedItem = "2026"
                                                sui.ComboBox2.SelectedItem = "PA"
                                                Company.Later(f, sui.ActOk)
                                            ElseIf TypeOf f Is PR_EmployerAnnualSUIReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton43"))
        ' Employee, name (its separators are hidden strings), wages subject to the tax, other wages.
        Assert.Matches("\| 101 \| Lee\S*Ann\S* \| 1000\.00 \| 0 \|", report)
    End Sub

    <Fact>
    Public Sub NewEmployees_PrintsTheStatesEmployeesHiredInTheDates()
        co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Dim before = Environment.CurrentDirectory
        Environment.CurrentDirectory = co.Folder
        Try
            ' The builder saves its PDF beside the program (here, where it runs) and hands it to the system's PDF reader, which this machine has not.
            Dim report = Company.ReportText(Sub(f)
                                                If TypeOf f Is PR_NewEmployeeReport AndAlso f.Tag Is Nothing Then
                                                    f.Tag = "chosen"
                                                    Dim ne = DirectCast(f, PR_NewEmployeeReport)
                                                    ne.c1DateEdit1.Text = "01/01/2026"
                                                    ne.C1DateEdit2.Text = "01/31/2026"
                                                    Company.Later(f, ne.ActOk)
                                                ElseIf Company.Describe(f).Contains("Unable to create the document") OrElse TypeOf f Is PR_NewEmployeeReport Then
                                                    f.Close()
                                                End If
                                            End Sub, Sub() co.Press("RibbonButton30"))
            Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout ELVABEX_Current_State_NEW_Employees_Report.pdf -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Contains("NEW Employees Report", text)
            Assert.Contains("No. Employees Hired: 1", text)
            Assert.Matches("Ann\s+Lee\s+123-456789\s+01/05/2026", text)
        Finally
            Environment.CurrentDirectory = before
        End Try
    End Sub

    <Fact>
    Public Sub MiscDeductions_TotalsEachEmployeesChosenDeductionsOfTheDates()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        Dim dues As Long
        Using db = co.Context()
            ' A miscellaneous deduction of the setup list (code 4), withheld on the check.
            Dim d As New PR_Descriptions With {.Description = "Union Dues", .CodeID = 4}
            db.PR_Descriptions.InsertOnSubmit(d)
            db.SubmitChanges()
            db.PR_MiscDeduction.InsertOnSubmit(New PR_MiscDeduction With {.IdDescription = d.Id, .CreateDate = Now})
            db.PR_DeductionInformation.InsertOnSubmit(New PR_DeductionInformation With {.PostID = db.Main_CheckRegister.Single.Id, .IdDescription = d.Id, .Amount = 35D})
            db.SubmitChanges()
            dues = d.Id
        End Using

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_MiscDeductionReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim md = DirectCast(f, PR_MiscDeductionReport)
                                                md.c1DateEdit1.Text = "12/01/2026"
                                                md.C1DateEdit2.Text = "12/31/2026"
                                                md.C1FlexGrid2(1, 1) = dues.ToString
                                                md.CheckBox2.Checked = True
                                                Company.Later(f, md.ActOk)
                                            ElseIf TypeOf f Is PR_MiscDeductionReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton41"))
        Assert.Contains("Employee ID | Employee Name | Union Dues | Total", report)
        Assert.Contains("101 | Lee, Ann | 35.00 | 35.00", report)
        Assert.Contains("Total | 1 Employees | 35.00 | 35.00", report)
    End Sub

    <Fact>
    Public Sub QuarterlySubjectSUIWages_ListsEachEmployeesSubjectAndTaxableWagesOfTheState()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            ' Working in Pennsylvania, insured under Colorado's unemployment tax (the SUI state the employee screen picks from the customer's states).
            db.PR_EmployeeInfo.Single.SUICode = "Colorado"
            db.SubmitChanges()
        End Using
        co.PayGrossToNet(id)
        Using db = co.Context()
            ' The state's SUI wage limit of the year (position 2), as its rates and limits screen keeps it.
            db.PR_StateTaxes.InsertOnSubmit(New PR_StateTaxes With {.State = "Colorado", .Year = 2026, .PosID = 2, .Rate = 600})
            db.SubmitChanges()
        End Using
        ' The state tab's year, quarter and state.
        Dim boxes = co.Main.c1Ribbon1.Tabs(4).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonNumericBox).ToList
        boxes(0).Value = 2026
        boxes(1).Value = 4
        Dim states = co.Main.c1Ribbon1.Tabs(4).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonComboBox).Single
        states.SelectedIndex = states.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem).ToList.FindIndex(Function(i) i.Text = "Colorado")

        ' Colorado's button of the report.
        Dim report = Company.ReportText(Sub(f)
                                        End Sub, Sub() co.Press("RibbonButton73"))
        Assert.Contains("Quarterly Subject SUI Wages - Colorado - Quarter 4, 2026", report)
        Assert.Contains("101 | Lee, Ann | 1,000.00 | 400.00 | 600.00", report)
        Assert.Contains("Total | 1 Employees | 1,000.00 | 400.00 | 600.00", report)
    End Sub

    <Fact>
    Public Sub W2Report_PrintsTheScreensListOfTheYearsW2s()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            db.PR_W2Information.InsertOnSubmit(New PR_W2Information With {.EmpID = id, .Year = 2025, .FieldVoid = False, .Field1 = 52000D,
                                                                            .Field14b_1Code = "", .Field14b_2Code = "", .CreateDate = Date.Today})
            db.SubmitChanges()
        End Using
        ' The federal tab's year and quarter.
        Dim boxes = co.Main.c1Ribbon1.Tabs(3).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonNumericBox).ToList
        boxes(0).Value = 2025
        boxes(1).Value = 4

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_W2Report AndAlso f.Tag Is Nothing Then
                                                f.Tag = "printing"
                                                Company.Later(f, DirectCast(f, PR_W2Report).ActPrintReport)
                                            ElseIf TypeOf f Is PR_W2Report Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton19"))
        Assert.Contains("Emp. ID | Emp. Type | SM | AUX | Employee Name", report)
        Assert.Contains(" | True | 101 |  |  | Lee, Ann", report)
    End Sub

End Class
