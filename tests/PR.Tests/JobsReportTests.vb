' Runs the ribbon's payroll reports end to end against a throwaway company. Each test seeds
' employees and checks, presses a ribbon button, fills the report screen inside a
' Company.ReportText, PrintedText or Answering handler, and asserts on the text produced. Checks
' come either from Company.PayGrossToNet or from AddCheck, which writes a register row with one
' pay line and a fixed 30.00 of state withholding. Handlers use the form's Tag to fill a screen
' only once, then close it or an error box when either appears. Reports that only write a PDF are
' read back with pdftotext from the company folder, which is made the working directory for that
' run.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The payroll reports of the main window's ribbon, from the company's checks to the report viewer.</summary>
<Collection("PR")>
Public Class JobsReportTests
    Implements IDisposable

    ''' <summary>
    ''' Not ReadOnly, because the New Jersey test disposes this company and replaces it with one of
    ''' its own. Dispose then releases whichever company the field holds last.
    ''' </summary>
    Private co As New Company("PA,CA,Colorado")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub PayrollRegister_PrintsTheChecksOfTheDates()
        co.AddBusiness()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))

        ' Unlike the other tests, this text comes from Company.PrintedText. The Print button is
        ' found by its caption among the screen's direct controls, and Single fails unless exactly
        ' one button carries that caption.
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
        ' 811.80 is the net pay of the 1,000.00 check (25.00 × 40 hours) that PayGrossToNet
        ' writes.
        Assert.Contains("811.80", text)
    End Sub
    <Fact>
    Public Sub EmployeeList_PrintsTheEmployeesAsTheListShowsThem()
        co.AddEmployee("101", "Lee", "PA", 25D, 40)

        ' The activities screen opened by this button lists the employees. Its print action feeds
        ' the viewer, whose header and row are checked against the employee AddEmployee created.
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
                                                ' Both combo boxes are chosen by item text, here the
                                                ' year as a string and the state code.
                                                swt.ComboBox1.SelectedItem = "2026"
                                                swt.ComboBox2.SelectedItem = "PA"
                                                Company.Later(f, swt.ActOk)
                                            ElseIf TypeOf f Is PR_EmployerAnnualSWTReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton44"))
        ' December's row holds the 1,000.00 check's wages in both wage columns and the 30.70 of
        ' state tax withheld on it.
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
        ' The working directory is switched so the PDF lands in the company folder. The Finally
        ' block restores it even when an assertion fails, which keeps other tests' relative paths
        ' intact.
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
            ' pdftotext with -layout keeps the columns, and the "-" argument sends the text to the
            ' redirected standard output. Reading to the end before WaitForExit keeps a full
            ' output pipe from stalling the process.
            Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout ELVABEX_Current_State_NEW_Employees_Report.pdf -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Contains("NEW Employees Report", text)
            Assert.Contains("No. Employees Hired: 1", text)
            ' The expected hire date is built with ToShortDateString, so the match follows the
            ' current culture's date format.
            Assert.Matches("Ann\s+Lee\s+123-456789\s+" & New Date(2026, 1, 5).ToShortDateString, text)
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
            ' Submitted first so that d.Id exists before the setup row and the deduction line
            ' refer to it.
            db.SubmitChanges()
            db.PR_MiscDeduction.InsertOnSubmit(New PR_MiscDeduction With {.IdDescription = d.Id, .CreateDate = Now})
            ' The 35.00 line goes on the one check PayGrossToNet wrote; Single fails if any other
            ' check exists.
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
                                                ' The deduction's Id placed in the grid chooses it,
                                                ' which is why "Union Dues" names a column of the
                                                ' report.
                                                md.C1FlexGrid2(1, 1) = dues.ToString
                                                md.CheckBox2.Checked = True
                                                Company.Later(f, md.ActOk)
                                            ElseIf TypeOf f Is PR_MiscDeductionReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton41"))
        Assert.Contains("Employee ID | Employee Name | Union Dues | Total", report)
        Assert.Contains("101 | Lee, Ann | 35.00 | 35.00", report)
        ' With one employee and one deduction, the total row repeats the employee's 35.00.
        Assert.Contains("Total | 1 Employees | 35.00 | 35.00", report)
    End Sub

    <Fact>
    Public Sub QuarterlySubjectSUIWages_ListsEachEmployeesSubjectAndTaxableWagesOfTheState()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            ' Working in Pennsylvania, insured under Colorado's unemployment tax (the SUI state the employee screen picks from the customer's states).
            db.PR_EmployeeInfo.Single.SUICode = "CO"
            db.SubmitChanges()
        End Using
        co.PayGrossToNet(id)
        Using db = co.Context()
            ' The state's SUI wage limit of the year (position 2), as its rates and limits screen keeps it.
            db.PR_StateTaxes.InsertOnSubmit(New PR_StateTaxes With {.State = "CO", .Year = 2026, .PosID = 2, .Rate = 600})
            db.SubmitChanges()
        End Using
        ' The state tab's year, quarter and state.
        Dim boxes = co.Main.c1Ribbon1.Tabs(4).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonNumericBox).ToList
        boxes(0).Value = 2026
        boxes(1).Value = 4
        Dim states = co.Main.c1Ribbon1.Tabs(4).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonComboBox).Single
        ' FindIndex picks Colorado's position by its text. The report's title in the asserts shows
        ' the state, quarter and year taken from these ribbon controls, so the handler has no
        ' screen to fill.
        states.SelectedIndex = states.Items.Cast(Of C1.Win.C1Ribbon.RibbonItem).ToList.FindIndex(Function(i) i.Text = "Colorado")

        ' Colorado's button of the report.
        Dim report = Company.ReportText(Sub(f)
                                        End Sub, Sub() co.Press("RibbonButton73"))
        Assert.Contains("Quarterly Subject SUI Wages - Colorado - Quarter 4, 2026", report)
        ' All 1,000.00 of wages are subject to the tax. Against the year's limit of 600, 1,000.00
        ' − 600 = 400.00 lie above it and 600.00 are taxable.
        Assert.Contains("101 | Lee, Ann | 1,000.00 | 400.00 | 600.00", report)
        Assert.Contains("Total | 1 Employees | 1,000.00 | 400.00 | 600.00", report)
    End Sub

    <Fact>
    Public Sub W2Report_PrintsTheScreensListOfTheYearsW2s()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            ' A W-2 row of 2025 for the employee, the same year the federal tab is set to below.
            db.PR_W2Information.InsertOnSubmit(New PR_W2Information With {.EmpID = id, .Year = 2025, .FieldVoid = False, .Field1 = 52000D,
                                                                            .Field14b_1Code = "", .Field14b_2Code = "", .CreateDate = Date.Today})
            db.SubmitChanges()
        End Using
        ' The federal tab's year and quarter.
        Dim boxes = co.Main.c1Ribbon1.Tabs(3).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonNumericBox).ToList
        ' The tab's year, 2025, matches the W-2 row's year.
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

    ''' <summary>A check of the date paid to the employee by the screens' dates: its pay line of the state and the state tax withheld.</summary>
    Private Sub AddCheck(ByVal id As Long, ByVal paid As Date, ByVal number As String, ByVal wages As Decimal, ByVal state As String, Optional ByVal overtime As Decimal = 0)
        Using db = co.Context()
            ' The net is wages + overtime − 30.00, the check's only deduction, so a 1,000.00 check
            ' without overtime nets 970.00.
            Dim check As New Main_CheckRegister With {.CheckType = 2, .CheckDate = paid, .CheckNumber = number, .IdEmployee = id, .CheckVoid = False,
                                                      .CheckTotalAmount = wages + overtime - 30D, .PrEntryMethod = 1, .CreateDate = Now}
            ' Hours are kept in minutes: 40 × 60 = 2400 regular minutes, and any nonzero overtime
            ' amount gets 120 minutes, which the overtime report shows as 2.00 hours whatever the
            ' amount.
            check.PR_PayInformation.Add(New PR_PayInformation With {.IdDescription = 1, .PayType = True, .RegHours = 40 * 60, .RegAmount = wages, .OTHours = If(overtime = 0, 0, 120),
                                                                    .OTAmount = overtime, .DTHours = 0, .DTAmount = 0, .TotalAmount = wages + overtime, .StateCode = state, .SUICode = state, .WorkCompRate = 2})
            ' The pay and deduction lines are added through the check's child collections, so one
            ' SubmitChanges writes all three rows together.
            check.PR_DeductionInformation.Add(New PR_DeductionInformation With {.IdDescription = PR_DeductionDefault._StateWT, .Amount = 30D, .StateCode = state})
            db.Main_CheckRegister.InsertOnSubmit(check)
            db.SubmitChanges()
        End Using
    End Sub

    <Fact>
    Public Sub EmployerAnnualSWT_TotalsEachMonthsStateWagesAndTax()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            db.PR_EmployeeInfo.Single.SUI = True
            db.SubmitChanges()
        End Using
        ' Two checks in different months let each month's row be checked on its own: March at
        ' 1,000.00 and May at 1,200.00, each with 30.00 of state tax.
        AddCheck(id, New Date(2026, 3, 13), "1001", 1000D, "PA")
        AddCheck(id, New Date(2026, 5, 15), "1002", 1200D, "PA")

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_EmployerAnnualSWTReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim r = DirectCast(f, PR_EmployerAnnualSWTReport)
                                                r.ComboBox1.SelectedItem = "2026"
                                                r.ComboBox2.SelectedItem = "PA"
                                                Company.Later(f, r.ActOk)
                                            ElseIf TypeOf f Is PR_EmployerAnnualSWTReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton44"))
        ' The pattern accepts the amounts with or without a thousands separator and decimals.
        Assert.Matches("March \| 1,?000(\.00)? \| 1,?000(\.00)? \| 30", report)
        Assert.Matches("May \| 1,?200(\.00)? \| 1,?200(\.00)? \| 30", report)
    End Sub

    <Fact>
    Public Sub CheckRegister_ListsTheChecksOfTheDates()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        AddCheck(id, New Date(2026, 12, 11), "1001", 1000D, "PA")
        ' The November check lies outside the December dates, so only check 1001 is listed, at
        ' 1,000.00 − 30.00 = 970.00.
        AddCheck(id, New Date(2026, 11, 13), "1000", 800D, "PA")

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_CheckRegisterInformaton AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim r = DirectCast(f, PR_CheckRegisterInformaton)
                                                r.c1DateEdit1.Text = "12/01/2026"
                                                r.C1DateEdit2.Text = "12/31/2026"
                                                Company.Later(f, r.ActOk)
                                            ElseIf TypeOf f Is PR_CheckRegisterInformaton Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton35"))
        Assert.Contains("12/11/2026 | 1001 | 101 | Lee, Ann | 970.00", report)
        Assert.DoesNotContain("| 1000 |", report)
        Assert.Contains("Total | 1 Checks |  |  | 970.00", report)
    End Sub

    <Fact>
    Public Sub OvertimeCompensation_ListsEachEmployeesHoursAndWagesOfTheDatesAndState()
        ' Two employees in different states, each paid overtime; the asserts check the PA
        ' employee's row and that a total line exists.
        AddCheck(co.AddEmployee("101", "Lee", "PA", 25D, 40), New Date(2026, 12, 11), "1001", 1000D, "PA", 75D)
        AddCheck(co.AddEmployee("102", "Kim", "CA", 20D, 40), New Date(2026, 12, 11), "1002", 800D, "CA", 60D)

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_OvertimeCompensation AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim r = DirectCast(f, PR_OvertimeCompensation)
                                                r.c1DateEdit1.Text = "12/01/2026"
                                                r.C1DateEdit2.Text = "12/31/2026"
                                                Company.Later(f, r.ActOk)
                                            ElseIf TypeOf f Is PR_OvertimeCompensation Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton29"))
        ' 40.00 regular hours and 1,000.00 of regular wages, 2.00 overtime hours from AddCheck's
        ' 120 minutes with 75.00 of overtime pay, then zeros for double time.
        Assert.Contains("101 | Lee, Ann | 40.00 | 1,000.00 | 2.00 | 75.00 | 0.00 | 0.00", report)
        Assert.Contains("Total | ", report)
    End Sub

    <Fact>
    Public Sub WorkersCompensation_PrintsTheWagesOfTheDates()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            ' Marks the employee for workers' compensation before the check is written; AddCheck
            ' gives the pay line a WorkCompRate of 2.
            db.PR_EmployeeInfo.Single.WC = True
            db.SubmitChanges()
        End Using
        AddCheck(id, New Date(2026, 12, 11), "1001", 1000D, "PA")
        Dim before = Environment.CurrentDirectory
        Environment.CurrentDirectory = co.Folder
        Try
            ' The builder saves its PDF beside the program (here, where it runs) and hands it to the system's PDF reader, which this machine has not.
            Company.ReportText(Sub(f)
                                   If TypeOf f Is PR_WorkerCompensation AndAlso f.Tag Is Nothing Then
                                       f.Tag = "chosen"
                                       Dim r = DirectCast(f, PR_WorkerCompensation)
                                       r.c1DateEdit1.Text = "12/01/2026"
                                       r.C1DateEdit2.Text = "12/31/2026"
                                       Company.Later(f, r.ActOk)
                                   ElseIf Company.Describe(f).Contains("Error generating report") OrElse TypeOf f Is PR_WorkerCompensation Then
                                       f.Close()
                                   End If
                               End Sub, Sub() co.Press("RibbonButton31"))
            Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout WorkerCompensationReport.pdf -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim text = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Contains("WORKER'S COMPENSATION REPORT", text)
            ' The wages of the December check, 1,000.00, follow the employee's name in the PDF's
            ' text.
            Assert.Matches("Lee, Ann\s+1,000.00", text)
        Finally
            Environment.CurrentDirectory = before
        End Try
    End Sub

    <Fact>
    Public Sub NJ927_TakesTheRatesOfTheRatesScreen()
        ' The class's company is swapped for one holding only New Jersey, and the field's new
        ' value is what Dispose later releases.
        co.Dispose()
        co = New Company("New Jersey")
        Dim id = co.AddEmployee("101", "Lee", "NJ", 25D, 40)
        Using db = co.Context()
            ' Every existing state tax row is removed, so the 927 form can only take the rates
            ' typed into the rates screen below.
            db.PR_StateTaxes.DeleteAllOnSubmit(db.PR_StateTaxes)
            db.PR_EmployeeInfo.Single.SUI = True
            db.PR_EmployeeInfo.Single.SDI = True
            db.SubmitChanges()
        End Using
        ' One 2,000.00 check in November, inside quarter 4 of 2026.
        AddCheck(id, New Date(2026, 11, 13), "1001", 2000D, "NJ")
        ' The state tab's state, year and quarter.
        Dim states = co.Main.c1Ribbon1.Tabs(4).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonComboBox).Single
        ' Picks the first entry of the tab's state list; the company was created with New Jersey
        ' alone.
        states.SelectedIndex = 0
        Dim boxes = co.Main.c1Ribbon1.Tabs(4).Groups(0).Items.OfType(Of C1.Win.C1Ribbon.RibbonNumericBox).ToList
        boxes(0).Value = 2026
        boxes(1).Value = 4
        ' New Jersey's rates: the unemployment wage limit (1), the employer's unemployment rate (5),
        ' the employer's and worker's disability rates (7, 8) and the disability wage limit (14).
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_StateRatesLimitsSetup AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim s = DirectCast(f, PR_StateRatesLimitsSetup)
                                  Dim grid = DirectCast(s.Controls.Find("C1FlexGrid1", True).Single, C1.Win.C1FlexGrid.C1FlexGrid)
                                  ' Each pair holds a grid row and the value typed into column 4
                                  ' of that row.
                                  For Each row In {(1, "42300"), (5, "2.8"), (7, "0.5"), (8, "0.09"), (14, "165400")}
                                      Company.Type(grid, row.Item1, 4, row.Item2)
                                  Next
                                  ' OK goes through Company.Later only after all five values are
                                  ' typed, so the screen saves every one of them.
                                  Company.Later(f, s.ActOk)
                              End If
                          End Sub, Sub() co.Press("RibbonButton90"))

        ' Stays Nothing if the 927 screen never opens, and Assert.Equal then fails.
        Dim shown As String() = Nothing
        Company.Answering(Sub(f)
                              If TypeOf f Is NJ_927_20 Then
                                  Dim nj = DirectCast(f, NJ_927_20)
                                  shown = {nj.TextBox23.Text, nj.TextBox24.Text, nj.TextBox42.Text, nj.TextBox27.Text}
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("RibbonButton167"))
        ' On the 2,000.00 check, 2.8 percent is 56.00, 0.5 percent is 10.00 and 0.09 percent is
        ' 1.80, and 56.00 + 10.00 + 1.80 = 67.80.
        Assert.Equal({"56.00", "10.00", "1.80", "67.80"}, shown)
    End Sub

End Class
