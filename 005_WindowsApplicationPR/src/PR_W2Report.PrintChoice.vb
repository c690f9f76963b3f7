' Builds one PDF from the checked W-2 form types and draws each on its own page. It saves the file
' in the company folder, passes it to StartAndWaitProcess, then deletes it. ActPrint_Click clears
' the document and picks a drawing routine for each checked item from characters 6–7 of the item's
' text. Any unmatched code falls to Print_Form_W2.
Partial Class PR_W2Report
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        Dim pdfFile As String
        Dim tempFolder As String
        Dim bCreatePage As Boolean = True
        Dim nString As Integer = 0

        C1PdfDocument1.Clear()

        For i = nString To CheckedListBox1.CheckedItems.Count - 1
            ' bCreatePage is True only for the first checked item, so NewPage runs before every
            ' later form.
            If bCreatePage = False Then
                C1PdfDocument1.NewPage()
            End If
            x = 0
            y = 0

            ' Mid is 1-based: for an item text "abcdeXYz", this yields "XY".
            g_SelectedForm = Trim(Mid(CheckedListBox1.CheckedItems(i).ToString(), 6, 2))

            Select Case g_SelectedForm
                Case frmtW2
                    If g_Year > 2025 Then
                        Call Print_Overlay_W2_26()
                    Else
                        Call Print_Overlay_W2()
                    End If
                Case frmtW2_BC
                    Call Print_Form_W2_BC()
                Case frmtW2_3UP
                    Call Print_Form_W2_3_Up()
                Case frmtW2_4UP
                    Call Print_Form_W2_4_Up()
                Case frmtW2_N
                    Call Print_Form_W2_N()
                Case frmtW2_I
                    Call Print_Form_W2_I()
                Case Else
                    Call Print_Form_W2()
            End Select

            bCreatePage = False

        Next

        tempFolder = g_strDatabasePath & g_strMyCompanyID & "\"
        pdfFile = tempFolder & "W-2.pdf"

        Try
            C1PdfDocument1.Save(pdfFile)
            Call StartAndWaitProcess(pdfFile)
        Catch ex As Exception
            MsgBox("Message" &
                  ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Finally also runs after a failed save or launch.
            If System.IO.File.Exists(pdfFile) Then
                My.Computer.FileSystem.DeleteFile(pdfFile)
            End If
            ' Disposal waits until here because the document reads these resources until it is
            ' saved.
            DisposePrintResources(m_PrintResources)

        End Try

    End Sub

    ' The fonts, formats and form images the forms draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

End Class
