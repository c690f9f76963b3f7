Partial Class PR_TaxDeposit

    ' Prints the tax deposit checks of the list on pre-printed check stock (to a PDF that opens):
    ' only the deposit of the current row when blnCurrentRow, else every deposit listed.
    Private Sub PrintTaxDepositCheck(ByVal blnCurrentRow As Boolean)
        Dim intLine As Integer = 0
        If blnCurrentRow Then
            If C1FlexGrid1.Row < C1FlexGrid1.Rows.Fixed Then Exit Sub
            intLine = C1FlexGrid1.Row
        End If
        PrintTaxDepositPrePrintedCheck(C1PdfDocument1, C1FlexGrid1, g_blnDefaultPrintCheckAmountWithDollarSign_Setup, True, "Arial", intLine)
    End Sub
End Class
