''' <summary>
''' The Rhode Island, South Carolina and South Dakota state returns as the main
''' window's state tab opens them: the employee lines of a long TX-17, the interest of the SD 21
''' and the quarter mark of the SC WH-1605.
''' </summary>
Public Class StateReturnsRhodeIslandSouthCarolinaSouthDakotaTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Rhode Island,South Carolina,South Dakota")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>Opens a state's return (a button of the state's group) for a year and quarter and returns the printed text; the answer gets the form.</summary>
    Private Function Printed(ByVal state As String, ByVal button As Integer, ByVal year As Integer, ByVal quarter As Integer) As String
        co.ChoosePeriod(co.StateTab, year, quarter)
        Dim group = co.ChooseState(state)
        Return TaxFormCompany.PrintedText(Sub(f)
                                              f.BeginInvoke(Sub()
                                                                TaxFormCompany.Click(f, "ActPrint")
                                                                TaxFormCompany.Click(f, "ActCancel")
                                                            End Sub)
                                          End Sub, Sub() co.Press(co.StateTab, group.Items(button)))
    End Function

    ''' <summary>
    ''' Rhode Island's TX-17 of 2025 with twelve employees: page 1 lists eleven of them and the
    ''' continuation page the twelfth, each employee once.
    ''' </summary>
    <Fact>
    Public Sub RhodeIslandTX17_25_WithTwelveEmployees_PrintsEachEmployeeLineOnce()
        Dim names = {"Adams", "Baker", "Clark", "Davis", "Evans", "Foster", "Garcia", "Hughes", "Irwin", "Jones", "Keller", "Lopez"}
        For n = 0 To names.Length - 1
            Dim worker = co.AddEmployee(CStr(n + 1), names(n), "RI")
            co.AddCheck(worker, New Date(2025, 5, 15), 1000D + n, "RI")
        Next

        Dim text = Printed("Rhode Island", 2, 2025, 2)

        For Each name In names
            Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(text, name.ToUpper & "-A").Count)
        Next
    End Sub

    ''' <summary>
    ''' South Dakota's SD 21: the interest on delinquent tax is the interest rate of the tax due,
    ''' not of the taxable wages: 10,000 taxable at 1.2% owe 120.00, at 1.5% interest 1.80, total
    ''' 121.80.
    ''' </summary>
    <Fact>
    Public Sub SouthDakota21_InterestIsOnTheTaxDue()
        co.AddStateRates("South Dakota", 2024, (3S, 15000.0F), (4S, 1.2F), (5S, 1.5F))
        Dim worker = co.AddEmployee("1", "Rivera", "SD")
        co.AddCheck(worker, New Date(2024, 5, 15), 10000D, "SD")
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("South Dakota")

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of SD_21)(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox15", "TextBox16", "TextBox17", "TextBox24")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(2)))

        Assert.Equal({"10,000.00", "120.00", "1.80", "121.80"}, shown)
    End Sub

    ''' <summary>South Carolina's WH-1605 of the first quarter marks the first quarter's box with an X, not with the digit 4.</summary>
    <Fact>
    Public Sub SouthCarolinaWH1605_FirstQuarter_IsMarkedWithAnX()
        Dim text = Printed("South Carolina", 4, 2025, 1)

        Assert.Matches("(^|\s)X(\s|$)", text)
        Assert.DoesNotMatch("(^|\s)4(\s|$)", text)
    End Sub
End Class
