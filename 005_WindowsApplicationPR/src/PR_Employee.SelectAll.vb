Partial Friend Class PR_Employee

    ' "Select All" and "Clear All" of the miscellaneous deduction grid's menu: they tick or clear
    ' the "decrease pay" box (column 5) of every deduction row.
    Private Sub tspSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        SetDecreasePay(True)
    End Sub

    Private Sub tspClearAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        SetDecreasePay(False)
    End Sub

    Private Sub SetDecreasePay(ByVal blnValue As Boolean)
        For i As Integer = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
            C1FlexGrid2(i, 5) = blnValue
        Next
    End Sub
End Class
