' Loads a company's state withholding figures for the global year and state into text boxes, then
' prints them over a form image as a PDF. Load builds the quarter box array before
' RetrieveInfomation runs, because the quarterly loop writes through that array. PrintReport reads
' the filled text boxes back and scales each box's form position onto the page. It then saves the
' PDF, hands it to StartAndWaitProcess, and deletes the file in Finally.
Imports C1.C1Pdf
Imports System.IO
Friend Class MA_M_3
    ''' <summary>
    ''' Quarter boxes in order, so quarter q is written to index q - 1 (quarter 1 goes to TextBox12,
    ''' quarter 4 to TextBox15).
    ''' </summary>
    Private myTextBoxArray0() As TextBox
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub MA_M_3_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = CType(Utility.g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        ' Must be set before RetrieveInfomation, whose quarterly loop indexes this array.
        myTextBoxArray0 = New TextBox() {TextBox12, TextBox13, TextBox14, TextBox15}
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim mstrState As String = Utility.g_strState
        Dim myComHashtable As Hashtable = New Hashtable
        Dim strYear As String = CStr(Utility.g_Year)
        ' The hashtable is filled with integer keys; a key it lacks returns Nothing, which CStr
        ' and & turn into an empty string.
        RetrieveCompanyInfomation(myComHashtable)
        TextBox1.Text = CStr(myComHashtable.Item(1))
        TextBox2.Text = CStr(myComHashtable.Item(3))
        TextBox3.Text = myComHashtable.Item(5) & " " & myComHashtable.Item(6) & " " & myComHashtable.Item(7)
        TextBox5.Text = myComHashtable.Item(0)
        TextBox6.Text = strYear

        Dim sinWorker As Integer = 0
        Dim dblWages As Decimal = 0
        Dim dblWithholdAmount As Decimal = 0
        ' All three outputs come back ByRef; the worker count and the withholding amount are each
        ' shown in two boxes.
        RetrieveStateW2Information(sinWorker, dblWages, dblWithholdAmount, Utility.g_Year, Utility.g_strState)
        TextBox7.Text = sinWorker.ToString
        TextBox8.Text = sinWorker.ToString
        TextBox9.Text = FormatNumber(dblWithholdAmount, 2)
        TextBox10.Text = FormatNumber(dblWithholdAmount, 2)
        Dim dblQtrTotal As Decimal = 0
        Dim intQuarter As Integer
        ' Each quarter is looked up separately and summed, so the total in TextBox11 and TextBox16
        ' always equals the four boxes above it.
        For intQuarter = 1 To 4
            Dim dblTaxWithheldAmount As Decimal = 0
            CalculateReport(intQuarter, dblTaxWithheldAmount)
            myTextBoxArray0(intQuarter - 1).Text = FormatNumber(dblTaxWithheldAmount, 2)
            dblQtrTotal = dblQtrTotal + dblTaxWithheldAmount
        Next
        TextBox11.Text = FormatNumber(dblQtrTotal, 2)
        TextBox16.Text = FormatNumber(dblQtrTotal, 2)
    End Sub
    Private Sub CalculateReport(ByVal intQuarter As Integer, ByRef dblTaxWithheldAmount As Decimal)
        ' The first month of quarter q is 3q - 2, so quarters 1 to 4 start on January 1, April 1,
        ' July 1 and October 1.
        Dim dtmFirstDay As Date = New DateTime(Utility.g_Year, 3 * intQuarter - 2, 1)
        Dim dtmReturn As Date
        Dim dtmTempDate As Date
        ' Month + 2 is the quarter's last month; going to the first of the next month and back one
        ' day gives its last day, e.g. quarter 2 goes from April 1 to June 1 and ends on June 30.
        dtmTempDate = New Date(dtmFirstDay.Year, dtmFirstDay.Month + 2, 1)
        With dtmTempDate
            dtmReturn = .AddMonths(1).AddDays(-1)
        End With
        ' The range is inclusive of both dates and limited to the state withholding deduction for
        ' the global state.
        dblTaxWithheldAmount = GetStateDeductionAmountExept1099(dtmFirstDay, dtmReturn, Utility.g_strState, PR_DeductionDefault._StateWT)
    End Sub
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim myFont As New Font("Times New Roman", 11)
        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()
        ' The PDF name is the company folder path plus MA_M_3.jpg.pdf.
        Dim mystrFilename As String = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & "\MA_M_3.jpg"
        Dim mystrPDFFileName As String = mystrFilename & ".pdf"
        Dim mLeft As Integer = 0
        Dim mTop As Integer = 0
        ' These factors turn form pixel positions into page positions, e.g. a box at X = 400 and Y
        ' = 100 draws at 290, 71.
        Dim nFaktorBreite As Single = 0.725
        Dim nFaktorHoehe As Single = 0.71
        Dim myPdfRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim myPdfStrFormat As New StringFormat
        Dim imgPDF As Image
        imgPDF = My.Resources.MA_M_3
        Try
            ' The form image fills the whole page first so that the values drawn next sit on top
            ' of it.
            C1PdfDocument1.DrawImage(imgPDF, C1PdfDocument1.PageRectangle)

            myPdfStrFormat.LineAlignment = StringAlignment.Center
            myPdfStrFormat.Alignment = StringAlignment.Near
            ' The wide rectangle is left aligned; TextBox4 and TextBox6 reuse TextBox5's Y, so all
            ' three print on one row.
            myPdfRect = New RectangleF(mLeft, mTop, 1000, 25)
            myPdfRect.Y = mTop + TextBox5.Location.Y * nFaktorHoehe 'settings each textbox into position
            myPdfRect.X = mLeft + TextBox5.Location.X * nFaktorBreite
            C1PdfDocument1.DrawString(TextBox5.Text, myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.X = mLeft + TextBox4.Location.X * nFaktorBreite
            C1PdfDocument1.DrawString(TextBox4.Text, myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.X = mLeft + TextBox6.Location.X * nFaktorBreite
            C1PdfDocument1.DrawString(TextBox6.Text, myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.X = mLeft + TextBox1.Location.X * nFaktorBreite
            myPdfRect.Y = mTop + TextBox1.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(TextBox1.Text, myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.Y = mTop + TextBox2.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(TextBox2.Text, myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.Y = mTop + TextBox3.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(TextBox3.Text, myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            ' TextBox8 keeps this X and changes only Y, so the two values stack in one column.
            myPdfRect.X = mLeft + TextBox7.Location.X * nFaktorBreite
            myPdfRect.Y = mTop + TextBox7.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(TextBox7.Text, myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.Y = mTop + TextBox8.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(TextBox8.Text, myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            ' A narrow, right-aligned rectangle makes the amounts end at the same right edge.
            myPdfRect = New RectangleF(mLeft, mTop, 80, 25)
            myPdfStrFormat.Alignment = StringAlignment.Far

            myPdfRect.X = mLeft + TextBox9.Location.X * nFaktorBreite
            myPdfRect.Y = mTop + TextBox9.Location.Y * nFaktorHoehe
            ' The text is parsed again and reformatted to two decimals; text that does not parse
            ' throws and lands in the Catch below.
            C1PdfDocument1.DrawString(FormatNumber(CDbl(Double.Parse(TextBox9.Text)), 2).ToString.Replace("$", ""), myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.Y = mTop + TextBox10.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(FormatNumber(CDbl(Double.Parse(TextBox10.Text)), 2).ToString.Replace("$", ""), myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            ' The quarter and total amounts use a 70 wide right-aligned box, so their right edge
            ' sits 10 units left of that of the 80 wide boxes above.
            myPdfRect = New RectangleF(mLeft, mTop, 70, 25)
            myPdfStrFormat.Alignment = StringAlignment.Far

            myPdfRect.X = mLeft + TextBox12.Location.X * nFaktorBreite
            myPdfRect.Y = mTop + TextBox12.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(FormatNumber(CDbl(Double.Parse(TextBox12.Text)), 2).ToString.Replace("$", ""), myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.Y = mTop + TextBox13.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(FormatNumber(CDbl(Double.Parse(TextBox13.Text)), 2).ToString.Replace("$", ""), myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.Y = mTop + TextBox14.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(FormatNumber(CDbl(Double.Parse(TextBox14.Text)), 2).ToString.Replace("$", ""), myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.Y = mTop + TextBox15.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(FormatNumber(CDbl(Double.Parse(TextBox15.Text)), 2).ToString.Replace("$", ""), myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            myPdfRect.Y = mTop + TextBox16.Location.Y * nFaktorHoehe
            C1PdfDocument1.DrawString(FormatNumber(CDbl(Double.Parse(TextBox16.Text)), 2).ToString.Replace("$", ""), myFont, Brushes.Black, myPdfRect, myPdfStrFormat)

            ' The file is saved before the viewer is started, and StartAndWaitProcess returns
            ' before Finally deletes it.
            C1PdfDocument1.Save(mystrPDFFileName)
            Call StartAndWaitProcess(mystrPDFFileName)
        Catch ex As Exception
            MsgBox("Error -- " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Finally runs on success or error, so no PDF is left in the company folder either
            ' way.
            If System.IO.File.Exists(mystrPDFFileName) Then My.Computer.FileSystem.DeleteFile(mystrPDFFileName)
        End Try
    End Sub
End Class
