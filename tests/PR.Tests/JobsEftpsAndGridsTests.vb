' Drives three screens through their ribbon buttons and reads their grids: the EFTPS social
' security and Medicare figures, the overtime compensation grid, and the check register list.
' TypeDates holds the shared steps. It waits for the screen, types 12/1/2026 and 12/31/2026 into
' the two date boxes, moves focus past the To box, hands the screen to a read callback and then
' closes it. Checks come either from the company's gross-to-net job or from AddCheck, which
' inserts a check with fixed pay lines straight into the database.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>
''' The EFTPS screen's figures and the overtime compensation and check register screens' own grids,
''' from the company's checks of the dates typed there.
''' </summary>
<Collection("PR")>
Public Class JobsEftpsAndGridsTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' Opens a screen from its ribbon button and, once it is shown, types the dates and leaves the
    ''' To date as the user does (message boxes are closed); read gets the screen before it closes.
    ''' </summary>
    Private Sub TypeDates(Of T As Form)(ByVal button As String, ByVal dates As Func(Of T, C1.Win.C1Input.C1DateEdit()), ByVal nextBox As Func(Of T, Control), ByVal read As Action(Of T))
        ' Message boxes raised while the screen works are closed so the job is not held up. The
        ' Tag keeps a later call for the same screen from typing the dates a second time.
        Company.Answering(Sub(f)
                              If f.GetType.Name = "MessageBoxForm" Then
                                  f.Close()
                              ElseIf TypeOf f Is T AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim screen = DirectCast(f, T)
                                  ' BeginInvoke queues the typing on the form's UI thread, so it
                                  ' runs after this handler has returned rather than in the middle
                                  ' of the form being shown.
                                  f.BeginInvoke(New Action(Sub()
                                                               Dim boxes = dates(screen)
                                                               boxes(0).Value = New Date(2026, 12, 1)
                                                               ' Focus moves to the To box before its value is set
                                                               ' and then on to nextBox, so the To box is left
                                                               ' holding the typed value, just as when a user tabs
                                                               ' out of it.
                                                               boxes(1).Focus()
                                                               boxes(1).Value = New Date(2026, 12, 31)
                                                               nextBox(screen).Focus()
                                                               read(screen)
                                                               f.Close()
                                                           End Sub))
                              End If
                          End Sub, Sub() co.Press(button))
    End Sub

    <Fact>
    Public Sub Eftps_SocialSecurityAndMedicareAreTheChecksWithheldPlusTheEmployersShare()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        co.PayGrossToNet(co.AddEmployee("102", "Park", "PA", 18.5D, 40))
        Dim withheld As New Dictionary(Of Long, Decimal)
        Using db = co.Context()
            For Each d In {PR_DeductionDefault._SocialSecurity, PR_DeductionDefault._Medicare}
                ' Each line's amount is summed as an absolute value, so the totals are the same
                ' whether withholding is stored as negative or positive amounts. ToList makes the
                ' sum run in memory.
                withheld(d) = db.PR_DeductionInformation.Where(Function(x) x.IdDescription = CLng(d)).ToList.Sum(Function(x) Math.Abs(x.Amount.Value))
            Next
        End Using

        Dim shown As String() = Nothing
        ' Column 1 of grid rows 10 and 11 holds the social security and Medicare totals, in the
        ' order the asserts below read them.
        TypeDates(Of PR_EFTPS)("RibbonButton38", Function(s) {s.c1DateEdit1, s.C1DateEdit2}, Function(s) s.MaskedTextBox1,
                               Sub(s) shown = {CStr(s.C1FlexGrid1(10, 1)), CStr(s.C1FlexGrid1(11, 1))})

        ' The employer pays as much again as the employees' social security (6.2%) and Medicare (1.45%).
        Assert.True(withheld(PR_DeductionDefault._SocialSecurity) > 0)
        ' StartsWith lets the cell carry more text after the two-decimal figure. For example,
        ' 62.00 withheld on one 1,000.00 week plus the equal employer share would show as 124.00.
        Assert.StartsWith((2 * withheld(PR_DeductionDefault._SocialSecurity)).ToString("0.00"), shown(0))
        Assert.StartsWith((2 * withheld(PR_DeductionDefault._Medicare)).ToString("0.00"), shown(1))
    End Sub

    ''' <summary>A check of 11 December 2026 paid to the employee for 40 regular and some overtime hours (minutes, as the entries keep them).</summary>
    Private Sub AddCheck(ByVal id As Long, ByVal number As String, ByVal overtimeMinutes As Integer, Optional ByVal paid As Date = #12/11/2026#)
        Using db = co.Context()
            Dim check As New Main_CheckRegister With {.CheckType = 2, .CheckDate = paid, .CheckNumber = number, .IdEmployee = id, .CheckVoid = False,
                                                      .CheckTotalAmount = 900D, .IdCheckingAccount = 1, .PrEntryMethod = 1, .CreateDate = Now}
            ' Hours are kept in minutes, so 40 regular hours are 2400. Overtime is paid at 37.5 an
            ' hour (1.5 × 25), so 300 minutes give 5 × 37.5 = 187.50 and a pay line total of
            ' 1,187.50. The check total stays a fixed 900.00.
            check.PR_PayInformation.Add(New PR_PayInformation With {.IdDescription = 1, .PayType = True, .RegHours = 40 * 60, .RegAmount = 1000D, .OTHours = overtimeMinutes,
                                                                    .OTAmount = overtimeMinutes / 60 * 37.5D, .DTHours = 0, .DTAmount = 0, .TotalAmount = 1000D + overtimeMinutes / 60 * 37.5D,
                                                                    .StateCode = "PA", .SUICode = "PA"})
            db.Main_CheckRegister.InsertOnSubmit(check)
            db.SubmitChanges()
        End Using
    End Sub

    <Fact>
    Public Sub OvertimeCompensation_GridShowsTheOvertimeHoursOfTheWeek()
        ' 45 hours in the week: 40 regular and 5 overtime.
        AddCheck(co.AddEmployee("101", "Lee", "PA", 25D, 40), "1001", 5 * 60)

        Dim rows As New List(Of String)
        TypeDates(Of PR_OvertimeCompensation)("RibbonButton29", Function(s) {s.c1DateEdit1, s.C1DateEdit2}, Function(s) s.cmbState,
                                              Sub(s)
                                                  ' Row 0 holds the column captions and columns 1 to 8
                                                  ' hold the figures. GetDataDisplay returns each
                                                  ' cell's text as formatted on screen.
                                                  For r = 0 To s.C1FlexGrid1.Rows.Count - 1
                                                      rows.Add(String.Join(" | ", Enumerable.Range(1, 8).Select(Function(c) s.C1FlexGrid1.GetDataDisplay(r, c))))
                                                  Next
                                              End Sub)

        Assert.Equal("Employee ID | Employee Name | Regular Hours | Regular Wages | Overtime Hours | Overtime Wages | Double Time Hours | Double Time Wages", rows(0))
        ' The stored minutes come back as hours: 2400 shows as 40.00 and 300 as 5.00. The 187.50
        ' overtime wage is the amount AddCheck stored.
        Assert.Equal("101 | Lee, Ann | 40.00 | 1,000.00 | 5.00 | 187.50 | 0.00 | 0.00", rows(1))
    End Sub

    <Fact>
    Public Sub CheckRegister_GridListsTheChecksOfTheDates()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        AddCheck(id, "1001", 0)
        ' Of the three checks, 12/18 falls inside the typed dates and 11/13 falls before them, so
        ' only checks 1001 and 1002 are expected in the list.
        AddCheck(id, "1002", 0, #12/18/2026#)
        AddCheck(id, "1000", 0, #11/13/2026#)

        Dim rows As New List(Of String)
        TypeDates(Of PR_CheckRegisterInformaton)("RibbonButton35", Function(s) {s.c1DateEdit1, s.C1DateEdit2}, Function(s) s.ComboBox2,
                                                 Sub(s)
                                                     ' Enter in the To date lists the checks.
                                                     s.C1DateEdit2.Focus()
                                                     ' OnKeyPress is protected on Control, so it is
                                                     ' called by reflection with character 13 (Enter).
                                                     ' This raises the To box's KeyPress as a typed key
                                                     ' would.
                                                     GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(s.C1DateEdit2, {New KeyPressEventArgs(ChrW(13))})
                                                     ' Starting at row 1 skips the caption row. The last
                                                     ' row read is the total line.
                                                     For r = 1 To s.C1FlexGrid1.Rows.Count - 1
                                                         rows.Add(String.Join(" | ", Enumerable.Range(1, 5).Select(Function(c) s.C1FlexGrid1.GetDataDisplay(r, c))))
                                                     Next
                                                 End Sub)

        ' The total row counts the two checks in range and adds 900.00 + 900.00 = 1,800.00.
        Assert.Equal({"12/11/2026 | 1001 | 101 | Lee, Ann | 900.00", "12/18/2026 | 1002 | 101 | Lee, Ann | 900.00", "Total | 2 Checks |  |  | 1,800.00"}, rows)
    End Sub
End Class
