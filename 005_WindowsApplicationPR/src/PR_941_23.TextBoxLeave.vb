' On leaving TextBox190, its entry is reformatted as currency, TextBox192 gets that amount times
' 0.062, and the form recalculates.
Partial Friend Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub TextBox190_Leave(sender As Object, e As EventArgs) Handles TextBox190.Leave
        Dim CurrencyValue As Decimal
        Try
            CurrencyValue = CDec(sender.Text)
            sender.Text = Decimal.Round(CurrencyValue, 2).ToString("c")
            ' For example, entering 1000 shows 62.00 here.
            TextBox192.Text = FormatNumber(CDbl(Decimal.Round(CurrencyValue, 2)) * 0.062, 2)
        Catch ex As Exception
            ' Unparseable input clears both boxes, and the Finally block still recalculates.
            sender.Text = ""
            TextBox192.Text = ""
        Finally
            ReCalculate_941()
        End Try

    End Sub

End Class
