Imports System.IO

''' <summary>
''' Shows a PDF file the program has written (statements, invoices) in the PDF viewer control.
''' </summary>
Partial Class AR_PdfView
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    Friend fileName As String = String.Empty

    Private Sub AR_PdfView_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ' fileName must be set before Load runs; a missing file leaves the viewer blank without an
        ' error.
        If (File.Exists(fileName)) Then
            AxAcroPDF1.LoadFile(fileName)
            AxAcroPDF1.setShowToolbar(False)
            AxAcroPDF1.setLayoutMode("SinglePage")
            AxAcroPDF1.setShowScrollbars(False)
            AxAcroPDF1.setPageMode("none")
            AxAcroPDF1.Show()
        End If

    End Sub
End Class
