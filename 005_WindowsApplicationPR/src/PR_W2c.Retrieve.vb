Partial Class PR_W2c

    ' The employee chosen in the grid, with the W-2 stored for the year the correction starts from.
    Private Sub RetrieveInfomation()
        If IsNothing(C1FlexGrid6(0, 1)) OrElse Not IsNumeric(C1FlexGrid6(0, 1)) Then Exit Sub
        ShowW2cEmployee(Me, CLng(C1FlexGrid6(0, 1)))
    End Sub
End Class
