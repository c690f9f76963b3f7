Partial Class IL_941_24

    ' The state tax withheld on each day of the quarter, by month, in the three day grids.
    Private Sub CalculateDailyTaxLiability()
        FillDailyTaxLiability(g_strState, myTextBoxArray1, myTextBoxArray2, myTextBoxArray3)
    End Sub
End Class
