Partial Class CT_CT_941_20

    ' Summary of tax liability for the calendar quarter: for each month the Connecticut tax withheld
    ' in the weeks ending on the 7th, 14th, 21st, 28th and at the month's end, and the month's total
    ' in the last box.
    Private Sub CalculateSummaryTaxLiabiliatyForCalendarQuarter()
        Dim datFirstDay As New Date(g_Year, (g_Quarter - 1) * 3 + 1, 1)
        Dim amounts As Decimal(,) = GetStateWithholdingByDay(datFirstDay, g_strState)
        Dim months()() As TextBox = {myTextBoxArray1, myTextBoxArray2, myTextBoxArray3}
        For intMonth As Integer = 0 To 2
            Dim total As Decimal = 0
            For intWeek As Integer = 0 To 4
                Dim week As Decimal = 0
                For intDay As Integer = intWeek * 7 + 1 To Math.Min(31, intWeek * 7 + 7)
                    week += amounts(intMonth, intDay)
                Next
                months(intMonth)(intWeek).Text = If(week = 0, "", FormatNumber(week, 2))
                total += week
            Next
            months(intMonth)(6).Text = FormatNumber(total, 2)
        Next
    End Sub
End Class
