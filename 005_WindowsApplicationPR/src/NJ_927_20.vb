' Fills and prints the NJ-927 quarterly report form. On load, it gathers quarter dates, company
' details, state rates, monthly state withholding, covered-employee counts and wage figures from
' shared helpers and the globals g_Year, g_Quarter and g_strState. It then derives totals and
' contributions by parsing back the formatted text of earlier boxes. The text boxes are the only
' state shared between filling and printing. PrintReport reads each box's Text and Location and
' draws it onto a PDF page over a background image, so moving a box on the form also moves its
' printed value.
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Report
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid.Util

''' <summary>
''' Form whose text boxes hold every figure of the report, both computed and printed.
''' </summary>
Class NJ_927_20
    ''' <summary>
    ''' Runs once from Load and writes every report text box in a fixed order. Later boxes are
    ''' computed with Double.Parse on the formatted text of earlier ones, so each step works from
    ''' the rounded two-decimal value already shown. Reordering these assignments would make a total
    ''' read a box that has not been filled yet, and Double.Parse throws on its empty text.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim iEmployeeQuantity As Integer, decSWD As Decimal = 0, decSWC As Decimal = 0

        Dim decHighAmount As Decimal = 0, decMinimumAmount As Decimal = 0, _
        decHighRate As Decimal = 0, decMinimumRate As Decimal = 0, decTrainingRate As Decimal = 0, decEmployeeRate As Decimal = 0

        Dim decW1 As Decimal = 0, decW2 As Decimal = 0, decW3 As Decimal = 0
        Dim decTOTAL_CONTRIBUTIONS_DUE As Decimal = 0
        Dim decTOTAL_CONTRIBUTIONS_PAID As Decimal = 0


        Dim AME_Date_DelinquentDay As Date
        Dim AME_Date_DateReportStartQuarter As Date
        Dim AME_Date_DateReportEndQuarter As Date


        Dim Months As String
        Dim MonthsTill As Integer

        ' The three dates come from the same helper, chosen by selector. The start date's Month
        ' drives all per-month ranges below, and the end date bounds the subject-wage query.
        AME_Date_DateReportStartQuarter = GetDateForReport(TelmeTec._QuarterFirstDay)
        AME_Date_DateReportEndQuarter = GetDateForReport(TelmeTec._QuarterLastDay)
        AME_Date_DelinquentDay = GetDateForReport(TelmeTec._QuarterDelinquentDay)

        TextBox11.Text = Format(AME_Date_DateReportEndQuarter, "MM/dd/yyyy")
        TextBox12.Text = g_Quarter.ToString & " /  " & g_Year.ToString
        TextBox13.Text = Format(AME_Date_DelinquentDay, "MM/dd/yyyy")

        'BY GET INFORMATION
        Dim hstbl_Company As Hashtable
        ' Company details come back in an Integer-keyed Hashtable. A missing key yields Nothing,
        ' which leaves the box empty rather than failing.
        hstbl_Company = New Hashtable
        RetrieveCompanyInfomation(hstbl_Company)
        TextBox1.Text = hstbl_Company(0)
        TextBox10.Text = hstbl_Company(1)

        ' Fills the rates and MonthsTill used later. MonthsTill is declared without a value, so it
        ' stays 0 unless this call sets it, and only the value 2 changes behaviour further down.
        ' decHighAmount, decMinimumAmount, decEmployeeRate and decTrainingRate are shown with "%"
        ' and are divided by 100 when the contributions are computed.
        GetStateRatesFor_NJ927(g_Year, decHighRate, decMinimumRate, decHighAmount, decMinimumAmount, decEmployeeRate, decTrainingRate, MonthsTill)
        TextBox35.Text = FormatNumber(decHighRate, 2)
        TextBox39.Text = FormatNumber(decMinimumRate, 2)
        TextBox36.Text = FormatNumber(decHighAmount, 4) & "%"
        TextBox37.Text = FormatNumber(decMinimumAmount, 2) & "%"
        TextBox43.Text = FormatNumber(decEmployeeRate, 2) & "%"
        TextBox38.Text = FormatNumber(decTrainingRate, 2) & "%"


        'Find SWC in MONTH
        'Find Total W - gross wage
        Dim decSWC1 As Decimal = 0
        ' Months of the quarter are reached by adding 0, 1 and 2 to the start month. Start month
        ' 10 gives 10, 11 and 12. A start month above 10 would pass 12 and make the DateTime
        ' constructor throw.
        Dim iStartMonth As Integer = AME_Date_DateReportStartQuarter.Month
        For i As Integer = 0 To 2

            ' dFrom is the first day of the month and dTo is the last, found as the first of the
            ' next month minus one day. For example, September gives 1 Oct - 1 day = 30 Sep, and
            ' February in a leap year gives 29 Feb. The year is g_Year, not the year of the start
            ' date.
            Dim dFrom As Date = New DateTime(g_Year, iStartMonth + i, 1)
            Dim dFrom1 As Date = New DateTime(g_Year, iStartMonth + i, 1)
            Dim dFrom2 As Date = dFrom1.AddMonths(1)
            Dim dTo As Date = dFrom2.AddDays(-1)
            Dim dToInYear As Date = New DateTime(g_Year, iStartMonth + i, 12)

            ' Each month's amount goes into its own box, TextBox2 to TextBox4, by loop index.
            ' TextBox6 later sums these three formatted values.
            decSWC1 = GetStateDeductionAmountExept1099(dFrom, dTo, g_strState, PR_DeductionDefault._StateWT)
            Select Case i
                Case 0
                    TextBox2.Text = FormatNumber(decSWC1, 2)
                Case 1
                    TextBox3.Text = FormatNumber(decSWC1, 2)
                Case 2
                    TextBox4.Text = FormatNumber(decSWC1, 2)
            End Select
        Next

        Dim sState As String

        'Find Number of covered employees


        sState = g_strState

        'Find Number of covered employees - month 1
        Dim dtFromServer As Date = AME_Date_DateReportStartQuarter
        ' Covered-employee counts use the range from the 1st to the 12th of each month, not the
        ' whole month, unlike the withholding amounts above.
        Dim dtToServer As Date = New DateTime(AME_Date_DateReportStartQuarter.Year, AME_Date_DateReportStartQuarter.Month, 12)
        TextBox15.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtFromServer, dtToServer, sState, 0)

        'Find Number of covered employees - month 2
        dtFromServer = New DateTime(AME_Date_DateReportStartQuarter.Year, AME_Date_DateReportStartQuarter.Month + 1, 1)
        dtToServer = New DateTime(AME_Date_DateReportStartQuarter.Year, AME_Date_DateReportStartQuarter.Month + 1, 12)
        TextBox16.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtFromServer, dtToServer, sState, 0)

        'Find Number of covered employees - month 3
        dtFromServer = New DateTime(AME_Date_DateReportStartQuarter.Year, AME_Date_DateReportStartQuarter.Month + 2, 1)
        dtToServer = New DateTime(AME_Date_DateReportStartQuarter.Year, AME_Date_DateReportStartQuarter.Month + 2, 12)
        TextBox17.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtFromServer, dtToServer, sState, 0)

        Dim decTaxableWagesEarned As Decimal = 0.0


        ' The two decimals passed here are the values later shown as paid (TextBox7) and in
        ' TextBox26, where they are subtracted from the contribution total.
        GetPaymentsAmountForNJ927(g_Year, g_Quarter, decTOTAL_CONTRIBUTIONS_PAID, decTaxableWagesEarned)

        ' Assigned as returned, without FormatNumber. No later total parses this box.
        TextBox5.Text = GetStateTotalSubjectWagesSWTPaid(AME_Date_DateReportStartQuarter, AME_Date_DateReportEndQuarter, g_strState)

        'Total for wage paid
        TextBox6.Text = FormatNumber(Double.Parse(TextBox2.Text) + Double.Parse(TextBox3.Text) + Double.Parse(TextBox4.Text), 2)
        TextBox7.Text = FormatNumber(decTOTAL_CONTRIBUTIONS_PAID, 2)
        ' Balance equals the quarter total minus the amount paid. For example, 4,000.00 - 3,500.00
        ' gives 500.00. TextBox14, TextBox29 and TextBox32 repeat this figure.
        TextBox8.Text = FormatNumber(Double.Parse(TextBox6.Text) - Double.Parse(TextBox7.Text), 2)
        TextBox9.Text = "O"
        TextBox14.Text = TextBox8.Text

        Dim hstbl_NJ As New Hashtable  '<<<-----29/09/2009----->>>
        ' Fills hstbl_NJ under keys 0 to 4, which are read back just below. Key 0 feeds TextBox18,
        ' key 1 feeds TextBox20 and TextBox21, and key 2 feeds TextBox41 and TextBox22.
        Calculate_NJ_TaxInfo(AME_Date_DateReportStartQuarter, _
                             AME_Date_DateReportEndQuarter, _
                             g_strState, decHighRate, decMinimumRate, hstbl_NJ)

        TextBox18.Text = FormatNumber(hstbl_NJ(0), 2)

        TextBox19.Text = FormatNumber(hstbl_NJ(3), 2)               '<<<-----30/09/2009----->>>
        TextBox40.Text = FormatNumber(hstbl_NJ(4), 2)               '<<<-----30/09/2009----->>>
        ' When MonthsTill is 2, the three wage bases are forced to 0.00. The differences computed
        ' below then equal TextBox18, and the contributions based on them come out as 0.00. For
        ' example, with TextBox18 at 50,000.00, TextBox19 becomes 50,000.00 and TextBox23 becomes
        ' 0.00.
        If MonthsTill = 2 Then                                      '<<<-----29/09/2009----->>>
            TextBox20.Text = "0.00"                                 '<<<-----29/09/2009----->>>
            TextBox21.Text = "0.00"                                 '<<<-----29/09/2009----->>>
            TextBox41.Text = "0.00"                                 '<<<-----30/09/2009----->>>
        Else
            TextBox20.Text = FormatNumber(hstbl_NJ(1), 2)           '<<<-----29/09/2009----->>>
            TextBox21.Text = FormatNumber(hstbl_NJ(1), 2)           '<<<-----29/09/2009----->>>
            TextBox41.Text = FormatNumber(hstbl_NJ(2), 2)           '<<<-----30/09/2009----->>>
        End If                                                      '<<<-----29/09/2009----->>>
        ' TextBox22 always takes key 2, even when the MonthsTill branch above zeroed TextBox41.
        TextBox22.Text = FormatNumber(hstbl_NJ(2), 2)               '<<<-----30/09/2009----->>>
        ' These differences are what TextBox19 and TextBox40 finally hold. They replace the key 3
        ' and key 4 values written above and depend on the branch just taken.
        TextBox19.Text = FormatNumber(Double.Parse(TextBox18.Text) - Double.Parse(TextBox20.Text), 2)
        TextBox40.Text = FormatNumber(Double.Parse(TextBox18.Text) - Double.Parse(TextBox41.Text), 2)

        ' Each contribution is a wage base multiplied by its percentage and divided by 100, then
        ' rounded to two places. For example, 10,000.00 at 3.1 gives 310.00.
        TextBox23.Text = FormatNumber(Double.Parse(TextBox20.Text) * Convert.ToDouble(decHighAmount) / 100, 2)
        TextBox24.Text = FormatNumber(Double.Parse(TextBox21.Text) * Convert.ToDouble(decMinimumAmount) / 100, 2)
        TextBox42.Text = FormatNumber(Double.Parse(TextBox41.Text) * Convert.ToDouble(decEmployeeRate) / 100, 2)
        TextBox25.Text = FormatNumber(Double.Parse(TextBox22.Text) * Convert.ToDouble(decTrainingRate) / 100, 2)
        TextBox26.Text = FormatNumber(decTaxableWagesEarned, 2)

        ' Sum of the four contributions. TextBox28 then subtracts TextBox26, so a larger TextBox26
        ' yields a negative balance.
        TextBox27.Text = FormatNumber(Double.Parse(TextBox23.Text) + Double.Parse(TextBox24.Text) + Double.Parse(TextBox42.Text) + Double.Parse(TextBox25.Text), 2)
        TextBox28.Text = FormatNumber(Double.Parse(TextBox27.Text) - Double.Parse(TextBox26.Text), 2)
        ' The summary lines copy earlier boxes. TextBox31 adds the two amounts in TextBox8 and
        ' TextBox27, and TextBox34 adds TextBox14 and TextBox28.
        TextBox29.Text = TextBox8.Text
        TextBox30.Text = TextBox27.Text
        TextBox31.Text = FormatNumber(Double.Parse(TextBox8.Text) + Double.Parse(TextBox27.Text), 2)
        TextBox32.Text = TextBox14.Text
        TextBox33.Text = TextBox28.Text
        TextBox34.Text = FormatNumber(Double.Parse(TextBox14.Text) + Double.Parse(TextBox28.Text), 2)


    End Sub

    ''' <summary>
    ''' Closes the form without printing.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the program-wide visual style before filling the boxes, so the report is complete as
    ''' soon as the form is shown.
    ''' </summary>
    Private Sub NJ_927_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()

    End Sub

    ''' <summary>
    ''' Prints whatever the text boxes currently hold. No values are recalculated here.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Builds a one-page PDF. The form image fills the page, and each box's text is drawn at the
    ''' box's Location scaled into page units. The PDF is then saved and opened, and the Finally
    ''' block deletes it and releases the drawing resources.
    ''' </summary>
    Private Sub PrintReport()
        Dim reportFont As Font
        reportFont = New Font("Arial", 11)
        Dim reportFont1 As Font
        reportFont1 = New Font("Arial", 8)
        C1PictureBox1.Focus()
        ' Clear empties the document, so a second print does not draw over the previous page's
        ' content.
        C1PdfDocument1.Clear()

        Dim strFileNamePDF As String

        ' The file lives under the company's folder in the database path. The same name is reused
        ' and deleted on each print.
        Dim path As String = g_strDatabasePath & g_strMyCompanyID & "\"
        strFileNamePDF = path & "Print.pdf"

        Dim xPos As Integer = 0
        Dim yPos As Integer = 0
        ' Scale factors turn form coordinates into page positions. For example, a box at (500,
        ' 300) is drawn at (360, 213.9).
        Dim wScale As Single = 0.72
        Dim hScale As Single = 0.713
        Dim rec As New RectangleF(xPos, yPos, 100, 20)


        Dim sf As New StringFormat
        Dim rm_Image1 As Image = Nothing
        Try
            rm_Image1 = CType(My.Resources.Resources._20_NJ927, Bitmap)
            ' Drawn first, so the text written afterwards appears on top of the form image.
            C1PdfDocument1.DrawImage(rm_Image1, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' Header fields, rates and employee counts are left-aligned and vertically centred in
            ' a wide 1000 × 25 rectangle starting at the box position.
            rec = New RectangleF(xPos, yPos, 1000, 25)
            rec.X = xPos + (TextBox1.Location.X * wScale)
            rec.Y = yPos + (TextBox1.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox1.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox12.Location.X * wScale)
            rec.Y = yPos + (TextBox12.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox12.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox10.Location.X * wScale)
            rec.Y = yPos + (TextBox10.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox10.Text, reportFont, Brushes.Black, rec, sf)
            rec.Y = yPos + (TextBox11.Location.Y * hScale)
            rec.X = xPos + (TextBox11.Location.X * wScale)
            C1PdfDocument1.DrawString(TextBox11.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox13.Location.X * wScale)
            rec.Y = yPos + (TextBox13.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox13.Text, reportFont, Brushes.Black, rec, sf)

            rec.X = xPos + (TextBox15.Location.X * wScale)
            rec.Y = yPos + (TextBox15.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox15.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox16.Location.X * wScale)
            rec.Y = yPos + (TextBox16.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox16.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox17.Location.X * wScale)
            rec.Y = yPos + (TextBox17.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox17.Text, reportFont, Brushes.Black, rec, sf)

            rec.X = xPos + (TextBox35.Location.X * wScale)
            rec.Y = yPos + (TextBox35.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox35.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox39.Location.X * wScale)
            rec.Y = yPos + (TextBox39.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox39.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox36.Location.X * wScale)
            rec.Y = yPos + (TextBox36.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox36.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox37.Location.X * wScale)
            rec.Y = yPos + (TextBox37.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox37.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox43.Location.X * wScale)
            rec.Y = yPos + (TextBox43.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox43.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox38.Location.X * wScale)
            rec.Y = yPos + (TextBox38.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox38.Text, reportFont, Brushes.Black, rec, sf)

            ' From here on, amounts are right-aligned in an 80-wide rectangle, so each number ends
            ' at the box's scaled X plus 80. For example, TextBox2 at X 500 ends at 440.
            sf.Alignment = StringAlignment.Far

            rec = New RectangleF(xPos, yPos, 80, 25)
            rec.X = xPos + (TextBox2.Location.X * wScale)
            rec.Y = yPos + (TextBox2.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox2.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox3.Location.X * wScale)
            rec.Y = yPos + (TextBox3.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox3.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox4.Location.X * wScale)
            rec.Y = yPos + (TextBox4.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox4.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox5.Location.X * wScale)
            rec.Y = yPos + (TextBox5.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox5.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox6.Location.X * wScale)
            rec.Y = yPos + (TextBox6.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox6.Text, reportFont, Brushes.Black, rec, sf)

            rec.X = xPos + (TextBox7.Location.X * wScale)
            rec.Y = yPos + (TextBox7.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox7.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox8.Location.X * wScale)
            rec.Y = yPos + (TextBox8.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox8.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox9.Location.X * wScale)
            rec.Y = yPos + (TextBox9.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox9.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox14.Location.X * wScale)
            rec.Y = yPos + (TextBox14.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox14.Text, reportFont, Brushes.Black, rec, sf)

            rec.X = xPos + (TextBox18.Location.X * wScale)
            rec.Y = yPos + (TextBox18.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox18.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox19.Location.X * wScale)
            rec.Y = yPos + (TextBox19.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox19.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox40.Location.X * wScale)
            rec.Y = yPos + (TextBox40.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox40.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox20.Location.X * wScale)
            rec.Y = yPos + (TextBox20.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox20.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox21.Location.X * wScale)
            rec.Y = yPos + (TextBox21.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox21.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox41.Location.X * wScale)
            rec.Y = yPos + (TextBox41.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox41.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox22.Location.X * wScale)
            rec.Y = yPos + (TextBox22.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox22.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox23.Location.X * wScale)
            rec.Y = yPos + (TextBox23.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox23.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox24.Location.X * wScale)
            rec.Y = yPos + (TextBox24.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox24.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox42.Location.X * wScale)
            rec.Y = yPos + (TextBox42.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox42.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox25.Location.X * wScale)
            rec.Y = yPos + (TextBox25.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox25.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox26.Location.X * wScale)
            rec.Y = yPos + (TextBox26.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox26.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox27.Location.X * wScale)
            rec.Y = yPos + (TextBox27.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox27.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox28.Location.X * wScale)
            rec.Y = yPos + (TextBox28.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox28.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox29.Location.X * wScale)
            rec.Y = yPos + (TextBox29.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox29.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox30.Location.X * wScale)
            rec.Y = yPos + (TextBox30.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox30.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox31.Location.X * wScale)
            rec.Y = yPos + (TextBox31.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox31.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox32.Location.X * wScale)
            rec.Y = yPos + (TextBox32.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox32.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox33.Location.X * wScale)
            rec.Y = yPos + (TextBox33.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox33.Text, reportFont, Brushes.Black, rec, sf)
            rec.X = xPos + (TextBox34.Location.X * wScale)
            rec.Y = yPos + (TextBox34.Location.Y * hScale)
            C1PdfDocument1.DrawString(TextBox34.Text, reportFont, Brushes.Black, rec, sf)


            ' Saving must happen before StartAndWaitProcess is given the file name.
            C1PdfDocument1.Save(strFileNamePDF)
            StartAndWaitProcess(strFileNamePDF)

        Catch ex As Exception
            ' Any failure while loading the image, drawing, saving or opening is reported with the
            ' g_MSGText prefix, and the cleanup below still runs.
            MsgBox(g_MSGText & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' The PDF is removed after StartAndWaitProcess returns or after an error. The
            ' existence check avoids deleting a file that was never saved.
            If System.IO.File.Exists(strFileNamePDF) Then
                My.Computer.FileSystem.DeleteFile(strFileNamePDF)
            End If
            ' rm_Image1 stays Nothing if the resource load failed, hence the check before Dispose.
            If rm_Image1 IsNot Nothing Then
                rm_Image1.Dispose()
            End If
            sf.Dispose()
            reportFont.Dispose()
            reportFont1.Dispose()
        End Try
    End Sub

End Class
