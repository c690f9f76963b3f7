' Fills a quarterly state withholding return screen from company settings and payroll queries,
' then prints it by drawing the screen's values over a form image in a PDF. Load groups three rows
' of seven text boxes into arrays and calls RetrieveInfomation, which works out the quarter's date
' range and chains several boxes into derived totals. Printing reads every value back from the
' text boxes and scales each box's screen position onto the page. The PDF is saved to a temporary
' path, opened through StartAndWaitProcess, and deleted in the Finally block.
Imports System.IO

Partial Class CT_CT_941_20

    ''' <summary>
    ''' Each array holds one row of seven boxes that the print loops walk by index 0 to 6. The last
    ''' box of each row (TextBox24, TextBox31, TextBox38) decides whether that row is printed at
    ''' all.
    ''' </summary>
    Dim myTextBoxArray1 As TextBox()
    Dim myTextBoxArray2 As TextBox()
    Dim myTextBoxArray3 As TextBox()

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    '---------------------------------------------------------------------------------------------------------------------
    Private Sub CT_CT_941_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' The arrays must exist before RetrieveInfomation runs and before any print. Their element
        ' order sets the loop index used when printing.
        myTextBoxArray1 = New TextBox() {TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24}
        myTextBoxArray2 = New TextBox() {TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31}
        myTextBoxArray3 = New TextBox() {TextBox32, TextBox33, TextBox34, TextBox35, TextBox36, TextBox37, TextBox38}
        RetrieveInfomation()
    End Sub
    '------------------------------------------------------------------------------------------------------------------
    Private Sub RetrieveInfomation()
        Dim strYear, strQuarter, strState As String
        Dim strDateFrom, strDateTo, strSWTDue As DateTime

        Dim CompanyHashTable As New Hashtable

        strState = g_strState
        strYear = g_Year
        strQuarter = g_Quarter
        RetrieveCompanyInfomation(CompanyHashTable)
        TextBox1.Text = CompanyHashTable.Item(1)        'company name
        TextBox3.Text = CompanyHashTable.Item(0)        'company ID
        TextBox2.Text = GetStateID(strState, PR_StateIDType._SWTID)
        TextBox4.Text = g_Quarter

        ' Turns the quarter into its first month with 3 * Q - 2, so quarter 2 starts on April 1.
        ' Val gives 0 for empty or non-numeric text, which makes month -2 and the DateTime
        ' constructor throws.
        strDateFrom = New DateTime(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' Takes the first day of the quarter's third month, adds a month and steps back a day. For
        ' quarter 2 that is June 1, then July 1, then June 30. Month + 2 is at most 12 (quarter
        ' 4), so it stays in range.
        strDateTo = (New DateTime(strDateFrom.Year, strDateFrom.Month + 2, 1)).AddMonths(1).AddDays(-1)
        ' Due date is the last day of the month after the quarter. Quarter 2 gives June 1 plus two
        ' months, August 1, minus a day, July 31. Quarter 4 rolls into the next year and gives
        ' January 31.
        strSWTDue = (New DateTime(strDateFrom.Year, strDateFrom.Month + 2, 1)).AddMonths(2).AddDays(-1)
        TextBox40.Text = strSWTDue.ToShortDateString

        ' Queries the same period twice, once with an empty state argument and once with the
        ' selected state, into separate lines.
        TextBox5.Text = FormatNumber(GetStateTotalSubjectWagesSWTPaid(strDateFrom, strDateTo, ""), 2)
        TextBox6.Text = FormatNumber(GetStateTotalSubjectWagesSWTPaid(strDateFrom, strDateTo, strState), 2)
        TextBox7.Text = FormatNumber(GetStateDeductionAmountExept1099(strDateFrom, strDateTo, strState, PR_DeductionDefault._StateWT), 2)

        ' TextBox8 gets a fixed text. The next lines pass it to Double.Parse, so it has to be
        ' numeric or loading fails.
        TextBox8.Text = EncodedStrings.GetString(1129542)
        TextBox9.Text = FormatNumber(GetTaxesDepositPaid(g_Year, strDateFrom, strDateTo, PR_Subject._SWT, strState, 0), 2)
        ' The totals are parsed back out of formatted text, and Double.Parse under the current
        ' culture accepts the group separators FormatNumber adds. For example, TextBox7 = 1,500.00
        ' and TextBox10 = 1,200.00 give TextBox11 = 300.00.
        TextBox10.Text = FormatNumber(Double.Parse(TextBox9.Text) + Double.Parse(TextBox8.Text), 2)
        TextBox11.Text = FormatNumber(Double.Parse(TextBox7.Text) - Double.Parse(TextBox10.Text), 2)
        TextBox12.Text = EncodedStrings.GetString(1129554)
        TextBox13.Text = EncodedStrings.GetString(1129566)
        TextBox14.Text = EncodedStrings.GetString(1129578)
        TextBox15.Text = EncodedStrings.GetString(1129590)
        TextBox16.Text = EncodedStrings.GetString(1129602)
        ' The balance line repeats the amount computed into TextBox11.
        TextBox17.Text = TextBox11.Text
        ' The preparation date is always today's date, not a date tied to the quarter.
        TextBox41.Text = Now.ToShortDateString

        'Calculate Summary of Tax Liability for Calendar Quarter

        CalculateSummaryTaxLiabiliatyForCalendarQuarter()

    End Sub
    'RetrieveInfomation
    '-----------------------------------------------------------------------------
    Private Function RetrieveStateWHAmountByDate(ByVal strDate As String, ByVal strState As String) As Single
        Dim somAmount As Nullable(Of Decimal)
        Dim AmountSingle As Single = 0
        Dim result As Single

        Try
            Using AMDB As New MyDatabaseContext(Utility.g_strConnectionString)
                ' The query only reads, so change tracking is turned off for this context.
                AMDB.ObjectTrackingEnabled = False

                ' Joins check register rows to deduction rows by PostID and sums the amounts for
                ' one check date, one state code and description id 20. Sum over a nullable column
                ' yields Nothing when no rows match.
                somAmount = (From WN In AMDB.Main_CheckRegister, Ded In AMDB.PR_DeductionInformation
                             Where WN.CheckDate = CDate(strDate) AndAlso
                                   Ded.PostID = WN.Id AndAlso
                                   Ded.StateCode.Equals(GetStateCode(strState)) AndAlso
                                   Ded.IdDescription.Equals(20)
                             Select Ded.Amount).Sum

                ' When no rows match, the amount stays 0. CSng narrows the Decimal to Single, so
                ' totals beyond about seven significant digits lose precision.
                If somAmount.HasValue = True Then AmountSingle = CSng(somAmount.Value)

                result = AmountSingle
            End Using
            Return result

        Catch ex As Exception
            ' Any failure, including a strDate that CDate cannot convert, returns 0. Callers
            ' therefore cannot tell an error from a true zero total.
            result = 0
            Return result
        End Try
    End Function

    '---------------------------------------------------------------------------------------------------------------
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        ' Both fonts are disposed in the Finally block, whether or not printing succeeds.
        Dim drawFont As New System.Drawing.Font(EncodedStrings.GetString(1129718), 11)
        Dim drawFontSmall As New System.Drawing.Font(EncodedStrings.GetString(1129744), 9)
        C1PictureBox1.Focus()
        ' Clearing the document stops pages or drawings from an earlier print from piling up in
        ' the same component.
        C1PdfDocument1.Clear()
        ' The temporary file lives beside the database and is named per company, so each company
        ' gets its own file.
        Dim strCloneFilePath As String = g_strDatabasePath & g_strMyCompanyID & EncodedStrings.GetString(1129770)

        Dim strClonePDFFilePath As String = strCloneFilePath & EncodedStrings.GetString(1129776)
        Dim rectf As RectangleF
        Dim strFormat1 As New StringFormat()
        Dim i, j, k As Integer
        Dim XOffsetPoint As Integer = 0
        Dim YOffsetPoint As Integer = 0
        ' Scale factors map form pixel positions onto PDF page coordinates. A box at X = 400 lands
        ' at 290, and one at Y = 100 lands at 71.
        Dim xScale As Single = 0.725
        Dim yScale As Single = 0.71

        rectf = C1PdfDocument1.PageRectangle
        'CT_CT_941_20 Description
        Try
            Dim myImage1 As Image = My.Resources.CT_941_20
            ' The form image fills the whole page first, so all later text is drawn on top of it.
            C1PdfDocument1.DrawImage(myImage1, C1PdfDocument1.PageRectangle)
            strFormat1.LineAlignment = StringAlignment.Center
            strFormat1.Alignment = System.Drawing.StringAlignment.Near
            ' A wide, left-aligned 1000 x 25 cell is used for the header texts. Only Y changes for
            ' TextBox3, TextBox4 and TextBox40, so they reuse the X of the box drawn just before
            ' them.
            rectf = New RectangleF(XOffsetPoint, YOffsetPoint, 1000, 25)
            rectf.Y = YOffsetPoint + TextBox1.Location.Y * yScale
            rectf.X = XOffsetPoint + TextBox1.Location.X * xScale
            C1PdfDocument1.DrawString(TextBox1.Text, drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox2.Location.Y * yScale
            rectf.X = XOffsetPoint + TextBox2.Location.X * xScale
            C1PdfDocument1.DrawString(TextBox2.Text, drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox3.Location.Y * yScale
            C1PdfDocument1.DrawString(TextBox3.Text, drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox4.Location.Y * yScale
            C1PdfDocument1.DrawString(TextBox4.Text, drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox40.Location.Y * yScale
            C1PdfDocument1.DrawString(TextBox40.Text, drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox41.Location.Y * yScale
            rectf.X = XOffsetPoint + TextBox41.Location.X * xScale
            C1PdfDocument1.DrawString(TextBox41.Text, drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            ' Amounts switch to a narrow, right-aligned 90-wide cell so their right edges line up.
            ' X stays the same across consecutive boxes in a column and is set again only where a
            ' new column starts.
            rectf = New RectangleF(XOffsetPoint, YOffsetPoint, 90 - 0, 25)
            strFormat1.Alignment = StringAlignment.Far
            rectf.X = XOffsetPoint + TextBox5.Location.X * xScale
            rectf.Y = YOffsetPoint + TextBox5.Location.Y * yScale
            ' Each amount is parsed and formatted again before drawing. Empty boxes are skipped,
            ' and non-numeric text throws, which the Catch below reports.
            If TextBox5.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox5.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox6.Location.Y * yScale
            If TextBox6.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox6.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox7.Location.Y * yScale
            If TextBox7.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox8.Location.Y * yScale
            If TextBox8.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox9.Location.Y * yScale
            If TextBox9.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox10.Location.Y * yScale
            If TextBox10.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox11.Location.Y * yScale
            If TextBox11.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            ' TextBox12 and TextBox14 each start a new column, so X is recomputed for them.
            rectf.X = XOffsetPoint + TextBox12.Location.X * xScale
            rectf.Y = YOffsetPoint + TextBox12.Location.Y * yScale
            If TextBox12.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox13.Location.Y * yScale
            If TextBox13.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.X = XOffsetPoint + TextBox14.Location.X * xScale
            rectf.Y = YOffsetPoint + TextBox14.Location.Y * yScale
            If TextBox14.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox15.Location.Y * yScale
            If TextBox15.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox16.Location.Y * yScale
            If TextBox16.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
            rectf.Y = YOffsetPoint + TextBox17.Location.Y * yScale
            If TextBox17.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)

            ' A row is printed only when its last box has text. Inside the row, each empty box is
            ' still skipped one by one.
            If TextBox24.Text.Length > 0 Then
                For i = 0 To 6
                    If myTextBoxArray1(i).Text.Length > 0 Then
                        rectf.X = XOffsetPoint + myTextBoxArray1(i).Location.X * xScale
                        rectf.Y = YOffsetPoint + myTextBoxArray1(i).Location.Y * yScale
                        C1PdfDocument1.DrawString(FormatNumber(Double.Parse(myTextBoxArray1(i).Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
                    End If
                Next
            End If
            If TextBox31.Text.Length > 0 Then
                For j = 0 To 6
                    If myTextBoxArray2(j).Text.Length > 0 Then
                        rectf.X = XOffsetPoint + myTextBoxArray2(j).Location.X * xScale
                        rectf.Y = YOffsetPoint + myTextBoxArray2(j).Location.Y * yScale
                        C1PdfDocument1.DrawString(FormatNumber(Double.Parse(myTextBoxArray2(j).Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
                    End If
                Next
            End If

            If TextBox38.Text.Length > 0 Then
                For k = 0 To 6
                    If myTextBoxArray3(k).Text.Length > 0 Then
                        rectf.X = XOffsetPoint + myTextBoxArray3(k).Location.X * xScale
                        rectf.Y = YOffsetPoint + myTextBoxArray3(k).Location.Y * yScale
                        C1PdfDocument1.DrawString(FormatNumber(Double.Parse(myTextBoxArray3(k).Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)
                    End If
                Next
            End If
            ' X and Y are set before the length check, but nothing is drawn when TextBox39 is
            ' empty.
            rectf.X = XOffsetPoint + TextBox39.Location.X * xScale
            rectf.Y = YOffsetPoint + TextBox39.Location.Y * yScale
            If TextBox39.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox39.Text), 2), drawFont, System.Drawing.Brushes.Black, rectf, strFormat1)

            ' StartAndWaitProcess is called with the saved PDF right after saving. The Finally
            ' block deletes the file only after that call returns.
            C1PdfDocument1.Save(strClonePDFFilePath)
            Call StartAndWaitProcess(strClonePDFFilePath)

        Catch ex As Exception
            ' Any drawing, parsing or save error is shown to the user with the exception message
            ' instead of being raised further.
            MsgBox(EncodedStrings.GetString(1129806) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The path is declared outside the Try so Finally can use it. The existence check
            ' covers failures that happen before the file was ever saved.
            If File.Exists(strClonePDFFilePath) = True Then My.Computer.FileSystem.DeleteFile(strClonePDFFilePath)
            drawFont.Dispose()
            drawFontSmall.Dispose()
        End Try

    End Sub


End Class
