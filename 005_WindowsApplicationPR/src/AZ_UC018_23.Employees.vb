Partial Class AZ_UC018_23

    ' The employees paid in the quarter with their unemployment-subject wages, in the employee grid
    ' the form prints from.
    Private Sub AddEmployeeSUIInfo()
        Dim datFirstDay As New Date(g_Year, (g_Quarter - 1) * 3 + 1, 1)
        FillEmployeeSUIWages(C1FlexGrid1, datFirstDay, datFirstDay.AddMonths(3).AddDays(-1), g_strState, GetStateSetupInfo(g_Year, g_strState, 2))
    End Sub
End Class
