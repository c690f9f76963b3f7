''' <summary>
''' State returns as the main window's state tab opens them: Nebraska's UI-11W with no
''' employees, New York's NYS-45 (Box 41 after the wording of Box 40, and the subtotals of its
''' last continuation page) and New Jersey's WR-30 with an end date before the start date.
''' </summary>
Public Class StateReturnsNebraskaNewJerseyNewYorkTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Nebraska,New Jersey,New York")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' Nebraska's UI-11W of a quarter without employees still prints its one page, and says so:
    ''' page 1 of 1, not of 0.
    ''' </summary>
    <Fact>
    Public Sub NebraskaUI11W_WithNoEmployees_CountsOnePage()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Nebraska")

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of NE_UI11W)(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox5", "TextBox6")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(3)))

        Assert.Equal({"1", "1"}, shown)
    End Sub

    ''' <summary>
    ''' New York's NYS-45 prints Box 41 (the amount of Box 39) on page one: Box 40, which holds the
    ''' form's wording, no longer ends the page before it.
    ''' </summary>
    <Fact>
    Public Sub NewYorkNYS45_PrintsBox41AfterTheWordingOfBox40()
        co.AddStateRates("NY", 2026, (1S, 4.1F), (2S, 13000.0F))
        co.AddCheck(co.AddEmployee("1", "Rivera", "NY"), New Date(2026, 5, 15), 1000D, "NY")
        co.ChoosePeriod(co.StateTab, 2026, 2)
        Dim group = co.ChooseState("New York")

        Dim box41 As String = Nothing
        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of NY_NYS_45_25)(f)
                                                  box41 = TaxFormCompany.Shown(f, "TextBox20")(0)
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    f.Close()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        ' 4.1% and the re-employment fund's 0.075% of 1,000.00, plus Box 38's 0.11, in Boxes 39 and 41.
        Assert.Equal("41.86", box41)
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(text, "41\.86").Count)
    End Sub

    ''' <summary>
    ''' New York's NYS-45 with seven employees: the second continuation page lists the last two
    ''' and carries their subtotal (1,234.56 + 2,000.00).
    ''' </summary>
    <Fact>
    Public Sub NewYorkNYS45_LastContinuationPage_CarriesItsSubtotal()
        co.AddStateRates("NY", 2026, (1S, 4.1F), (2S, 13000.0F))
        Dim names = {"Adams", "Baker", "Clark", "Davis", "Evans", "Flynn", "Grant"}
        Dim wages = {100D, 100D, 100D, 100D, 100D, 1234.56D, 2000D}
        For i = 0 To 6
            co.AddCheck(co.AddEmployee(CStr(i + 1), names(i), "NY"), New Date(2026, 5, 15), wages(i), "NY")
        Next
        co.ChoosePeriod(co.StateTab, 2026, 2)
        Dim group = co.ChooseState("New York")

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    f.Close()
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.StateTab, group.Items(0)))

        Assert.Matches("GRANT[\s\S]*3,234.56", text)
    End Sub

    ''' <summary>
    ''' New Jersey's WR-30: an end date before the start date, entered with Enter, is set back to
    ''' the start date.
    ''' </summary>
    <Fact>
    Public Sub NewJerseyWR30_EndDateBeforeTheStartDate_IsSetToTheStartDate()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("New Jersey")

        Dim endDate As Object = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Dim wr30 = DirectCast(f, NJ_WR_30)
                                     wr30.c1DateEdit1.Value = New Date(2024, 5, 20)
                                     wr30.C1DateEdit2.Value = New Date(2024, 5, 10)
                                     GetType(NJ_WR_30).GetMethod("C1DateEdit2_KeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {wr30.C1DateEdit2, New KeyPressEventArgs(ChrW(13))})
                                     endDate = wr30.C1DateEdit2.Value
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(1)))

        Assert.Equal(New Date(2024, 5, 20), endDate)
    End Sub
End Class
