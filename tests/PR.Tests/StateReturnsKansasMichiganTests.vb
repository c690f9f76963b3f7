''' <summary>
''' State returns as the main window's state tab opens them: Kansas' KW-5 with its
''' start date cleared, Michigan's UIA 1028 with a rate of three decimals.
''' </summary>
Public Class StateReturnsKansasMichiganTests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany("Kansas,Michigan")

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' Kansas' KW-5: with the start date cleared, a valid end date entered with Enter leaves the
    ''' form open without an error (the tax is recalculated once both dates are valid).
    ''' </summary>
    <Fact>
    Public Sub KansasKW5_EndDateEnteredWithTheStartDateCleared_DoesNotFail()
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Kansas")

        Dim failure As Exception = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Dim kw5 = DirectCast(f, KS_KW_5)
                                     kw5.c1DateEdit1.Value = Nothing
                                     kw5.C1DateEdit2.Value = New Date(2024, 6, 30)
                                     Try
                                         GetType(KS_KW_5).GetMethod("C1DateEdit2_KeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {kw5.C1DateEdit2, New KeyPressEventArgs(ChrW(13))})
                                     Catch ex As Reflection.TargetInvocationException
                                         failure = ex.InnerException
                                     End Try
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(2)))

        Assert.Null(failure)
    End Sub

    ''' <summary>
    ''' Michigan's UIA 1028 shows the state's rate of 0.125 as it is, and its contribution on the
    ''' quarter's 9,000.00 taxable wages is 9,000 x 0.125% = 11.25, shown in whole dollars.
    ''' </summary>
    <Fact>
    Public Sub MichiganUIA1028_KeepsTheRatesThirdDecimal()
        ' Position 1 is the wage limit the form passes on, position 3 the rate.
        co.AddStateRates("Michigan", 2024, (1S, 9500.0F), (3S, 0.125F))
        Dim rivera = co.AddEmployee("1", "Rivera", "MI")
        For m = 4 To 6
            co.AddCheck(rivera, New Date(2024, m, 15), 3000D, "MI")
        Next

        Dim shown As String() = Nothing
        co.ChoosePeriod(co.StateTab, 2024, 2)
        Dim group = co.ChooseState("Michigan")
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of MI_UIA_1028)(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox18", "TextBox19", "TextBox20")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.StateTab, group.Items(3)))

        Assert.Equal({"9,000.00", "0.125", "11.00"}, shown)
    End Sub
End Class
