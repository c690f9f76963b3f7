' Adds and deletes rows in a grid of misc types and checks the payroll date field when focus
' leaves it.
Imports C1.Win.C1Input
Imports C1.C1Pdf
Partial Class PR_EditCheck
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub DeleteMiscType_Click()
        ' A count above 1 means at least one row always stays in the grid.
        If C1FlexGrid4.Rows.Count > 1 Then
            C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
        End If
        ' Runs even when no row was removed.
        RecalculateTotalInfo()
    End Sub

    Private Sub AddMiscType_Click()
        C1FlexGrid4.Rows.Add()
    End Sub

    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles C1DateEdit1.Leave
        If NewValidationPayrollDate(C1DateEdit1) Then
        End If
    End Sub

End Class
