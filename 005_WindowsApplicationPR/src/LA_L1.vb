Imports System.IO
Partial Friend Class LA_L1

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub LA_L1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Fills the form for the quarter set by the globals: it works out the quarter's first and last
    ''' days, then loads company details, the state ID and the state withholding total into the text
    ''' boxes.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim arrCompanyInfo As New Hashtable
        Dim strYear As String = CStr(g_Year)
        Dim strQuarter As String = CStr(g_Quarter)
        Dim dtpFromDate As Date
        Dim dtpToDate As Date
        Dim sngNonW2Tips As Decimal

        ' The first month of a quarter is 3 * quarter - 2, so quarter 2 starts on April 1. A
        ' quarter outside 1 to 4 gives a month outside 1 to 12, and the Date constructor throws.
        dtpFromDate = New Date(CInt(Val(strYear)), CInt(3 * Val(strQuarter) - 2), 1)
        ' Goes to the first day of the quarter's third month, adds a month and steps back one day.
        ' For quarter 2 that is June 1, then July 1, then June 30.
        dtpToDate = New Date(dtpFromDate.Year, dtpFromDate.Month + 2, 1).AddMonths(1).AddDays(-1)

        RetrieveCompanyInfomation(arrCompanyInfo)
        ' The hashtable is read with integer keys 1 to 7. A missing key returns Nothing, which
        ' shows as an empty box.
        TextBox1.Text = arrCompanyInfo.Item(1)
        TextBox2.Text = arrCompanyInfo.Item(2)
        TextBox3.Text = arrCompanyInfo.Item(3)
        TextBox4.Text = arrCompanyInfo.Item(4)
        ' Keys 5, 6 and 7 are joined with commas into one line.
        TextBox5.Text = arrCompanyInfo.Item(5) & ", " & arrCompanyInfo.Item(6) & ", " & arrCompanyInfo.Item(7)

        TextBox6.Text = dtpFromDate.ToShortDateString & " đến " & dtpToDate.ToShortDateString

        TextBox7.Text = GetStateID(strState, PR_StateIDType._SWTID)

        sngNonW2Tips = 0
        ' Sums the state withholding deduction over the quarter's date range. The result is
        ' converted to Decimal.
        sngNonW2Tips = CDec(GetStateDeductionAmountExept1099(dtpFromDate, dtpToDate, strState, PR_DeductionDefault._StateWT))
        TextBox8.Text = FormatNumber(sngNonW2Tips, 0)

        TextBox9.Text = "0"
        TextBox10.Text = "0"
        ' Boxes 9 and 10 are fixed at zero, so the total in box 11 is just box 8's amount.
        TextBox11.Text = TextBox8.Text

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Builds a landscape PDF with the form image as background and each text box's value placed
    ''' over it. It saves the file and passes it to StartAndWaitProcess.
    ''' </summary>
    Private Sub PrintReport()
        Dim Fnt As New Font("Arial", 11)
        Dim SmFnt As New Font("Arial", 9)
        Dim TmpFileName As String = g_strDatabasePath & g_strMyCompanyID & VI_FileName_Extension
        Dim FileName As String = TmpFileName & PDF_FileName_Extension

        Dim X As Integer
        Dim Y As Integer

        PictureBox1.Focus()
        ' Clears earlier drawing so that printing again starts from an empty document.
        C1PdfDocument1.Clear()

        X = 0
        Y = 0

        ' Scale factors that turn the form's pixel positions into positions on the PDF page.
        Dim RatioX As Single = 0.72
        Dim RatioY As Single = 0.7

        C1PdfDocument1.Landscape = True

        Dim rc As New System.Drawing.RectangleF
        rc = C1PdfDocument1.PageRectangle

        Dim sf As New StringFormat

        Dim VI_image As System.Drawing.Image

        VI_image = My.Resources.LA_L1

        Try
            ' Landscape is set before this line, so the background image fills the landscape page
            ' rectangle.
            C1PdfDocument1.DrawImage(VI_image, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rc = New System.Drawing.RectangleF(X, Y, 1000, 25)
            rc.X = X + TextBox6.Left * RatioX
            rc.Y = Y + TextBox6.Top * RatioY
            C1PdfDocument1.DrawString(TextBox6.Text, SmFnt, Brushes.Black, rc, sf)

            ' Only Y changes here, so box 7's text uses box 6's X position.
            rc.Y = Y + TextBox7.Top * RatioY
            C1PdfDocument1.DrawString(TextBox7.Text, Fnt, Brushes.Black, rc, sf)

            rc.X = X + TextBox1.Left * RatioX
            rc.Y = Y + TextBox1.Top * RatioY
            C1PdfDocument1.DrawString(TextBox1.Text, Fnt, Brushes.Black, rc, sf)

            rc.Y = Y + TextBox2.Top * RatioY
            C1PdfDocument1.DrawString(TextBox2.Text, Fnt, Brushes.Black, rc, sf)

            rc.Y = Y + TextBox3.Top * RatioY
            C1PdfDocument1.DrawString(TextBox3.Text, Fnt, Brushes.Black, rc, sf)

            rc.Y = Y + TextBox4.Top * RatioY
            C1PdfDocument1.DrawString(TextBox4.Text, Fnt, Brushes.Black, rc, sf)

            rc.Y = Y + TextBox5.Top * RatioY
            C1PdfDocument1.DrawString(TextBox5.Text, Fnt, Brushes.Black, rc, sf)

            ' Amounts go in a narrower 140-wide box with right alignment, so their right edges
            ' line up.
            rc = New System.Drawing.RectangleF(X, Y, 140, 25)
            sf.Alignment = StringAlignment.Far
            rc.X = X + TextBox8.Left * RatioX
            rc.Y = Y + TextBox8.Top * RatioY
            ' Box 8 was shown with no decimals. Here it is formatted again with two, so 1,235
            ' prints as 1,235.00.
            C1PdfDocument1.DrawString(FormatNumber(TextBox8.Text, 2), Fnt, Brushes.Black, rc, sf)

            rc.Y = Y + TextBox9.Top * RatioY
            C1PdfDocument1.DrawString(FormatNumber(TextBox9.Text, 2), Fnt, Brushes.Black, rc, sf)

            rc.Y = Y + TextBox10.Top * RatioY
            C1PdfDocument1.DrawString(FormatNumber(TextBox10.Text, 2), Fnt, Brushes.Black, rc, sf)

            rc.Y = Y + TextBox11.Top * RatioY
            C1PdfDocument1.DrawString(FormatNumber(TextBox11.Text, 2), Fnt, Brushes.Black, rc, sf)


            C1PdfDocument1.Save(FileName)
            StartAndWaitProcess(FileName)

        Catch ex As Exception
            MsgBox(rptError & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Finally block deletes the PDF on both success and error, so no copy stays in the
            ' database folder.
            If File.Exists(FileName) Then
                My.Computer.FileSystem.DeleteFile(FileName)
            End If
        End Try


    End Sub

End Class
