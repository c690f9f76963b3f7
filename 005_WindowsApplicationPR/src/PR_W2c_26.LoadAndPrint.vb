' Keeps two header cells of grid 6 in step, fills the grid with employee information on load, and
' prints. Printing draws either the overlay or the full form, depending on RadioButton1, into one
' PDF document. It then saves the PDF under the company's folder, hands it to StartAndWaitProcess,
' and always deletes it afterwards.
Imports C1.C1Pdf

Imports AxAcroPDFLib
Imports System.IO

Partial Class PR_W2c_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Grid6"
    Private Sub C1FlexGrid6_CellChanged(sender As System.Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        ' An edit in column 1 refreshes the information before header cell (0,2) copies (0,1); an
        ' edit in any other column copies (0,2) back into (0,1).
        If e.Col = 1 Then
            RetrieveInfomation()
            C1FlexGrid6(0, 2) = C1FlexGrid6(0, 1)
        Else
            C1FlexGrid6(0, 1) = C1FlexGrid6(0, 2)
        End If
    End Sub
#End Region

#Region "Event - frmPR_W2c_Load"
    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Close()
    End Sub

    Private Sub PR_W2c_26_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Me.Text = Me.Text & My.Resources.strKhaiBaoCheck2_Nam & g_Year.ToString & My.Resources.strKhaiBaoCheck2_ThongTin
        txtControlNumber.Text = g_Year.ToString
        GetEmployeeInformation(C1FlexGrid6)
    End Sub
#End Region

#Region "Event - Actprint | ActCancel"
    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click
        ' Clearing first keeps pages from an earlier print out of this one.
        C1PdfDocument1.Clear()
        Dim blnShowFile As Boolean = True
        Dim filePatch As String
        Dim FilePDF As String
        If RadioButton1.Checked = True Then
            Print_Overlay_W2c()
        Else
            Print_Form_W2c()
        End If
        FilePDF = g_strDatabasePath & g_strMyCompanyID & "\"
        ' The file name is fixed, so each print writes to the same path.
        filePatch = FilePDF & "PR_W2c_26.pdf"
        Try
            C1PdfDocument1.Save(filePatch)
            StartAndWaitProcess(filePatch)
        Catch ex As Exception
            MsgBox(My.Resources.strError & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' Runs whether the save or the viewing step failed, so the file is not left behind.
            If File.Exists(filePatch) Then
                My.Computer.FileSystem.DeleteFile(filePatch)
            End If
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the forms draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)
#End Region

End Class
