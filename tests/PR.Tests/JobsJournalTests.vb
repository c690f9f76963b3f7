Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>The payroll journal of the main window's ribbon, from the company's checks to the report viewer.</summary>
<Collection("PR")>
Public Class JobsJournalTests
    Implements IDisposable

    Private ReadOnly co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>The journal of December's checks, for the chosen state, with or without the state's summary.</summary>
    Private Function Journal(ByVal stateSummary As Boolean) As String
        Return Company.ReportText(Sub(f)
                                      If TypeOf f Is PR_Journal AndAlso f.Tag Is Nothing Then
                                          f.Tag = "chosen"
                                          Dim j = DirectCast(f, PR_Journal)
                                          j.c1DateEdit1.Text = "12/01/2026"
                                          j.C1DateEdit2.Text = "12/31/2026"
                                          j.cmbState.SelectedItem = "PA"
                                          j.CheckBox6.Checked = stateSummary
                                          Company.Later(f, j.ActOk)
                                      ElseIf TypeOf f Is PR_Journal Then
                                          f.Close()
                                      End If
                                  End Sub, Sub() co.Press("ActPR_Journal"))
    End Function

    <Fact>
    Public Sub PayrollJournal_ListsEachCheckWithItsTaxesAndTheTotals()
        co.PayGrossToNet(co.AddEmployee("101", "Lee", "PA", 25D, 40))
        co.PayGrossToNet(co.AddEmployee("102", "Kim", "PA", 20D, 40))
        Dim net = co.Checks.Sum(Function(c) c.CheckTotalAmount.Value)

        Dim report = Journal(False)
        ' Employee, name, date, check number, department, wages, federal withholding, social security, Medicare, state tax, deductions, net.
        Assert.Matches("101 \| Lee, Ann \| 12/11/2026 \| \d+ \|  \| 1,000\.00 \| 81\.00 \| 62\.00 \| 14\.50 \| 30\.70 \| 0\.00 \| 811\.80", report)
        Assert.Matches("102 \| Kim, Ann \| 12/11/2026 \| \d+ \|  \| 800\.00 \|", report)
        Assert.Contains("Total | 2 Checks |  |  |  | 1,800.00 |", report)
        Assert.Contains("| 111.60 | 26.10 | 55.26 | 0.00 | " & FormatNumber(net, 2), report)
    End Sub

    <Fact>
    Public Sub PayrollJournal_StateSummary_OwesTheStateItsTaxesLessTheDeposits()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            db.PR_EmployeeInfo.Single.SUI = True
            ' The company's unemployment rate for the year: 3 percent.
            db.PR_StateTaxes.Single.Rate = 3
            ' A state withholding deposit of the quarter, as the tax deposit screen records it.
            Dim deposit As New Main_CheckRegister With {.CheckType = 3, .CheckDate = New Date(2026, 12, 15), .CheckTotalAmount = 20D, .CheckNumber = "1", .IdCheckingAccount = 1}
            db.Main_CheckRegister.InsertOnSubmit(deposit)
            db.SubmitChanges()
            db.PR_TaxInformation.InsertOnSubmit(New PR_TaxInformation With {.PostID = deposit.Id, .Year = 2026, .Quarter = 4, .State = "PA",
                                                                             .IdDescription = PR_TaxDepositTypeDefault._State_Withholding, .TaxAmount = 20D})
            db.SubmitChanges()
        End Using
        co.PayGrossToNet(id)

        Dim report = Journal(True)
        Assert.Contains("1. TOTAL WITHHELD: |  | 30.70", report)
        Assert.Contains("3. AMOUNTS PAID: |  | 20.00", report)
        Assert.Contains("4. BALANCE DUE: |  | 10.70", report)
        ' 3 percent of the 1,000.00 subject to the state's unemployment tax, nothing paid on it yet.
        Assert.Contains("% BUT NOT LESS THAN .06% |  | 30.00", report)
        Assert.Contains("TOTAL PA BALANCE DUE: (L4 + L9) |  | 40.70", report)
    End Sub
End Class
