Imports System.Windows.Forms
Imports WindowsApplication_PR

''' <summary>
''' The payroll entry screens of issue #59: typing into the gross-to-net pay grid, the deduction
''' lines a gross-to-net check saves, and the net-to-gross screen's total of the taxes.
''' </summary>
<Collection("PR")>
Public Class Issue59EntriesTests
    Implements IDisposable

    Private co As New Company("PA,CA")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' Typing into the gross-to-net pay grid: an amount typed over the computed one (25.00 an hour
    ''' for 40 hours) is computed again, and with implied cents on, 4000 hours are 40.00.
    ''' </summary>
    <Fact>
    Public Sub GrossToNet_PayGridTyping_AmountIsComputedAndImpliedCentsAreHours()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Dim amount As Object = Nothing, cents As Object = Nothing
        Company.Answering(Sub(f)
                              If TypeOf f Is PR_GTNEntries AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim gtn = DirectCast(f, PR_GTNEntries)
                                  gtn.C1FlexGrid6(0, 1) = id
                                  Company.Type(gtn.C1FlexGrid4, 1, 7, "999")
                                  amount = gtn.C1FlexGrid4(1, 7)
                                  gtn.CheckBox2.Checked = True
                                  Company.Type(gtn.C1FlexGrid4, 1, 3, "4000")
                                  cents = gtn.C1FlexGrid4(1, 3)
                                  f.BeginInvoke(New Action(AddressOf f.Close))
                              End If
                          End Sub, Sub() co.Press("ActGTN"))

        Assert.Equal(1000D, CDec(amount))
        Assert.Equal("40.00", Convert.ToString(cents))
    End Sub

    ''' <summary>
    ''' A gross-to-net check of regular pay, a cash tip line and two miscellaneous deductions saves
    ''' the tip line and both deductions.
    ''' </summary>
    <Fact>
    Public Sub GrossToNet_TipLineAndTwoMiscDeductions_AreAllSaved()
        Dim id = co.AddEmployee("101", "Lee", "PA", 25D, 40)
        Using db = co.Context()
            db.PR_EmployeePayDefault.InsertOnSubmit(New PR_EmployeePayDefault With {.EmpID = id, .PayID = PR_PayTypeDefault._Tips_Cash, .PayMethod = "0", .Rate = 50D,
                                                                                     .RegHours = 0, .OTHours = 0, .DTHours = 0, .DeptID = 1, .CreateDate = Now})
            db.SubmitChanges()
        End Using
        Company.Answering(Sub(f)
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_GTNEntries AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  Dim gtn = DirectCast(f, PR_GTNEntries)
                                  gtn.C1DateEdit1.Value = New Date(2026, 12, 11)
                                  gtn.C1DateEdit2.Value = New Date(2026, 12, 5)
                                  gtn.C1DateEdit3.Value = New Date(2026, 12, 11)
                                  gtn.C1FlexGrid6(0, 1) = id
                                  gtn.ComboBox4.SelectedIndex = 0
                                  For Each misc In {New Object() {40L, 10D}, New Object() {41L, 15D}}
                                      gtn.C1FlexGrid3.Rows.Add()
                                      gtn.C1FlexGrid3(gtn.C1FlexGrid3.Rows.Count - 1, 0) = misc(0)
                                      gtn.C1FlexGrid3(gtn.C1FlexGrid3.Rows.Count - 1, 1) = misc(1)
                                  Next
                                  Company.Later(f, gtn.ActOk)
                              ElseIf TypeOf f Is PR_GTNEntries AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActGTN"))

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Dim lines = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).ToList
            Assert.Equal(50D, lines.Single(Function(d) d.IdDescription = PR_PayTypeDefault._Tips_Cash).Amount.Value)
            Assert.Equal(10D, lines.Single(Function(d) d.IdDescription = 40).Amount.Value)
            Assert.Equal(15D, lines.Single(Function(d) d.IdDescription = 41).Amount.Value)
        End Using
    End Sub

    ''' <summary>
    ''' The net-to-gross screen's total row adds up the tax lines even when one is 1,000 or more
    ''' (shown with a thousands separator): a net of 4,000 a week.
    ''' </summary>
    <Fact>
    Public Sub NetToGross_TotalRow_AddsTaxesOfAThousandOrMore()
        Dim id = co.AddEmployee("103", "Cruz", "PA", 25D, 40)
        Dim ntg As PR_NTGEntries = Nothing
        Dim shownTotal As Object = Nothing
        Company.Answering(Sub(f)
                              If ntg IsNot Nothing AndAlso shownTotal Is Nothing AndAlso Not TypeOf f Is PR_NTGEntries Then
                                  shownTotal = ntg.C1FlexGrid5(ntg.C1FlexGrid5.Rows.Count - 1, 6)
                              End If
                              If Company.AnswerYes(f) Then Return
                              If TypeOf f Is PR_NTGEntries AndAlso f.Tag Is Nothing Then
                                  f.Tag = "typed"
                                  ntg = DirectCast(f, PR_NTGEntries)
                                  ntg.c1DateEdit1.Value = New Date(2026, 12, 11)
                                  ntg.C1FlexGrid6(0, 1) = id
                                  ntg.ComboBox4.SelectedIndex = 0
                                  ntg.TextBox2.Text = "4000.00"
                                  Company.Later(f, ntg.ActOk)
                              ElseIf TypeOf f Is PR_NTGEntries AndAlso co.Checks.Any Then
                                  f.Close()
                              End If
                          End Sub, Sub() co.Press("ActNTG"))

        Using db = co.Context()
            Dim check = db.Main_CheckRegister.Single
            Dim taxes = db.PR_DeductionInformation.Where(Function(d) d.PostID = check.Id).Select(Function(d) d.Amount.Value).ToList
            Assert.Contains(taxes, Function(t) t >= 1000D)
            Assert.Equal(taxes.Sum, CDec(shownTotal))
        End Using
    End Sub
End Class
