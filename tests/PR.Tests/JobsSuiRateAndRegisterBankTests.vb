' Checks two screens against check rows that AddCheck writes straight into the database. The first
' is the employer annual SUI report's title rate and wage limit for the year chosen in it; the
' second is the check register's grid for the checking account chosen in it. Each test has its own
' Company, disposed after it. Each check written pays 1,000 of regular wages in California on a
' check total of 900.
Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>
''' The employer annual SUI report's rate and wage limit of the year chosen in it, and the check
''' register screen's grid of the checking account chosen in it.
''' </summary>
<Collection("PR")>
Public Class JobsSuiRateAndRegisterBankTests
    Implements IDisposable

    ''' <summary>
    ''' ReadOnly: one company for the whole test, created with the instance and disposed in Dispose.
    ''' </summary>
    Private ReadOnly co As New Company()

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>A wage check of the employee, written from the checking account, paying 1,000 in California.</summary>
    Private Sub AddCheck(ByVal id As Long, ByVal number As String, ByVal paid As Date, ByVal account As Long)
        Using db = co.Context()
            ' CheckTotalAmount is 900, unlike the pay line's 1,000, so a report showing 1000.00 is
            ' reading the pay line rather than the check total.
            Dim check As New Main_CheckRegister With {.CheckType = 2, .CheckDate = paid, .CheckNumber = number, .IdEmployee = id, .CheckVoid = False,
                                                      .CheckTotalAmount = 900D, .IdCheckingAccount = account, .PrEntryMethod = 1, .CreateDate = Now}
            ' RegHours is 40 * 60 = 2,400. All three state codes are CA, so the wages fall under
            ' California.
            check.PR_PayInformation.Add(New PR_PayInformation With {.IdDescription = 1, .PayType = True, .TaxMethod = 0, .RegHours = 40 * 60, .RegAmount = 1000D,
                                                                    .TotalAmount = 1000D, .StateCode = "CA", .SUICode = "CA", .StateOtherCode = "CA"})
            db.Main_CheckRegister.InsertOnSubmit(check)
            db.SubmitChanges()
        End Using
    End Sub

    <Fact>
    Public Sub EmployerAnnualSUI_ReadsTheRateOfTheYearChosen()
        co.AddBusiness()
        Dim id = co.AddEmployee("101", "Lee", "CA", 25D, 40)
        Using db = co.Context()
            db.PR_EmployeeInfo.Single.SUI = True
            ' California's SUI rate: 2.0% in 2026 (the row the employee's setup made), 3.4% in 2025, both to 7,000.
            db.PR_StateTaxes.Single.Rate = 2.0F
            ' For each year, PosID 1 holds the rate and PosID 2 the wage limit of 7,000.
            db.PR_StateTaxes.InsertAllOnSubmit({New PR_StateTaxes With {.State = "CA", .Year = 2026, .PosID = 2, .Rate = 7000},
                                                New PR_StateTaxes With {.State = "CA", .Year = 2025, .PosID = 1, .Rate = 3.4F},
                                                New PR_StateTaxes With {.State = "CA", .Year = 2025, .PosID = 2, .Rate = 7000}})
            db.SubmitChanges()
        End Using
        ' The check falls in 2025, the year chosen in the report, not the program's year of 2026.
        AddCheck(id, "1001", #12/12/2025#, 1)
        ' With the program's year at 2026, whose rate is 2.0, the title can show 3.4 only if it
        ' reads the rates of the year chosen in the report.
        Utility.g_Year = 2026

        Dim report = Company.ReportText(Sub(f)
                                            If TypeOf f Is PR_EmployerAnnualSUIReport AndAlso f.Tag Is Nothing Then
                                                f.Tag = "chosen"
                                                Dim sui = DirectCast(f, PR_EmployerAnnualSUIReport)
                                                sui.ComboBox1.SelectedItem = "2025"
                                                sui.ComboBox2.SelectedItem = "CA"
                                                Company.Later(f, sui.ActOk)
                                            ElseIf TypeOf f Is PR_EmployerAnnualSUIReport Then
                                                f.Close()
                                            End If
                                        End Sub, Sub() co.Press("RibbonButton43"))
        ' The title line: year, state, rate and wage limit (between the report's own separators).
        Assert.Contains("2025" & PRCompany.g_GetString(983778) & "CA" & PRCompany.g_GetString(983784) & 3.4D.ToString & PRCompany.g_GetString(983790) & "7000", report)
        ' Lee's 1,000 must be listed under 2025.
        Assert.Matches("\| 101 \| Lee\S*Ann\S* \| 1000\.00 \|", report)
    End Sub

    <Fact>
    Public Sub CheckRegister_GridListsTheChosenBanksChecks()
        Dim id = co.AddEmployee("101", "Lee", "CA", 25D, 40)
        Using db = co.Context()
            db.Main_CheckingAccounts.InsertOnSubmit(New Main_CheckingAccounts With {.BankName = "Second Bank", .AccountType = 1, .LastCheckNumber = 3000,
                                                                                      .RoutingNumber = "011000015", .AccountNumber = "222222"})
            db.SubmitChanges()
        End Using
        ' Check 2001 is written from account 1 and check 3001 from account 2, Second Bank; both
        ' fall inside the month the dates below cover.
        AddCheck(id, "2001", #12/11/2026#, 1)
        AddCheck(id, "3001", #12/18/2026#, 2)

        Dim listed As New List(Of String)
        Company.Answering(Sub(f)
                              If f.GetType.Name = "MessageBoxForm" Then
                                  f.Close()
                              ElseIf TypeOf f Is PR_CheckRegisterInformaton AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim s = DirectCast(f, PR_CheckRegisterInformaton)
                                  ' Queued with BeginInvoke so the dates and bank are set after
                                  ' this handler returns. Focus is moved after each date, as a
                                  ' user's tabbing would.
                                  f.BeginInvoke(New Action(Sub()
                                                               s.c1DateEdit1.Value = New Date(2026, 12, 1)
                                                               s.C1DateEdit2.Focus()
                                                               s.C1DateEdit2.Value = New Date(2026, 12, 31)
                                                               s.ComboBox2.Focus()
                                                               ' Index 1 comes first, so the expected list starts
                                                               ' with Second Bank and then First Bank.
                                                               For Each bank In {1, 0}
                                                                   s.ComboBox2.SelectedIndex = bank
                                                                   ' Rows 1 to Count - 1 skip the header row. Column 2
                                                                   ' shows each check number and, on the last row, the
                                                                   ' count; for example, three rows give "3001, 1
                                                                   ' Checks".
                                                                   listed.Add(s.ComboBox2.Text & ": " & String.Join(", ", Enumerable.Range(1, s.C1FlexGrid1.Rows.Count - 1).Select(Function(r) s.C1FlexGrid1.GetDataDisplay(r, 2))))
                                                               Next
                                                               f.Close()
                                                           End Sub))
                              End If
                          End Sub, Sub() co.Press("RibbonButton35"))

        Assert.Equal({"Second Bank: 3001, 1 Checks", "First Bank: 2001, 1 Checks"}, listed)
    End Sub
End Class
