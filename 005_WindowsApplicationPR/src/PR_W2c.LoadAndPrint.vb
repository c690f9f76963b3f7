' Loading fills the employee grid, and the grid keeps columns 1 and 2 of row 0 equal. Printing
' draws either the overlay or the full W-2c into C1PdfDocument1, saves it, hands the file to
' StartAndWaitProcess, then deletes it and disposes m_PrintResources.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Runtime.InteropServices.Marshal

Partial Class PR_W2c
	Inherits C1.Win.C1Ribbon.C1RibbonForm

	Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
		' Only an edit in column 1 calls RetrieveInfomation; an edit in any other column is copied
		' back into column 1.
		If e.Col = 1 Then
			RetrieveInfomation()
			C1FlexGrid6(0, 2) = C1FlexGrid6(0, 1)
		Else
			C1FlexGrid6(0, 1) = C1FlexGrid6(0, 2)
		End If
	End Sub
	Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
		Me.Close()
	End Sub
	Private Sub PR_W2c_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.VisualStyle = g_ProgramVisualStyle
		' A two-digit g_Year such as 23 shows as "calendar year 2023".
		Me.Text = Me.Text & " for calendar year 20" & g_Year.ToString & " (Forms Copy B)"
		Me.txtControlNumber.Text = g_Year.ToString

		Call GetEmployeeInformation(C1FlexGrid6)
	End Sub
	Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
		' Clearing first drops pages left from an earlier print.
		C1PdfDocument1.Clear()
		Dim Require_PasswordReset As Boolean = True
		If RadioButton1.Checked = True Then
			Call Print_Overlay_W2c()
		Else
			Call Print_Form_W2c()
		End If

		' No separator is added, so g_strDatabasePath must end with one for the file to land
		' inside that folder.
		Dim strResultFile As String = g_strDatabasePath & g_strMyCompanyID & "W2c_Print"
		Dim strFullFileName As String = strResultFile & ".pdf"
		Try
			C1PdfDocument1.Save(strFullFileName)
			StartAndWaitProcess(strFullFileName)
		Catch ex As Exception
			MsgBox("Failed to generate PDF file report. - " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
		Finally
			' Runs whether or not saving failed, so no output file is left behind.
			If System.IO.File.Exists(strFullFileName) = True Then _
						My.Computer.FileSystem.DeleteFile(strFullFileName)
			DisposePrintResources(m_PrintResources)
		End Try
	End Sub

	' The fonts, formats and form images the forms draw with. The document reads them until it is
	' saved, so ActPrint_Click disposes them after that.
	Private ReadOnly m_PrintResources As New List(Of IDisposable)

End Class
