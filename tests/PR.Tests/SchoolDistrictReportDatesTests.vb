Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>
''' Ohio's school district tax report, listing the district withholding of the checks between the
''' two dates typed on it once Enter is pressed in the To date.
''' </summary>
<Collection("PR")>
Public Class SchoolDistrictReportDatesTests
    Implements IDisposable

    Private ReadOnly co As New Company("OH,PA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the report from its ribbon button, types the dates (Nothing leaves a box empty) and
    ''' presses Enter in the To date; read gets the screen, and any error of the Enter, before it closes.
    ''' </summary>
    Private Sub EnterDates(ByVal fromDate As Date?, ByVal toDate As Date?, ByVal read As Action(Of OH_SchoolDistrictTaxReport, Exception))
        Company.Answering(Sub(f)
                              If f.GetType.Name = "MessageBoxForm" Then
                                  f.Close()
                              ElseIf TypeOf f Is OH_SchoolDistrictTaxReport AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim screen = DirectCast(f, OH_SchoolDistrictTaxReport)
                                  f.BeginInvoke(New Action(Sub()
                                                               For Each box In {Tuple.Create(screen.c1DateEdit1, fromDate), Tuple.Create(screen.C1DateEdit2, toDate)}
                                                                   If box.Item2.HasValue Then box.Item1.Value = box.Item2.Value Else box.Item1.Value = Nothing
                                                               Next
                                                               screen.C1DateEdit2.Focus()
                                                               Dim failure As Exception = Nothing
                                                               Try
                                                                   GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(screen.C1DateEdit2, {New KeyPressEventArgs(ChrW(13))})
                                                               Catch ex As Reflection.TargetInvocationException
                                                                   failure = ex.InnerException
                                                               End Try
                                                               read(screen, failure)
                                                               f.Close()
                                                           End Sub))
                              End If
                          End Sub, Sub() co.Press("RibbonButton208"))
    End Sub

    ''' <summary>A check of that day withholding 12.50 for school district 4501.</summary>
    Private Sub AddCheck(ByVal employee As Long, ByVal paid As Date)
        Using db = co.Context()
            Dim check As New Main_CheckRegister With {.CheckType = 2, .CheckDate = paid, .CheckNumber = "1001", .IdEmployee = employee, .CheckVoid = False,
                                                      .CheckTotalAmount = 900D, .IdCheckingAccount = 1, .PrEntryMethod = 1, .CreateDate = Now}
            check.PR_PayInformation.Add(New PR_PayInformation With {.IdDescription = 1, .PayType = True, .RegHours = 40 * 60, .RegAmount = 1000D, .TotalAmount = 1000D,
                                                                    .StateCode = "OH", .SUICode = "OH"})
            check.PR_DeductionInformation.Add(New PR_DeductionInformation With {.IdDescription = PR_DeductionDefault._StateWT, .Amount = 12.5D, .StateCode = "OH", .AddCode = "4501"})
            db.Main_CheckRegister.InsertOnSubmit(check)
            db.SubmitChanges()
        End Using
    End Sub

    <Fact>
    Public Sub ToDateBeforeTheFromDate_ListsTheFromDatesChecks()
        AddCheck(co.AddEmployee("101", "Lee", "OH", 25D, 40), #6/30/2026#)

        Dim rows As New List(Of String)
        EnterDates(#6/30/2026#, #4/1/2026#, Sub(s, failure)
                                                Assert.Null(failure)
                                                For r = 1 To s.C1FlexGrid1.Rows.Count - 1
                                                    rows.Add(String.Join(" | ", Enumerable.Range(2, 2).Select(Function(c) s.C1FlexGrid1.GetDataDisplay(r, c))))
                                                Next
                                            End Sub)

        ' The To date goes back to the From date, and the list holds that day's district withholding.
        Assert.Single(rows)
        Assert.StartsWith("Lee ", rows(0))
        Assert.EndsWith(" | 4501", rows(0))
    End Sub

    <Fact>
    Public Sub ListsTheChecksFederalWages()
        AddCheck(co.AddEmployee("101", "Lee", "OH", 25D, 40), #6/30/2026#)

        Dim wages As Object = Nothing
        EnterDates(#4/1/2026#, #6/30/2026#, Sub(s, failure)
                                                Assert.Null(failure)
                                                wages = s.C1FlexGrid1(1, 4)
                                            End Sub)

        ' The pay line is found under its own pay type, so its wages count.
        Assert.Equal(1000D, CDec(wages))
    End Sub

    <Fact>
    Public Sub EnterWithBothDatesEmpty_DoesNotFail()
        Dim screenFailure As Exception = New Exception("the screen was not reached")
        EnterDates(Nothing, Nothing, Sub(s, failure) screenFailure = failure)

        Assert.Null(screenFailure)
    End Sub
End Class
