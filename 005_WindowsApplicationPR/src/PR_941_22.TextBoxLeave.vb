' Reformats TextBox190 when focus leaves it, sets TextBox192 to 6.2% of it, then recalculates.
Imports C1.C1Pdf
Imports C1.Util
Imports C1.Util.Licensing
Imports C1.Framework
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Report
Imports System.Xml.Linq.XElement

Partial Friend Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub TextBox190_Leave(sender As Object, e As EventArgs) Handles TextBox190.Leave
        Try
            Dim d As Decimal = sender.text
            sender.text = Decimal.Round(d, 2).ToString($"n2")
            ' Taken from the rounded amount, so 1000 gives 62.00.
            TextBox192.Text = FormatNumber((Decimal.Round(d, 2) * 0.062), 2)
        Catch ex As Exception
            ' Text that won't convert clears both boxes, and the recalculation still runs.
            sender.text = "" : TextBox192.Text = ""
        Finally
            ReCalculate_941()
        End Try
    End Sub

End Class
