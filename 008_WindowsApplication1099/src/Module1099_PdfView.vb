''' <summary>
''' Form that shows one PDF in the embedded AxAcroPDF1 viewer, loading it when the form opens from
''' the path in fileName.
''' </summary>
Friend Class Module1099_PdfView
    Friend fileName As String = String.Empty
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Module1099_PdfView_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        VisualStyle = g_ProgramVisualStyle

        ' A missing or empty path skips loading and leaves the viewer blank, so the caller must
        ' set fileName before the form loads.
        If (IO.File.Exists(fileName)) Then
            AxAcroPDF1.LoadFile(fileName)
            AxAcroPDF1.setShowToolbar(False)
            AxAcroPDF1.setLayoutMode("SinglePage")
            AxAcroPDF1.setShowScrollbars(False)
            AxAcroPDF1.setPageMode("none")
            AxAcroPDF1.Show()
        End If
    End Sub
End Class
