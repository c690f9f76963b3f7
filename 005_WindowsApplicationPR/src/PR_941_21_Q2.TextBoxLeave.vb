' Leave handlers for two amount boxes round the entry to two decimals, write 6.2% of it into a
' paired box, and always rerun ReCalculate_941 afterwards, even when the input fails.
Imports C1.C1Pdf
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Data.DataRowVersion
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub TextBox189_Leave(sender As Object, e As EventArgs) Handles TextBox189.Leave
        Try

            ' Empty or non-numeric text makes CDec throw, so both boxes are cleared instead.
            Dim amount As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(amount, 2).ToString("F2")

            ' For example, 1234.567 shows as 1234.57 and its pair as 76.54 (1234.57 × 0.062 =
            ' 76.54334).
            TextBox191.Text = FormatNumber(CDec(Decimal.Round(amount, 2)) * 0.062, 2)
        Catch ex As Exception
            sender.Text = ""
            TextBox191.Text = ""
        Finally
            ReCalculate_941()
        End Try
    End Sub

    Private Sub TextBox190_Leave(sender As Object, e As EventArgs) Handles TextBox190.Leave
        Try

            Dim amount As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(amount, 2).ToString("F2")

            TextBox192.Text = FormatNumber(CDec(Decimal.Round(amount, 2)) * 0.062, 2)
        Catch ex As Exception
            sender.Text = ""
            TextBox192.Text = ""
        Finally
            ReCalculate_941()
        End Try

    End Sub
End Class
