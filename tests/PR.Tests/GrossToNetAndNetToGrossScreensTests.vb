''' <summary>
''' The payroll entry screens: typing into the gross-to-net pay grid and the net-to-gross
''' screen's total of the taxes.
''' </summary>
<Collection("PR")>
Public Class GrossToNetAndNetToGrossScreensTests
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
