' When the amount box loses focus, its text is rounded and reformatted, two dependent boxes are
' recomputed, and the worksheet is recalculated even on bad input.
Partial Friend Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub TextBox225_Leave(sender As Object, e As EventArgs) Handles TextBox225.Leave
        Try
            ' Blank or non-numeric text makes CDec throw, which jumps to Catch.
            Dim Box_20_1 As Decimal = CDec(sender.Text)

            sender.text = CDec(Math.Round(Box_20_1, 2)).ToString("N2")

            ' For example, 1000.456 rounds to 1000.46, and 1000.46 × 0.062 gives 62.03.
            TextBox192.Text = FormatNumber(Math.Round(Box_20_1, 2) * 0.062, 2)
            TextBox11.Text = FormatNumber(m_dblBox_5a - Math.Round(Box_20_1, 2) - ToDecimal(TextBox219.Text), 2)
        Catch ex As Exception
            ' TextBox11 keeps its old value, because only these two boxes are cleared.
            sender.text = ""
            TextBox192.Text = ""
        Finally
            ' Runs after both success and failure.
            Call Me.Worksheet1_Calculation()
        End Try
    End Sub
End Class
