Partial Class AZ_UC018

    ' The employees paid in the quarter with their unemployment-subject wages, in the employee grid
    ' the form prints from.
    Private Sub AddEmployeeSUIInfo()
        Dim datFirstDay As New Date(g_Year, (g_Quarter - 1) * 3 + 1, 1)
        ' The total of the employees' wages is the page's and the report's total (lines 28 and 29).
        TextBox28.Text = FormatNumber(FillEmployeeSUIWages(C1FlexGrid1, datFirstDay, datFirstDay.AddMonths(3).AddDays(-1), g_strState, GetStateSetupInfo(g_Year, g_strState, 2)), 2)
        TextBox29.Text = TextBox28.Text
    End Sub
End Class
