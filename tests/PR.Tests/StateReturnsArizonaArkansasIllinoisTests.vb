''' <summary>
''' State returns as the state tab opens them: the interest typed into Arkansas'
''' DWS-ARK-209B reaches its totals, Illinois' IL-941 prints the daily liability of the quarter's
''' later months, and Arizona's A1-QRT keeps the cents of a six-figure quarter.
''' </summary>
<Collection("PR")>
Public Class StateReturnsArizonaArkansasIllinoisTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Arizona,Arkansas,Illinois")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' Arkansas' DWS-ARK-209B: the interest typed in adds to the total due and the amount remitted
    ''' the form prints.
    ''' </summary>
    <Fact>
    Public Sub ArkansasDWSARK209B_InterestTyped_IsInTheTotalDue()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Arkansas")

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of WindowsApplication_PR.AR_DWS_ARK_209B)(f)
                                     f.Controls.Find("TextBox21", True).Single.Text = "25.00"
                                     shown = TaxFormCompany.Shown(f, "TextBox24", "TextBox25")
                                     f.BeginInvoke(Sub() f.Close())
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        Assert.Equal({"25.00", "25.00"}, shown)
    End Sub

    ''' <summary>
    ''' Illinois' IL-941 of 2024 fills its balance box with a row of dots when nothing is due; page 2
    ''' still prints the state tax withheld on each day of the quarter's second and third months.
    ''' </summary>
    <Fact>
    Public Sub Illinois941_NothingDue_PrintsTheLaterMonthsDailyLiability()
        Dim rivera = co.AddEmployee("1", "Rivera", "IL")
        co.AddCheck(rivera, New Date(2024, 5, 15), 4000D, "IL", (WindowsApplication_PR.PR_DeductionDefault._StateWT, 123.45D))
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Illinois")

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of WindowsApplication_PR.IL_941_24)(f)
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(2)))

        ' May 15 and May's total, printed with a space for the point.
        Assert.Contains("123 45", text)
    End Sub

    ''' <summary>Arizona's A1-QRT shows a quarter's subject wages of six figures to the cent.</summary>
    <Fact>
    Public Sub ArizonaA1QRT_SixFigureWages_KeepTheirCents()
        Dim rivera = co.AddEmployee("1", "Rivera", "AZ")
        co.AddCheck(rivera, New Date(2024, 5, 15), 150000.01D, "AZ")
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Arizona")

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of WindowsApplication_PR.AZ_A1_QRT)(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox9")
                                     f.BeginInvoke(Sub() f.Close())
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(1)))

        Assert.Equal({"150,000.01"}, shown)
    End Sub
End Class
