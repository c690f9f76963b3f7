' Fills a quarterly state withholding form from company and payroll figures and prints it to PDF
' by drawing each field's text over a background image of the form. On load, RetrieveInfomation
' works out the quarter's first and last day from g_Year and g_Quarter. It then gets counts and
' amounts for g_strState and writes each value into a pair of text boxes that hold the same value.
' PrintReport first recomputes the total from the withheld tax and two user-editable lines. It
' then places each box's text on the page at that box's on-screen position scaled to page units,
' and saves, opens and finally deletes the file.
Imports C1.C1Pdf
Imports System.IO
Imports C1.C1Report
Imports C1.Win.C1FlexGrid

''' <summary>
''' The form's text boxes are both the on-screen editor and the print layout: their Location values
''' decide where each value lands on the PDF page, so moving a box in the designer moves it on the
''' printout.
''' </summary>
Friend Class OK_WTH10001


    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub OK_WTH10001_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The shared visual style is applied before the fields are filled, so the values are in
        ' place when the form first shows.
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()

    End Sub


    Private Sub RetrieveInfomation()
        ' A quarter outside 1 to 4, or a year that does not give 1 to 9999, makes the DateTime
        ' constructor below throw before any field is filled.
        Dim strPrState As String = g_strState

        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        ' Quarter q starts in month 3q−2: for quarter 3 that is month 7, so StartDate is July 1.
        Dim StartDate As DateTime = New DateTime(CInt(Val(strYear)), CInt(3 * Val(strQuarter) - 2), 1)
        ' EndDate steps to the quarter's third month and then to the first of the following month
        ' minus one day: July 1 → September 1 → October 1 → September 30. This needs no table of
        ' month lengths.
        Dim EndDate As DateTime = New DateTime(StartDate.Year, StartDate.Month + 2, 1)
        EndDate = EndDate.AddMonths(1).AddDays(-1)

        Dim oCompanyInfo As Hashtable = New Hashtable
        ' RetrieveCompanyInfomation fills the table under integer keys; keys 2 and 4 are not read
        ' here. Each value goes into one box and is copied to its twin so both copies print the
        ' same.
        RetrieveCompanyInfomation(oCompanyInfo)
        TextBox1.Text = oCompanyInfo(0)
        TextBox10.Text = TextBox1.Text

        TextBox3.Text = oCompanyInfo(1)
        TextBox30.Text = TextBox3.Text

        TextBox4.Text = oCompanyInfo(3)
        TextBox29.Text = TextBox4.Text

        TextBox5.Text = oCompanyInfo(5)
        TextBox28.Text = TextBox5.Text
        TextBox6.Text = oCompanyInfo(6)
        TextBox27.Text = TextBox6.Text
        TextBox7.Text = oCompanyInfo(7)
        TextBox26.Text = TextBox7.Text

        ' The two-digit year and the month of the quarter end, for example quarter 2 of 2024
        ' gives "24" and "06".
        TextBox2.Text = Format(EndDate, "yy")
        TextBox11.Text = TextBox2.Text
        TextBox8.Text = Format(EndDate, "MM")
        TextBox12.Text = TextBox8.Text

        ' The date printed on the form is today's date in short format, not the quarter end.
        TextBox25.Text = Now.ToShortDateString()
        ' This is the count of employees subject to SUI for the state over the quarter's date
        ' range; the last argument is passed as 0.
        TextBox14.Text = CStr(GetNumberOfEmployeesSubjecttoSUIForState(StartDate, EndDate, strPrState, 0))
        Dim decState As Decimal = 0
        decState = GetStateTotalSubjectWagesSWTPaid(StartDate, EndDate, strPrState)
        TextBox20.Text = FormatNumber(decState, 2)
        TextBox15.Text = TextBox20.Text
        Dim dec As Decimal = 0
        ' The withheld state tax is the deduction total of the state-withholding deduction type
        ' over all employees; the same figure seeds the total below.
        dec = GetStateDeductionAmountExept1099ForAllEmployees(StartDate, EndDate, strPrState, PR_DeductionDefault._StateWT)
        TextBox21.Text = FormatNumber(dec, 2)
        TextBox16.Text = TextBox21.Text
        ' The two extra amount lines and their twins start blank for the user to fill in.
        TextBox22.Text = ""
        TextBox17.Text = ""
        TextBox23.Text = ""
        TextBox18.Text = ""
        ' The total starts as the withheld tax alone; PrintReport adds the typed lines to it.
        TextBox24.Text = TextBox21.Text
        TextBox19.Text = TextBox21.Text
    End Sub


    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        ' The total is the withheld tax plus the two typed lines, as they stand when printing.
        Dim decTotal As Decimal = 0
        ' Blank or non-numeric entries count as zero: 1,200.00 withheld plus 50 and an empty line
        ' gives 1,250.00.
        For Each tb As TextBox In {TextBox21, TextBox22, TextBox23}
            If IsNumeric(tb.Text) Then decTotal += CDec(tb.Text)
        Next
        TextBox24.Text = FormatNumber(decTotal, 2)
        ' Only the total's twin is refreshed here; the other twins print the values they got at
        ' load.
        TextBox19.Text = TextBox24.Text
        Dim fStd12 As Font = New Font("ＭＳ ゴシック", 12)

        C1PictureBox1.Focus()
        ' Clear resets the document, so a repeated print starts from an empty page rather than
        ' adding to the previous output.
        C1PdfDocument1.Clear()

        Dim pathName As String
        Dim tempPath As String

        ' The PDF is written into the current company's folder under the database path.
        tempPath = g_strDatabasePath & g_strMyCompanyID & "\"
        pathName = tempPath & "OK_WTH10001(For_Print)" & ".pdf"

        Dim nPaddingX As Integer = 0
        Dim nPaddingY As Integer = 0
        ' These factors map form coordinates onto the PDF page: a box at X = 200 lands at 146, and
        ' one at Y = 400 lands at 286.
        Dim fXtoTwip As Single = 0.73
        Dim fYtoTwip As Single = 0.715
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim format As New StringFormat
        Dim Img As Image = Nothing
        Try
            ' if document draws from previous cropped position the shift it
            If C1PictureBox1.Bounds.Location.Y < 0 Then _
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            ' draw bitmap object of the form into the file
            Img = My.Resources.OK_WTH10001
            ' The form image fills the whole page first, so the text drawn afterwards sits on top
            ' of it.
            C1PdfDocument1.DrawImage(Img, C1PdfDocument1.PageRectangle)

            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near

            ' Left-aligned text gets a 1000-wide rectangle so long names do not wrap, and it is
            ' centered vertically within 25 units from the box's scaled top.
            rect = New RectangleF(nPaddingX, nPaddingY, 1000, 25)
            rect.X = nPaddingX + TextBox10.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox10.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox10.Text, fStd12, Brushes.Black, rect, format)

            ' Where only X changes, Y is carried over from the previous box, so these boxes must
            ' share a row on the form; reordering the draws moves them to another row.
            rect.X = nPaddingX + TextBox11.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox11.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox12.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox12.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox30.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox30.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox30.Text, fStd12, Brushes.Black, rect, format)

            rect.Y = nPaddingY + TextBox29.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox29.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox28.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox28.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox28.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox27.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox27.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox26.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox26.Text, fStd12, Brushes.Black, rect, format)

            ' Amounts are right-aligned in a 100-wide rectangle, so a box at scaled X = 146 prints
            ' its figure ending at 246.
            rect = New RectangleF(nPaddingX, nPaddingY, 100, 25)

            format.Alignment = StringAlignment.Far


            ' The following boxes keep TextBox15's X and move down the column by each box's own Y.
            rect.X = nPaddingX + TextBox15.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox15.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox15.Text, fStd12, Brushes.Black, rect, format)

            rect.Y = nPaddingY + TextBox16.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox16.Text, fStd12, Brushes.Black, rect, format)

            rect.Y = nPaddingY + TextBox17.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox17.Text, fStd12, Brushes.Black, rect, format)

            rect.Y = nPaddingY + TextBox18.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox18.Text, fStd12, Brushes.Black, rect, format)

            rect.Y = nPaddingY + TextBox19.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox19.Text, fStd12, Brushes.Black, rect, format)

            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near
            rect = New RectangleF(nPaddingX, nPaddingY, 1000, 25)

            rect.X = nPaddingX + TextBox1.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox1.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox1.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox2.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox2.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox8.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox8.Text, fStd12, Brushes.Black, rect, format)

            ' TextBox9 and TextBox13 are not filled by RetrieveInfomation; they print whatever the
            ' user typed.
            rect.X = nPaddingX + TextBox9.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox9.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox3.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox3.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox3.Text, fStd12, Brushes.Black, rect, format)

            rect.Y = nPaddingY + TextBox4.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox4.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox5.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox5.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox5.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox6.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox6.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox7.Location.X * fXtoTwip
            C1PdfDocument1.DrawString(TextBox7.Text, fStd12, Brushes.Black, rect, format)

            ' A checked box prints a dot at its scaled position, raised 10 units; an unchecked box
            ' prints nothing.
            If CheckBox1.Checked = True Then
                rect.X = nPaddingX + CheckBox1.Location.X * fXtoTwip
                rect.Y = nPaddingY + CheckBox1.Location.Y * fYtoTwip - 10
                C1PdfDocument1.DrawString("・", fStd12, Brushes.Black, rect, format)
            End If
            If CheckBox2.Checked = True Then
                rect.X = nPaddingX + CheckBox2.Location.X * fXtoTwip
                rect.Y = nPaddingY + CheckBox2.Location.Y * fYtoTwip - 10
                C1PdfDocument1.DrawString("・", fStd12, Brushes.Black, rect, format)
            End If
            If CheckBox3.Checked = True Then
                rect.X = nPaddingX + CheckBox3.Location.X * fXtoTwip
                rect.Y = nPaddingY + CheckBox3.Location.Y * fYtoTwip - 10
                C1PdfDocument1.DrawString("・", fStd12, Brushes.Black, rect, format)
            End If

            rect.X = nPaddingX + TextBox13.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox13.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox13.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox14.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox14.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox14.Text, fStd12, Brushes.Black, rect, format)

            rect.X = nPaddingX + TextBox25.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox25.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox25.Text, fStd12, Brushes.Black, rect, format)

            rect = New RectangleF(nPaddingX, nPaddingY, 100, 25)
            format.Alignment = StringAlignment.Far


            rect.X = nPaddingX + TextBox20.Location.X * fXtoTwip
            rect.Y = nPaddingY + TextBox20.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox20.Text, fStd12, Brushes.Black, rect, format)

            rect.Y = nPaddingY + TextBox21.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox21.Text, fStd12, Brushes.Black, rect, format)
            rect.Y = nPaddingY + TextBox22.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox22.Text, fStd12, Brushes.Black, rect, format)
            rect.Y = nPaddingY + TextBox23.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox23.Text, fStd12, Brushes.Black, rect, format)
            rect.Y = nPaddingY + TextBox24.Location.Y * fYtoTwip
            C1PdfDocument1.DrawString(TextBox24.Text, fStd12, Brushes.Black, rect, format)

            ' save the document to file
            C1PdfDocument1.Save(pathName)
            ' StartAndWaitProcess opens the saved PDF; the file is removed in Finally after it
            ' returns.
            StartAndWaitProcess(pathName)

        Catch ex As Exception
            ' Any failure while drawing or saving shows the exception text in a message box
            ' instead of propagating.
            MsgBox("PDF印刷は失敗しました：" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Deletion runs on success and failure alike, so the printed PDF does not remain in
            ' the company folder; the loaded resource image is disposed as well.
            If File.Exists(pathName) Then
                My.Computer.FileSystem.DeleteFile(pathName)
            End If
            If Img IsNot Nothing Then Img.Dispose()
        End Try
    End Sub

End Class
