' Tests the hours and contractor reports of the main ribbon. Each test seeds rows straight into
' the database: time cards, vacation and sick balances, contractor checks, or the check a vacation
' update writes. It then opens a report through Company.ReportText, whose callback sets the
' report's choices and presses OK. On its second appearance the callback closes the report screen.
' Assertions look for rows and totals in the text the report produces. Every row has its columns
' joined by " | ", and hours are shown as h:m.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The reports of hours and contractors of the main window's ribbon, from the company's cards, balances and checks to the report viewer.</summary>
<Collection("PR")>
Public Class JobsTimeReportTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh Company per test, disposed after it.
    ''' </summary>
    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>A card of two days as the time card screen saves them: 8:00-12:00 and 12:30-17:00, then a day with an hour's overtime.</summary>
    Private Sub AddTimeCard(ByVal id As Long)
        ' Each call saves one card with its two days in a single SubmitChanges. Two calls for
        ' different employees give two separate cards.
        Using db = co.Context()
            Dim card As New PR_TimeCard With {.EmployeeID = id, .TimeCardDaily = True, .CreateDate = Now}
            card.PR_TimeCardDetails.Add(New PR_TimeCardDetails With {.DateTimeCard = New Date(2026, 12, 7), .DateTimeIn1 = New Date(2026, 12, 7, 8, 0, 0),
                .DateTimeOut1 = New Date(2026, 12, 7, 12, 0, 0), .DateTimeIn2 = New Date(2026, 12, 7, 12, 30, 0), .DateTimeOut2 = New Date(2026, 12, 7, 17, 0, 0),
                .TotalTime = 510, .BreakTime = 30, .RegHours = 510, .OTHours = 0, .DTHours = 0})
            ' The second day runs 540 minutes with no second pair of times and no break. Of these,
            ' 480 are regular and 60 are overtime.
            card.PR_TimeCardDetails.Add(New PR_TimeCardDetails With {.DateTimeCard = New Date(2026, 12, 8), .DateTimeIn1 = New Date(2026, 12, 8, 8, 0, 0),
                .DateTimeOut1 = New Date(2026, 12, 8, 17, 0, 0), .TotalTime = 540, .BreakTime = 0, .RegHours = 480, .OTHours = 60, .DTHours = 0})
            db.PR_TimeCard.InsertOnSubmit(card)
            db.SubmitChanges()
        End Using
    End Sub

    ''' <summary>
    ''' details set to False gives the summary, one row per employee. True ticks RadioButton2 and
    ''' gives one row per day.
    ''' </summary>
    Private Function TimeCardReport(ByVal details As Boolean) As String
        Return Company.ReportText(Sub(f)
                                      If TypeOf f Is PR_TimecardReport AndAlso f.Tag Is Nothing Then
                                          f.Tag = "chosen"
                                          Dim tc = DirectCast(f, PR_TimecardReport)
                                          tc.c1DateEdit1.Text = "12/01/2026"
                                          tc.C1DateEdit2.Text = "12/31/2026"
                                          tc.RadioButton2.Checked = details
                                          Company.Later(f, tc.ActOk)
                                      ElseIf TypeOf f Is PR_TimecardReport Then
                                          f.Close()
                                      End If
                                  End Sub, Sub() co.Press("RibbonButton60"))
    End Function

    <Fact>
    Public Sub TimeCardSummary_TotalsEachEmployeesHoursOfTheDates()
        AddTimeCard(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        AddTimeCard(co.AddEmployee("102", "Kim", "PA", 20D, 40))

        Dim report = TimeCardReport(False)
        Assert.Contains("Employee ID | Employee Name | Regular | Overtime | Double Time", report)
        ' Regular time is 510 plus 480, which is 990 minutes, or 16:30. Overtime is 60 minutes,
        ' shown as 1:0.
        Assert.Contains("101 | Lee, Ann | 16:30 | 1:0 | 0:0", report)
        Assert.Contains("102 | Kim, Ann | 16:30 | 1:0 | 0:0", report)
        ' With two employees the totals double: 1980 regular minutes make 33:0, and overtime comes
        ' to 2:0.
        Assert.Contains("Total |  | 33:0 | 2:0 | 0:0", report)
    End Sub

    <Fact>
    Public Sub TimeCardDetails_ListEachDayOfTheCards()
        AddTimeCard(co.AddEmployee("101", "Lee", "PA", 25D, 40))

        Dim report = TimeCardReport(True)
        ' The date is built with ToShortDateString, so the expected text follows the current
        ' culture, as the report does.
        Assert.Contains("101 | Lee, Ann | " & New Date(2026, 12, 7).ToShortDateString & " | Mon | 08:00 | 12:00 | 12:30 | 17:00 | 0:30 | 8:30 | 0:0 | 0:0", report)
        ' The second day has no second pair of times, so those columns are empty, and its break
        ' shows as 0:0.
        Assert.Contains("101 | Lee, Ann | " & New Date(2026, 12, 8).ToShortDateString & " | Tue | 08:00 | 17:00 |  |  | 0:0 | 8:0 | 1:0 | 0:0", report)
        ' The details total adds only the hour columns, which is why the other cells are blank.
        Assert.Contains("Total |  |  |  |  |  |  |  |  | 16:30 | 1:0 | 0:0", report)
    End Sub

    <Fact>
    Public Sub LaborContractors_ListsTheChecksPaidToTheStatesContractors()
        ' The business row is added before any check is paid.
        co.AddBusiness()
        Dim contractor = co.AddEmployee("201", "Diaz", "PA", 25D, 40)
        Using db = co.Context()
            Dim e = db.PR_EmployeeInfo.Single(Function(x) x.Id = contractor)
            ' EmpType 3 and a business name make this employee the contractor the report lists.
            ' The second employee keeps its default type.
            e.EmpType = 3
            e.BusinessName = "Diaz Farm Labor"
            db.SubmitChanges()
        End Using
        co.PayGrossToNet(contractor)
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        ' The expected net is read from the contractor's own check and formatted with the report's
        ' separator and two decimals.
        Dim net = co.Checks.Single(Function(c) c.IdEmployee = contractor).CheckTotalAmount.Value.ToString("#,##0.00")

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_LaborContractorsReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim lc = DirectCast(f, PR_LaborContractorsReport)
                                                lc.c1DateEdit1.Text = "12/01/2026"
                                                lc.C1DateEdit2.Text = "12/31/2026"
                                                lc.cmbState.SelectedItem = "PA"
                                                Company.Later(f, lc.ActOk)
                                            ElseIf TypeOf f Is PR_LaborContractorsReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton45"))
        ' Matches is used because the check number column is only known to be digits. The gross is
        ' 1,000.00.
        Assert.Matches("201 \| Diaz, Ann \| Diaz Farm Labor \|  \| 12/11/2026 \| \d+ \| 1,000\.00 \| " & net, report)
        Assert.Contains("Report Total |  |  |  |  |  | 1,000.00 | " & net, report)
        ' The regular employee was paid in the same range but must not be listed.
        Assert.DoesNotContain("Lee", report)
    End Sub

    <Fact>
    Public Sub VacationAndSick_ShowsEachEmployeesHoursEarnedUsedAndLeft()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            ' The hours the vacation and sick update keeps (in minutes), and a check of the year that paid a day's vacation.
            db.PR_VacationAndSick.InsertOnSubmit(New PR_VacationAndSick With {.EmpID = id, .VacationTime = True, .Value1 = 40 * 60, .CreateDate = Now})
            db.PR_VacationAndSick.InsertOnSubmit(New PR_VacationAndSick With {.EmpID = id, .VacationTime = False, .Value1 = 24 * 60, .CreateDate = Now})
            Dim check As New Main_CheckRegister With {.CheckType = 2, .CheckDate = New Date(2026, 12, 11), .CheckNumber = "1001", .IdEmployee = id,
                                                      .CheckVoid = False, .CheckTotalAmount = 180D, .CreateDate = Now}
            ' This pay line pays 480 minutes. The report counts them as vacation used.
            check.PR_PayInformation.Add(New PR_PayInformation With {.IdDescription = 2, .PayType = True, .RegHours = 8 * 60, .Rate = 25, .TotalAmount = 200D})
            db.Main_CheckRegister.InsertOnSubmit(check)
            db.SubmitChanges()
        End Using

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_VacationAndSickReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim vs = DirectCast(f, PR_VacationAndSickReport)
                                                vs.c1DateEdit1.Text = "12/31/2026"
                                                ' With CheckBox1 ticked, the row carries a status
                                                ' column and a line for each check that paid
                                                ' vacation.
                                                vs.CheckBox1.Checked = True
                                                Company.Later(f, vs.ActOk)
                                            ElseIf TypeOf f Is PR_VacationAndSickReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton40"))
        ' Vacation shows earned 40:0, used 8:0 and left 32:0, since 40 minus 8 is 32. Sick time
        ' shows earned 24:0, none used, 24:0 left.
        Assert.Contains("101 | Lee, Ann | Active | 40:0 | 8:0 | 32:0 | 24:0 | 0:0 | 24:0", report)
        Assert.Contains(" | 12/11/2026 Check 1001 |  |  | 8:0 |  |  |  | ", report)
    End Sub

    <Fact>
    Public Sub VacationAndSickUpdate_SavesTheEarnedHoursTyped_WhichTheReportShows()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            ' The employee's vacation and sick rows as the employee screen saves them (accrued by pay period): no hours yet.
            db.PR_EmployeeInfo.Single(Function(e) e.Id = id).VacationAccrueType = 0
            db.PR_VacationAndSick.InsertOnSubmit(New PR_VacationAndSick With {.EmpID = id, .VacationTime = True, .Value1 = 0, .Value2 = 0, .CreateDate = Now})
            db.SubmitChanges()
        End Using
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_VacationAndSickUpdate AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim vs = DirectCast(f, PR_VacationAndSickUpdate)
                                  ' Earned, with the Carry cell left blank.
                                  Company.Type(vs.C1FlexGrid1, 1, 4, "40")
                                  Company.Later(f, vs.ActOk)
                              ElseIf TypeOf f Is PR_VacationAndSickUpdate Then
                                  Using db = co.Context()
                                      ' The screen is closed only after the typed hours reach the
                                      ' row, so the report below reads them.
                                      If db.PR_VacationAndSick.Single.Value1 > 0 Then f.Close()
                                  End Using
                              End If
                          End Sub, Sub() co.Press("RibbonButton51"))

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_VacationAndSickReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim vs = DirectCast(f, PR_VacationAndSickReport)
                                                vs.c1DateEdit1.Text = "12/31/2026"
                                                Company.Later(f, vs.ActOk)
                                            ElseIf TypeOf f Is PR_VacationAndSickReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton40"))
        ' Without CheckBox1 ticked, the row has no status column and no check lines. The 40 typed
        ' hours show as earned and left.
        Assert.Contains("101 | Lee, Ann | 40:0 | 0:0 | 40:0 | 0:0 | 0:0 | 0:0", report)
    End Sub
End Class
