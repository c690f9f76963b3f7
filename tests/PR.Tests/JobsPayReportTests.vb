' Drives the pay-line reports end to end. Each test pays one employee through
' Company.PayGrossToNet, writes extra pay or pre-tax deduction lines straight into the database,
' opens a report screen by pressing a ribbon button, fills in its dates and options, and asserts
' on the text the report viewer shows. AddPreTaxDeduction and AddCheckLine write rows as the setup
' and gross-to-net screens would. AddCheckLine needs the single check that PayGrossToNet leaves,
' so it must run after that call. Report wraps Company.ReportText with a handler that fills the
' typed screen once and closes it whenever it is seen again.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The payroll reports of the pay lines (401K, Simple IRA, tips credit, summary, earnings), from the ribbon to the report viewer.</summary>
<Collection("PR")>
Public Class JobsPayReportTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test starts from its own company with
    ''' the PA and CA states, and Dispose releases that company afterwards.
    ''' </summary>
    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>A pre-tax deduction as the deduction setup screen saves it: its type of listPreTaxType and its W-2 box 12 code.</summary>
    Private Function AddPreTaxDeduction(ByVal name As String, ByVal taxType As Short, ByVal box12 As String) As Long
        ' The description row is submitted on its own first, so its generated Id exists before the
        ' pre-tax deduction row points at it. That Id is what check lines and report screens then
        ' use to name the deduction.
        Using db = co.Context()
            Dim description As New PR_Descriptions With {.CodeID = 5, .Description = name, .CreateDate = Now}
            db.PR_Descriptions.InsertOnSubmit(description)
            db.SubmitChanges()
            ' The deduction is flagged for FWT but not for FICA or MED. The taxType argument is
            ' what tells the plans apart: the SIMPLE IRA test adds one of type 4 and one of type
            ' 1, and its report keeps only the first.
            db.PR_PreTaxDeduction.InsertOnSubmit(New PR_PreTaxDeduction With {.IdDescription = description.Id, .TaxType = taxType, .TaxMethod = 0,
                .FWT = True, .FICA = False, .MED = False, .W2Field1 = box12, .W2Field2 = "Fed Deg W2 Box", .Limit = 0, .AllowChange = True, .CreateDate = Now})
            db.SubmitChanges()
            Return description.Id
        End Using
    End Function

    ''' <summary>Adds a line to the employee's check as the gross-to-net entry writes them: a pay line, or a pre-tax deduction line.</summary>
    Private Sub AddCheckLine(ByVal idDescription As Long, ByVal amount As Decimal, ByVal payType As Boolean)
        Using db = co.Context()
            ' Single fails unless the register holds exactly one check, so this must follow a
            ' single PayGrossToNet call with no other check written.
            Dim check = db.Main_CheckRegister.Single
            ' The line sits beside the check's existing lines and leaves its CheckTotalAmount
            ' alone. Reports therefore still show the net pay PayGrossToNet computed, such as
            ' 811.80 in the summary test even with a 50.00 deduction line. PayType True makes a
            ' pay line and False a deduction line.
            db.PR_PayInformation.InsertOnSubmit(New PR_PayInformation With {.PostID = check.Id, .PayType = payType, .IdDescription = idDescription, .TaxMethod = 0,
                .RegHours = 0, .OTHours = 0, .DTHours = 0, .TotalAmount = amount, .StateCode = "PA", .SUICode = "PA", .StateOtherCode = "PA"})
            db.SubmitChanges()
        End Using
    End Sub

    ''' <summary>Opens the report screen of the ribbon button, lets choose set its options (it returns the screen's OK button) and returns the text the viewer shows.</summary>
    Private Function Report(Of T As Form)(ByVal button As String, ByVal choose As Func(Of T, Button)) As String
        Return Company.ReportText(Sub(f)
                                      ' The Tag marks the first time a screen of type T is seen.
                                      ' That time, choose fills it and its OK button is handed to
                                      ' Company.Later; any later sighting, with the Tag already
                                      ' set, is closed so the run can finish.
                                      If TypeOf f Is T AndAlso f.Tag Is Nothing Then
                                          f.Tag = "chosen"
                                          Company.Later(f, choose(DirectCast(f, T)))
                                      ElseIf TypeOf f Is T Then
                                          f.Close()
                                      End If
                                  End Sub, Sub() co.Press(button))
    End Function

    <Fact>
    Public Sub Report401K_TotalsEachEmployeesDeferralsWithTaxID()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        ' A 50.00 401(k) deferral with W-2 box 12 code D, on top of the 1,000.00 check (25.00 × 40
        ' hours).
        AddCheckLine(AddPreTaxDeduction("401(k) Plan", 1, "D"), 50D, False)

        ' December's dates cover the check PayGrossToNet writes, which the SIMPLE IRA row below
        ' shows as dated 12/11/2026.
        Dim text = Report(Of PR_401KReport)("RibbonButton36", Function(s)
                                                                   s.c1DateEdit1.Text = "12/01/2026"
                                                                   s.C1DateEdit2.Text = "12/31/2026"
                                                                   s.CheckBox2.Checked = True
                                                                   Return s.ActOk
                                                               End Function)
        Assert.Contains("Employee ID | Employee Name | Tax ID | Gross Wages | 401(k) Deferral", text)
        Assert.Contains("101 | Lee, Ann | 123-456789 | 1,000.00 | 50.00", text)
        Assert.Contains("Total | 1 Employees |  | 1,000.00 | 50.00", text)
    End Sub

    <Fact>
    Public Sub SimpleIRA_ListsTheEmployeesChecksWithSimpleDeferrals()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        ' Two pre-tax lines of different types go on the same check. The report is expected to
        ' list only the type 4 line of 40.00, so the 50.00 401(k) line must be left out of it.
        AddCheckLine(AddPreTaxDeduction("SIMPLE IRA", 4, "S"), 40D, False)
        AddCheckLine(AddPreTaxDeduction("401(k) Plan", 1, "D"), 50D, False)

        Dim text = Report(Of PR_SimpleIRAReport)("RibbonButton37", Function(s)
                                                                        s.c1DateEdit1.Text = "12/01/2026"
                                                                        s.C1DateEdit2.Text = "12/31/2026"
                                                                        s.C1FlexGrid6(0, 1) = "101"
                                                                        s.CheckBox2.Checked = True
                                                                        Return s.ActOk
                                                                    End Function)
        Assert.Matches("101 \| Lee, Ann \| 12/11/2026 \| \d+ \| 1,000\.00 \| 40\.00", text)
        Assert.Contains("Total | 1 Checks |  |  | 1,000.00 | 40.00", text)
    End Sub

    <Fact>
    Public Sub TipsCredit_CountsTheTipsAboveTheMinimumWage()
        ' 40 hours at 2.13 are 85.20 of wages; 120.80 of the tips bring them to 5.15 an hour.
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 2.13D, 40))
        ' Cash tips of 300.00 go in as a pay line, with PayType True and the default cash-tips
        ' description as its Id.
        AddCheckLine(PR_PayTypeDefault._Tips_Cash, 300D, True)

        Dim text = Report(Of PR_TipsCreditReport)("RibbonButton11", Function(s)
                                                                         s.c1DateEdit1.Text = "12/01/2026"
                                                                         s.C1DateEdit2.Text = "12/31/2026"
                                                                         s.cmbState.SelectedItem = "PA"
                                                                         Return s.ActOk
                                                                     End Function)
        ' After the 40.00 hours, the 85.20 of wages and the 300.00 of tips come 300.00 − 120.80 =
        ' 179.20 of tips above the minimum wage. The last column is 179.20 × 7.65 percent =
        ' 13.7088, shown as 13.71.
        Assert.Contains("101 | Lee, Ann | 40.00 | 85.20 | 300.00 | 179.20 | 13.71", text)
    End Sub

    <Fact>
    Public Sub Summary_TotalsEachEmployeesPayAndTheChosenPreTaxDeductions()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        ' The deduction's Id is kept because the summary screen's grid takes it as the chosen
        ' pre-tax deduction, and that choice names a column of the report.
        Dim id401K = AddPreTaxDeduction("401(k) Plan", 1, "D")
        AddCheckLine(id401K, 50D, False)

        Dim text = Report(Of PR_SummaryReport)("RibbonButton2", Function(s)
                                                                     s.c1DateEdit1.Text = "12/01/2026"
                                                                     s.C1DateEdit2.Text = "12/31/2026"
                                                                     s.C1FlexGrid2(1, 1) = id401K.ToString
                                                                     Return s.ActOk
                                                                 End Function)
        Assert.Contains("Employee ID | Employee Name | Checks | Gross Wages | 401(k) Plan | Taxes And Deductions | Net Pay", text)
        ' Taxes and deductions of 188.20 are 1,000.00 − 811.80, the net pay PayGrossToNet left on
        ' the check. The 50.00 401(k) line appears in its own column instead.
        Assert.Contains("101 | Lee, Ann | 1 | 1,000.00 | 50.00 | 188.20 | 811.80", text)
    End Sub

    <Fact>
    Public Sub Earnings_ListsEachEmployeesHoursAndPayByPayType()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        ' A 300.00 cash-tips pay line with no hours, added beside the 40-hour regular pay.
        AddCheckLine(PR_PayTypeDefault._Tips_Cash, 300D, True)

        Dim text = Report(Of PR_EarningsReport)("RibbonButton34", Function(s)
                                                                       s.c1DateEdit1.Text = "12/01/2026"
                                                                       s.C1DateEdit2.Text = "12/31/2026"
                                                                       s.cmbState.SelectedItem = "PA"
                                                                       Return s.ActOk
                                                                   End Function)
        Assert.Contains("101 | Lee, Ann | Regular Pay | 40.00 | 1,000.00", text)
        Assert.Contains("101 | Lee, Ann | Cash Tips | 0.00 | 300.00", text)
        ' The employee total adds both pay types: 40.00 + 0.00 hours and 1,000.00 + 300.00 of pay.
        Assert.Contains(" |  | Employee Total | 40.00 | 1,300.00", text)
    End Sub

End Class
