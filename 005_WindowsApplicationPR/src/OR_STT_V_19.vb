' Shows a quarterly state tax form for the selected quarter. On load it fills text boxes with
' company details, the quarter and year, a state ID and the payments total for that quarter.
' Printing draws those values at fixed positions over a form background image in a C1 PDF
' document, saves it, opens it through StartAndWaitProcess, then deletes the file and clears the
' document. g_Year and g_Quarter must be set before the form loads.
Imports System.IO
Friend Class OR_STT_V_19

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub OR_STT_V_19_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim MyHashtable As New Hashtable
        Call RetrieveCompanyInfomation(MyHashtable)
        ' Keys 1, 3, 5, 6 and 7 are read from the table RetrieveCompanyInfomation fills; printing
        ' treats them as name, address, city, state and zip. A missing key gives Nothing, which
        ' leaves the box empty.
        TextBox5.Text = MyHashtable(1)
        TextBox6.Text = MyHashtable(3)
        TextBox7.Text = MyHashtable(5)
        TextBox8.Text = MyHashtable(6)
        TextBox9.Text = MyHashtable(7)
        TextBox1.Text = g_Quarter.ToString
        TextBox2.Text = g_Year.ToString
        ' The quarter's first month is 3*Q-2, so Q3 gives July 1. A quarter outside 1 to 4 makes
        ' the DateTime constructor throw.
        Dim FirstMonthOfQuarter As New DateTime(g_Year, 3 * g_Quarter - 2, 1)
        Dim LastMonthOfQuarter As New DateTime(FirstMonthOfQuarter.Year, FirstMonthOfQuarter.Month + 2, 1)
        ' Going to the first day of the month after the last month and stepping back one day gives
        ' the month end. Q3: Sept 1 to Oct 1, minus one day is Sept 30. Q4: Dec 1 to Jan 1 of the
        ' next year, minus one day is Dec 31.
        Dim EndDate As DateTime = LastMonthOfQuarter.AddMonths(1).AddDays(-1)
        TextBox3.Text = GetStateID(g_strState, PR_StateIDType._SWTID)
        ' The total is shown with two decimals, so 1234.5 shows as 1,234.50 with the default
        ' grouping.
        TextBox4.Text = FormatNumber(GetPaymentsAmountForSTT(FirstMonthOfQuarter, EndDate), 2)
    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim MyFont As New Font("Tahoma", 11)
        Dim myfont12_R_10_5 As New Font("Tahoma", 9)
        Dim strReportFile As String
        Dim InputFilePath As String
        C1PdfDocument1.Clear()
        InputFilePath = g_strDatabasePath & g_strMyCompanyID & "OR_STT_v_19.bmp"
        strReportFile = InputFilePath & "OR_STT_v_19.pdf"
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim GraphicsRectangle As RectangleF = C1PdfDocument1.PageRectangle
        Dim ImageBrush As Drawing.Image
        Dim format As New StringFormat()
        ImageBrush = Nothing
        Try
            ImageBrush = My.Resources.OR_STT_v_19
            ' The background is stretched to the whole page, so the fixed offsets below line up
            ' with the fields printed on the form image.
            C1PdfDocument1.DrawImage(ImageBrush, C1PdfDocument1.PageRectangle)
            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near

            ' The 250 by 25 box is centred vertically and left-aligned. Quarter, year and ID share
            ' X 121 and step down 12 points each.
            GraphicsRectangle = New RectangleF(x, y, 250, 25)
            'Quy tu
            GraphicsRectangle.Y = y + 544
            GraphicsRectangle.X = x + 121
            C1PdfDocument1.DrawString(TextBox1.Text, MyFont, Brushes.Black, GraphicsRectangle, format)
            'Nam
            GraphicsRectangle.Y = y + 556
            C1PdfDocument1.DrawString(TextBox2.Text, MyFont, Brushes.Black, GraphicsRectangle, format)
            'SWT id
            GraphicsRectangle.Y = y + 568
            C1PdfDocument1.DrawString(TextBox3.Text, MyFont, Brushes.Black, GraphicsRectangle, format)

            ' Each checked box puts an X at X 400, with rows 24 points apart. This moves
            ' GraphicsRectangle.X, so later fields reset it.
            If CheckBox1.Checked = True Then
                GraphicsRectangle.Y = y + 568
                GraphicsRectangle.X = x + 400
                C1PdfDocument1.DrawString("X", MyFont, Brushes.Black, GraphicsRectangle, format)
            End If

            If CheckBox2.Checked = True Then
                GraphicsRectangle.Y = y + 592
                GraphicsRectangle.X = x + 400
                C1PdfDocument1.DrawString("X", MyFont, Brushes.Black, GraphicsRectangle, format)
            End If

            If CheckBox3.Checked = True Then
                GraphicsRectangle.Y = y + 616
                GraphicsRectangle.X = x + 400
                C1PdfDocument1.DrawString("X", MyFont, Brushes.Black, GraphicsRectangle, format)
            End If

            If CheckBox4.Checked = True Then
                GraphicsRectangle.Y = y + 640
                GraphicsRectangle.X = x + 400
                C1PdfDocument1.DrawString("X", MyFont, Brushes.Black, GraphicsRectangle, format)
            End If

            '       Second block
            'Ten Cong ty
            GraphicsRectangle.Y = y + 615
            ' X is set back to 40 because a checkbox mark may have left it at 400.
            GraphicsRectangle.X = x + 40
            C1PdfDocument1.DrawString(TextBox5.Text, MyFont, Brushes.Black, GraphicsRectangle, format)

            'Dia chi 
            GraphicsRectangle.Y = y + 640
            C1PdfDocument1.DrawString(TextBox6.Text, MyFont, Brushes.Black, GraphicsRectangle, format)
            'Thanh pho
            GraphicsRectangle.Y = y + 664
            C1PdfDocument1.DrawString(TextBox7.Text, MyFont, Brushes.Black, GraphicsRectangle, format)

            'tiêu bang
            GraphicsRectangle.X = x + 192
            C1PdfDocument1.DrawString(TextBox8.Text, MyFont, Brushes.Black, GraphicsRectangle, format)

            'Zip
            GraphicsRectangle.X = x + 212
            C1PdfDocument1.DrawString(TextBox9.Text, MyFont, Brushes.Black, GraphicsRectangle, format)

            'Amount 
            GraphicsRectangle = New RectangleF(x, y, 110, 25)
            format.Alignment = StringAlignment.Far
            GraphicsRectangle.Y = y + 695
            GraphicsRectangle.X = x + 450
            C1PdfDocument1.DrawString(TextBox4.Text, MyFont, Brushes.Black, GraphicsRectangle, format)

            ' Save and display the document
            C1PdfDocument1.Save(strReportFile)
            StartAndWaitProcess(strReportFile)
        Catch ex As Exception
            MsgBox(MSG0058 & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and on failure. The PDF is deleted once StartAndWaitProcess returns,
            ' and the document is cleared for the next print.
            If File.Exists(strReportFile) Then
                My.Computer.FileSystem.DeleteFile(strReportFile)
            End If
            C1PdfDocument1.Clear()
        End Try

    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' The empty branch lets digits, control keys such as Backspace, and the decimal separator
        ' through. Any other key is marked handled and never reaches the box.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = gc_DEC_SEPARATE Then
        Else
            e.Handled = True
        End If
    End Sub

End Class
