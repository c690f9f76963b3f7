' Builds the form as a PDF in C1PdfDocument1 page by page, saves it under the current company's
' folder, hands it to StartAndWaitProcess, then deletes the file and disposes the drawing
' resources. Pages 3 and 4 are added only when ComboBox1's second entry is chosen.
Imports C1.C1Report
Imports System.IO
Imports C1.C1Pdf
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Partial Friend Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Declare Variables"
    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click
        C1PdfDocument1.Clear()
        Dim nDestFile As String
        Dim nStackPath As String
        Dim nCheck14 As Boolean
        ' A positive amount in TextBox47 with neither box ticked ticks CheckBox3 before any page
        ' is drawn.
        nCheck14 = ToDecimal(TextBox47.Text) > 0 And CheckBox2.Checked = False And CheckBox3.Checked = False
        If nCheck14 = True Then CheckBox3.Checked = True
        nStackPath = g_strDatabasePath & g_strMyCompanyID & "\"
        nDestFile = nStackPath & "941-25.pdf"
        Try
            ' The call order sets the page order in the PDF.
            PrintPage_1()
            PrintPage_2()
            PrintPage_V()
            If ComboBox1.SelectedIndex = 1 Then
                PrintPage_3()
                PrintPage_4()
            End If
            C1PdfDocument1.Save(nDestFile)
            Call StartAndWaitProcess(nDestFile)
        Catch ex As Exception
            MsgBox("Problem In Report. Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The saved file is removed even when a page fails.
            If File.Exists(nDestFile) Then My.Computer.FileSystem.DeleteFile(nDestFile)
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

#End Region

End Class
