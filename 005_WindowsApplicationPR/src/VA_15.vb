' Fills a form with company details and the current year, then prints every text box onto a form
' image as a PDF that is opened and then deleted. On load, RetrieveInfomation copies values from a
' hashtable that RetrieveCompanyInfomation fills into the text boxes. Print runs PrintReport,
' which places each box's text on the page by scaling the box's on-screen location by 0.725
' horizontally and 0.71 vertically. CalculateReport derives calendar-quarter bounds from g_Year
' and asks for the state withholding total over that range.
Imports C1.C1Pdf
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports System.Windows.Forms
Imports WindowsApplication_PR.Module_Calculation
Friend Class VA_15

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub VA_15_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set theme for form after load
        Me.VisualStyle = Utility.g_ProgramVisualStyle

        ' The theme is set first, then the boxes are filled from the company lookup.
        RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' Hashtable keys map to boxes as 1, 3, 5 to TextBox1–3, 6 to TextBox6, 7 to TextBox7 and 0 to
    ''' TextBox4; keys 2 and 4 are not read. A missing key gives Nothing, which shows as an empty
    ''' box.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strS As String
        Dim hstbReturnValue As Hashtable
        strS = g_strState
        hstbReturnValue = New Hashtable()
        Dim strYear As String = CType(g_Year, String)
        ' The hashtable is passed in empty, and the reads below rely on this call having filled
        ' it.
        RetrieveCompanyInfomation(hstbReturnValue)

        TextBox1.Text = CType(hstbReturnValue.Item(1), String)
        TextBox2.Text = CType(hstbReturnValue.Item(3), String)
        TextBox3.Text = CType(hstbReturnValue.Item(5), String)
        TextBox6.Text = CType(hstbReturnValue.Item(6), String)
        TextBox7.Text = CType(hstbReturnValue.Item(7), String)
        TextBox4.Text = CType(hstbReturnValue.Item(0), String)
        TextBox5.Text = strYear

    End Sub
    ''' <summary>
    ''' intQuarter must be 1 to 4, or the month passed to DateTime is out of range and an
    ''' ArgumentOutOfRangeException is thrown. For quarter 2 the begin month is 3*2-2 = 4, so the
    ''' range starts on April 1.
    ''' </summary>
    Private Sub CalculateReport(ByVal intQuarter As Integer, ByRef dblTaxWithheldAmount As Single)
        Dim datBeginDate As DateTime
        Dim datEndDate As DateTime
        datBeginDate = New DateTime(g_Year, 3 * intQuarter - 2, 1)
        datEndDate = New DateTime(datBeginDate.Year, datBeginDate.Month + 2, 1)
        ' Going to the first of the third month, adding a month and stepping back a day gives that
        ' month's last day. For quarter 2 that is June 1, then July 1, then June 30.
        datEndDate = datEndDate.AddMonths(1).AddDays(-1)
        dblTaxWithheldAmount = Convert.ToSingle(GetStateDeductionAmountExept1099(datBeginDate, datEndDate, g_strState, PR_DeductionDefault._StateWT))
    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim fontContent As New Font("Tahoma", 11)
        C1PictureBox1.Focus()
        ' Clearing stops content from an earlier print being drawn into this document.
        C1PdfDocument1.Clear()

        ' The parts are joined without separators, so g_strDatabasePath must end with one.
        Dim strPrintingReportPath As String = g_strDatabasePath & g_strMyCompanyID & "\PrintingReport\"
        Dim strReportPath As String = strPrintingReportPath & "VA_15.pdf"
        If Not Directory.Exists(strPrintingReportPath) Then Directory.CreateDirectory(strPrintingReportPath)
        Dim hposition As Integer = 0  'Rectangle.X
        Dim vposition As Integer = 0 'Rectangle.Y
        ' These scale factors turn form pixel positions into page positions. A box at X=400, Y=300
        ' is drawn at X=290, Y=213.
        Dim fXTranslation As Single = 0.725
        Dim fYTranslation As Single = 0.71
        Dim drawRectF As RectangleF
        drawRectF = C1PdfDocument1.PageRectangle
        Dim myFormat As New StringFormat()
        Dim imgReport As Image
        imgReport = My.Resources.VA_15
        Try
            Try
                ' The form image fills the page first, so the text drawn after it sits on top.
                C1PdfDocument1.DrawImage(imgReport, C1PdfDocument1.PageRectangle)
                myFormat.LineAlignment = StringAlignment.Center
                myFormat.Alignment = StringAlignment.Near
                ' The text is left-aligned in a wide rectangle and vertically centred on the
                ' scaled Y.
                drawRectF = New RectangleF(hposition, vposition, 1000, 25)
                'MST
                drawRectF.Y = vposition + TextBox4.Location.Y * fYTranslation
                drawRectF.X = hposition + TextBox4.Location.X * fXTranslation
                C1PdfDocument1.DrawString(TextBox4.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                'Năm
                drawRectF.Y = vposition + TextBox5.Location.Y * fYTranslation
                drawRectF.X = hposition + TextBox5.Location.X * fXTranslation
                C1PdfDocument1.DrawString(TextBox5.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                'Số điện thoại
                drawRectF.Y = vposition + TextBox6.Location.Y * fYTranslation
                drawRectF.X = hposition + TextBox6.Location.X * fXTranslation
                C1PdfDocument1.DrawString(TextBox6.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                ' TextBox1 to TextBox3 share TextBox1's X; only Y changes for the next two.
                drawRectF.X = hposition + TextBox1.Location.X * fXTranslation
                drawRectF.Y = vposition + TextBox1.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(TextBox1.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.Y = vposition + TextBox2.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(TextBox2.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.Y = vposition + TextBox3.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(TextBox3.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                'Mã Bang
                drawRectF.X = hposition + TextBox7.Location.X * fXTranslation
                drawRectF.Y = vposition + TextBox7.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(TextBox7.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.Y = vposition + TextBox8.Location.Y * fYTranslation
                drawRectF.X = hposition + TextBox8.Location.X * fXTranslation
                C1PdfDocument1.DrawString(TextBox8.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.X = hposition + TextBox9.Location.X * fXTranslation
                drawRectF.Y = vposition + TextBox9.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(TextBox9.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.Y = vposition + TextBox10.Location.Y * fYTranslation
                drawRectF.X = hposition + TextBox10.Location.X * fXTranslation
                C1PdfDocument1.DrawString(TextBox10.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                ' Amounts go in a 150-wide column with right alignment, so their right edge sits
                ' at TextBox12's scaled X plus 150. TextBox12 to TextBox17 all share that X.
                drawRectF = New RectangleF(hposition, vposition, 150, 25)
                myFormat.Alignment = StringAlignment.Far
                drawRectF.X = hposition + TextBox12.Location.X * fXTranslation
                drawRectF.Y = vposition + TextBox12.Location.Y * fYTranslation
                ' FormatNumber gives two decimals. Non-numeric text throws here, the Catch below
                ' shows it, and no PDF is saved.
                C1PdfDocument1.DrawString(FormatNumber(TextBox12.Text, 2), fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.Y = vposition + TextBox13.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(FormatNumber(TextBox13.Text, 2), fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.Y = vposition + TextBox14.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(FormatNumber(TextBox14.Text, 2), fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.Y = vposition + TextBox15.Location.Y * fYTranslation
                ' TextBox15 to TextBox17 are drawn as typed, with no number formatting.
                C1PdfDocument1.DrawString(TextBox15.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                drawRectF.Y = vposition + TextBox16.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(TextBox16.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                'TextBox17
                drawRectF.Y = vposition + TextBox17.Location.Y * fYTranslation
                C1PdfDocument1.DrawString(TextBox17.Text, fontContent, Brushes.Black, drawRectF, myFormat)
                C1PdfDocument1.Save(strReportPath)
                ' The Finally deletes this file once this call returns.
                StartAndWaitProcess(strReportPath)
            Catch ex As Exception
                ' This covers drawing, saving and opening, and the Finally still runs afterwards.
                MsgBox("Can't access to file." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        Finally
            ' The image and font are released whether printing succeeded or failed.
            imgReport.Dispose()
            fontContent.Dispose()
            ' The PDF is removed after every print, so no copy is kept on disk.
            If File.Exists(strReportPath) Then
                My.Computer.FileSystem.DeleteFile(strReportPath)
            End If
        End Try
    End Sub
End Class
