Imports C1.C1Pdf
Imports System.IO
Imports C1.Win.C1FlexGrid
Partial Class PR_W2c_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Initial Controls"
    ''' <summary>
    ''' Edits in column 1 reload the employee details and copy the value to column 2; edits in any
    ''' other column copy column 2 back to column 1, so the two row-0 cells stay matched.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(sender As Object, e As RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            RetrieveInfomation()
            C1FlexGrid6(0, 2) = C1FlexGrid6(0, 1)
        Else
            C1FlexGrid6(0, 1) = C1FlexGrid6(0, 2)
        End If
    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub PR_W2c_23_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Me.Text = Me.Text & " " & g_Year.ToString & " "
        txtControlNumber.Text = g_Year.ToString
        GetEmployeeInformation(C1FlexGrid6)
    End Sub
#End Region
#Region "Print"

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        ' Clear first so pages from an earlier print are not carried into this file.
        C1PdfDocument1.Clear()
        Dim bSuccess As Boolean = True
        If RadioButton1.Checked Then
            Print_Overlay_W2c()
        Else
            Print_Form_W2c()
        End If

        ' The file name is fixed per company, so each print overwrites the previous file.
        Dim strFileName As String = g_strDatabasePath & g_strMyCompanyID & "_W2C"
        Dim strPdfFile As String = strFileName & ".pdf"
        Try
            'Save the document to a named file
            C1PdfDocument1.Save(strPdfFile)
            'open the file
            StartAndWaitProcess(strPdfFile)
        Catch ex As Exception
            MsgBox("W2 列印失敗：" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            'since we are done with the file, delete it
            If File.Exists(strPdfFile) Then

                My.Computer.FileSystem.DeleteFile(strPdfFile)
            End If
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub

    ' The fonts, formats and form images the forms draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

#End Region

End Class
