Partial Class NY_NYS_45_25

    ' The employees paid in the quarter with their unemployment-subject wages, in the employee grid
    ' the form prints from.
    Private Sub AddEmployeeSUIInfo()
        Dim datFirstDay As New Date(g_Year, (g_Quarter - 1) * 3 + 1, 1)
        ' Part C prints each row's columns 1 to 10 (those past the list's, blank).
        If C1FlexGrid.Cols.Count < 11 Then C1FlexGrid.Cols.Count = 11
        FillEmployeeSUIWages(C1FlexGrid, datFirstDay, datFirstDay.AddMonths(3).AddDays(-1), g_strState, GetStateSetupInfo(g_Year, g_strState, 2))
        ' Part C prints the list's columns 6 to 10, each over its total (TextBox34, 61, 62, 75, 76, the
        ' line a page's subtotals take) and the total of all pages under it (TextBox77 to 81); box 42
        ' (TextBox82), which the Load carries to page 2 against the withholding deposits, is the
        ' quarter's New York tax withheld (state, New York City, Yonkers), as the NYS-45 of 2019 has it.
        Dim pageTotals = {TextBox34, TextBox61, TextBox62, TextBox75, TextBox76}
        Dim allTotals = {TextBox77, TextBox78, TextBox79, TextBox80, TextBox81}
        For c = 0 To 4
            Dim col = c + 6
            pageTotals(c).Text = FormatNumber(Enumerable.Range(1, C1FlexGrid.Rows.Count - 1).Sum(Function(r) CDec(If(C1FlexGrid(r, col), 0))), 2)
            allTotals(c).Text = pageTotals(c).Text
        Next
        Dim decState, decCity, decYonkers As Decimal
        GetNYWitholdingTaxInformation(decState, decCity, decYonkers, datFirstDay, datFirstDay.AddMonths(3).AddDays(-1))
        TextBox82.Text = FormatNumber(decState + decCity + decYonkers, 2)
    End Sub
End Class
