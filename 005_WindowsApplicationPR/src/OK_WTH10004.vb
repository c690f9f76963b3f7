' Shows company details on a form over a scanned-form picture and prints them as a one-page PDF.
' On load, RetrieveInfomation fills the text boxes from a Hashtable that RetrieveCompanyInfomation
' populates. PrintReport draws the form image across the page. It then draws each text box's text
' at that box's on-screen position, scaled down to page coordinates. It saves the result as
' report.pdf in the company's database folder, hands it to StartAndWaitProcess, and deletes the
' file afterwards.
Imports C1.C1Pdf
Imports C1.Win.C1Ribbon
Imports System.IO
Partial Class OK_WTH10004

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()
    End Sub
    Private Sub OK_WTH10004_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Me.VisualStyle = Utility.g_ProgramVisualStyle

        RetrieveInfomation()

    End Sub

    ''' <summary>
    ''' Only integer keys 0, 1, 3, 5, 6 and 7 are read, so keys 2 and 4 are never shown. A key
    ''' absent from the Hashtable returns Nothing, which leaves that text box empty.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Dim htbInfo As New Hashtable

        RetrieveCompanyInfomation(htbInfo)

        Me.TextBox1.Text = htbInfo.Item(0)
        Me.TextBox3.Text = htbInfo.Item(1)
        Me.TextBox4.Text = htbInfo.Item(3)
        Me.TextBox5.Text = htbInfo.Item(5)
        Me.TextBox6.Text = htbInfo.Item(6)
        Me.TextBox7.Text = htbInfo.Item(7)

    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()

        Dim font As New Font("굴림체", 12)

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        Dim db As String = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & "\"
        Dim report As String = db & "report.pdf"
        Dim X_Padding As Integer = 0
        Dim Y_Padding As Integer = 0

        ' These factors turn form pixels into page positions. A box at X=200, Y=100 prints at 146,
        ' 71.5.
        Dim g_new_printX_Scale As Single = 0.73F
        Dim g_new_printY_Scale As Single = 0.715F

        Dim content As RectangleF = C1PdfDocument1.PageRectangle
        Dim fmt As New StringFormat()
        Dim formImage As Image = Nothing

        Try
            '먼저 picturebox1의 스크롤 위치가 0이 아니면서동시에 이를 0위치로 먼저 초기화
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            formImage = My.Resources.OK_WTH10004
            ' The image is stretched over the whole page, so the scale factors above assume the
            ' form picture and the page share the same proportions.
            C1PdfDocument1.DrawImage(formImage, C1PdfDocument1.PageRectangle)

            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            ' Each field gets a 1000-wide, 25-high box with its text vertically centred. Only X or
            ' Y is reset between calls, so fields keep the other coordinate from the previous one.
            ' TextBox2, 8 and 9 share TextBox1's row, TextBox4 shares TextBox3's column, and
            ' TextBox6 and 7 share TextBox5's row.
            content = New RectangleF(X_Padding, Y_Padding, 1000, 25)

            content.X = X_Padding + TextBox1.Location.X * g_new_printX_Scale
            content.Y = Y_Padding + TextBox1.Location.Y * g_new_printY_Scale
            C1PdfDocument1.DrawString(TextBox1.Text, font, Brushes.Black, content, fmt)

            content.X = X_Padding + TextBox2.Location.X * g_new_printX_Scale
            C1PdfDocument1.DrawString(TextBox2.Text, font, Brushes.Black, content, fmt)

            content.X = X_Padding + TextBox8.Location.X * g_new_printX_Scale
            C1PdfDocument1.DrawString(TextBox8.Text, font, Brushes.Black, content, fmt)

            content.X = X_Padding + TextBox9.Location.X * g_new_printX_Scale
            C1PdfDocument1.DrawString(TextBox9.Text, font, Brushes.Black, content, fmt)

            content.X = X_Padding + TextBox3.Location.X * g_new_printX_Scale
            content.Y = Y_Padding + TextBox3.Location.Y * g_new_printY_Scale
            C1PdfDocument1.DrawString(TextBox3.Text, font, Brushes.Black, content, fmt)

            content.Y = Y_Padding + TextBox4.Location.Y * g_new_printY_Scale
            C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, content, fmt)

            content.X = X_Padding + TextBox5.Location.X * g_new_printX_Scale
            content.Y = Y_Padding + TextBox5.Location.Y * g_new_printY_Scale
            C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, content, fmt)

            content.X = X_Padding + TextBox6.Location.X * g_new_printX_Scale
            C1PdfDocument1.DrawString(TextBox6.Text, font, Brushes.Black, content, fmt)

            content.X = X_Padding + TextBox7.Location.X * g_new_printX_Scale
            C1PdfDocument1.DrawString(TextBox7.Text, font, Brushes.Black, content, fmt)

            ' TextBox10 is right-aligned inside an 85-wide box, so its text ends at the box's
            ' right edge.
            content = New RectangleF(X_Padding, Y_Padding, 85, 25)
            fmt.Alignment = StringAlignment.Far
            content.X = X_Padding + TextBox10.Location.X * g_new_printX_Scale
            content.Y = Y_Padding + TextBox10.Location.Y * g_new_printY_Scale
            C1PdfDocument1.DrawString(TextBox10.Text, font, Brushes.Black, content, fmt)

            C1PdfDocument1.Save(report)
            StartAndWaitProcess(report)

        Catch ex As Exception
            ' Any failure while drawing, saving or opening is reported here, and the cleanup in
            ' Finally still runs.
            MsgBox(SHOWMESSAGE12 & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The report file is removed once StartAndWaitProcess returns or an error occurs, so
            ' no report.pdf is left in the company folder.
            If File.Exists(report) Then My.Computer.FileSystem.DeleteFile(report)
            font.Dispose()
            If formImage IsNot Nothing Then formImage.Dispose()
        End Try
    End Sub

End Class
