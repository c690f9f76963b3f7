''' <summary>
''' The 944 as the federal tab opens it: the amounts of page 1 of the 2024 return,
''' and the monthly liability of the 2025 return under a day-first regional setting.
''' </summary>
Public Class Form944Tests
    Implements IDisposable

    Private ReadOnly co As New TaxFormCompany()

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    ''' <summary>
    ''' The 944 of 2024 prints the amounts of page 1 on the page: line 1's wages and line 2's
    ''' withholding are drawn at their boxes' height on the form, not ten times lower.
    ''' </summary>
    <Fact>
    Public Sub Form944Of2024_PrintsPage1sAmountsOnThePage()
        co.AddCheck(co.AddEmployee("1", "Rivera", "CA"), New Date(2024, 3, 15), 36000D, "CA", (PR_DeductionDefault._FederalWT, 3600D))
        co.ChoosePeriod(co.FederalTab, 2024, 4)

        Dim text = TaxFormCompany.PrintedText(Sub(f)
                                                  Assert.IsType(Of PR_944_24)(f)
                                                  f.BeginInvoke(Sub()
                                                                    TaxFormCompany.Click(f, "ActPrint")
                                                                    TaxFormCompany.Click(f, "ActCancel")
                                                                End Sub)
                                              End Sub, Sub() co.Press(co.FederalTab, co.FederalTab.Groups(0).Items(7)))
        Dim page1 = text.Split(ChrW(12))(0)
        Assert.Contains("36,000", page1)
        Assert.Contains("3,600", page1)
    End Sub

    ''' <summary>
    ''' The 944 of 2025 under a day-first regional setting puts a liability of the 15th in its
    ''' month's box and in the year's total: the withholding with both halves of social security
    ''' and Medicare.
    ''' </summary>
    <Fact>
    Public Sub Form944Of2025_UnderADayFirstCulture_ShowsTheMonthlyLiability()
        co.AddCheck(co.AddEmployee("1", "Rivera", "CA"), New Date(2025, 3, 15), 36000D, "CA", (PR_DeductionDefault._FederalWT, 3600D))
        co.ChoosePeriod(co.FederalTab, 2025, 4)
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")

        Dim shown As String() = Nothing
        TaxFormCompany.Answering(Sub(f)
                                     Assert.IsType(Of PR_944_25)(f)
                                     shown = TaxFormCompany.Shown(f, "TextBox59", "TextBox69")
                                     f.BeginInvoke(Sub() TaxFormCompany.Click(f, "ActCancel"))
                                 End Sub, Sub() co.Press(co.FederalTab, co.FederalTab.Groups(0).Items(7)))

        Assert.Equal({"9,108.00", "9,108.00"}, shown)
    End Sub
End Class
