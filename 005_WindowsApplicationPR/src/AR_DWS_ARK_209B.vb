' Fills a quarterly state unemployment report form from payroll data and prints it as a PDF drawn
' over form images stored as resources. On load, the tax rate boxes are filled first, then
' RetrieveInfomation works out the quarter's date ranges from the global year and quarter and
' fills the employer, count, wage, tax and total boxes. AmountDue_TextChanged keeps both totals in
' step with the interest and penalty amounts typed in. PrintReport draws every box's text at its
' on-screen position, scaled into PDF coordinates, and adds the rows of two employee grids, the
' second paged at 26 rows per page. It then saves, opens and deletes the file. The methods share
' no fields and pass data only through the form's controls and the g_ globals.
Imports System.IO
Imports System.Math
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Friend Class AR_DWS_ARK_209B

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The call order matters: RetrieveStateTaxesInformation must run first, because
    ''' RetrieveInfomation parses TextBox11 to compute the tax and Decimal.Parse throws while that
    ''' box is still empty.
    ''' </summary>
    Private Sub AR_DWS_ARK_209B_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        RetrieveStateTaxesInformation()

        RetrieveInfomation()

    End Sub
    ''' <summary>
    ''' Derives the quarter's date ranges from g_Year and g_Quarter and fills the header, count,
    ''' wage, tax and total boxes. It needs TextBox11 to already hold the rate as a fraction.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Dim stateFullName As String
        Dim companyInfo As New Hashtable

        Dim QuarterStartDate As Date
        Dim QuarterEndDate As Date
        Dim strYear As String
        Dim strQuarter As String
        Dim FirstDayOfFirstMonthQuarters As Date
        Dim LastDayOfFirstMonthQuarters As Date
        Dim FirstDayOfSecondMonthQuarters As Date
        Dim LastDayOfSecondMonthQuarters As Date

        stateFullName = g_strState

        strYear = g_Year
        strQuarter = g_Quarter
        ' The month is 3 × quarter − 2, so quarter 3 gives July 1. A quarter outside 1–4, or
        ' non-numeric text (Val gives 0, so month −2), makes New Date throw
        ' ArgumentOutOfRangeException.
        QuarterStartDate = New Date(Val(strYear), (3 * Val(strQuarter)) - 2, 1)

        ' Month + 2 is the quarter's third month whatever the variable name says; for quarter 3
        ' this is September 1.
        FirstDayOfSecondMonthQuarters = New Date(QuarterStartDate.Year, QuarterStartDate.Month + 2, 1)
        ' One month after the third month's first day, minus a day, is the quarter's last day: for
        ' quarter 3, October 1 − 1 day = September 30. It bounds the wage queries and is printed
        ' as the ToDate.
        LastDayOfFirstMonthQuarters = FirstDayOfSecondMonthQuarters.AddMonths(1).AddDays(-1)

        FirstDayOfFirstMonthQuarters = New Date(Val(strYear), (3 * Val(strQuarter)) - 2, 1)
        ' This is the first day after the quarter: October 1 for quarter 3.
        QuarterEndDate = FirstDayOfFirstMonthQuarters.AddMonths(3)

        ' For quarter 3, September 1 + 2 months − 1 day = October 31, the last day of the month
        ' after the quarter. TextBox9 shows this date.
        LastDayOfSecondMonthQuarters = New Date(QuarterStartDate.Year, QuarterStartDate.Month + 2, 1).AddMonths(2).AddDays(-1)


        ' The Hashtable is keyed by integers. A key that RetrieveCompanyInfomation does not set
        ' reads back as Nothing, which the TextBox shows as empty text.
        RetrieveCompanyInfomation(companyInfo)

        TextBox1.Text = companyInfo.Item(1)
        TextBox2.Text = companyInfo.Item(2)
        TextBox3.Text = companyInfo.Item(3)
        TextBox4.Text = companyInfo.Item(4)
        ' Joins the value at key 5, the fixed text ", AL ", and the values at keys 6 and 7 into
        ' one line.
        TextBox5.Text = companyInfo.Item(5) & ", AL " & companyInfo.Item(6) & " " & companyInfo.Item(7)

        ' TextBox29–TextBox33 are the header fields that PrintReport repeats on every page of the
        ' second employee table.
        TextBox29.Text = companyInfo.Item(0)

        TextBox30.Text = LastDayOfFirstMonthQuarters.ToShortDateString  'ToDate

        TextBox31.Text = companyInfo.Item(0)
        TextBox32.Text = companyInfo.Item(5)
        TextBox33.Text = "State Of Alabama Unemployment"

        TextBox6.Text = GetStateID(stateFullName, PR_StateIDType._SUIID)  ' Employer Account Number

        TextBox7.Text = LastDayOfFirstMonthQuarters.ToShortDateString
        TextBox8.Text = companyInfo.Item(0)
        TextBox9.Text = LastDayOfSecondMonthQuarters.ToShortDateString

        Dim StateTaxRate As Decimal
        ' Selector 2 picks this setup value. It is shown with two decimals and is passed to
        ' GetStateTaxableWagesForSUI, but the tax in TextBox20 uses TextBox11 instead.
        StateTaxRate = GetStateSetupInfo(g_Year, stateFullName, 2) ' Get EFD rate

        TextBox10.Text = FormatNumber(StateTaxRate, 2)

        ' Counts are taken one month at a time, each from the month's first day to the day before
        ' the next month starts. For quarter 3 the ranges are Jul 1–31, Aug 1–31 and Sep 1–30.
        TextBox12.Text = CStr(GetNumberOfEmployeesSubjecttoSUIForState(QuarterStartDate, New Date(QuarterStartDate.Year, QuarterStartDate.Month + 1, 1).AddDays(-1), stateFullName, 0))
        TextBox13.Text = GetNumberOfEmployeesSubjecttoSUIForState(New Date(QuarterStartDate.Year, QuarterStartDate.Month + 1, 1), New Date(QuarterStartDate.Year, QuarterStartDate.Month + 2, 1).AddDays(-1), stateFullName, 0)
        TextBox14.Text = GetNumberOfEmployeesSubjecttoSUIForState(New Date(QuarterStartDate.Year, QuarterStartDate.Month + 2, 1), LastDayOfFirstMonthQuarters, stateFullName, 0)

        ' FormatNumber inserts thousands separators. Decimal.Parse on the next lines accepts them,
        ' so the text converts back to the same amount.
        TextBox15.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(QuarterStartDate, LastDayOfFirstMonthQuarters, stateFullName), 2)
        TextBox18.Text = FormatNumber(GetStateTaxableWagesForSUI(QuarterStartDate, LastDayOfFirstMonthQuarters, stateFullName, StateTaxRate, Nothing), 2)
        ' Excess wages are total minus taxable: 25,000.00 − 18,000.00 = 7,000.00.
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox15.Text) - Decimal.Parse(TextBox18.Text), 2)


        TextBox17.Text = "0" ' No of days in state other than AL
        ' Tax is taxable wages times the rate fraction: 18,000.00 × 0.05400 = 972.00.
        TextBox20.Text = FormatNumber(Decimal.Parse(TextBox18.Text) * Decimal.Parse(TextBox11.Text), 2)

        ' Changing these texts raises AmountDue_TextChanged. The totals are assigned directly
        ' afterwards regardless of what that handler did.
        TextBox21.Text = "0" 'Interest Due
        TextBox22.Text = "0" 'Affidavit Penalty Due
        TextBox23.Text = "0" 'Late Report Penalty Due

        ' Both totals start as the tax, since TextBox21–23 start at 0. AmountDue_TextChanged adds
        ' the amounts entered there.
        TextBox24.Text = TextBox20.Text
        TextBox25.Text = TextBox20.Text

        AddEmployeeSUIInfo()

    End Sub
    ''' <summary>
    ''' Interest and penalties entered in TextBox21–23 are added to the tax in both totals. Text
    ''' that is not an amount leaves the totals as they are.
    ''' </summary>
    Private Sub AmountDue_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged, TextBox22.TextChanged, TextBox23.TextChanged
        ' With tax 972.00, interest 10, affidavit penalty 0 and late penalty 5, both totals become
        ' 987.00.
        Dim decTax, decInterest, decAffidavit, decLate As Decimal
        If Decimal.TryParse(TextBox20.Text, decTax) AndAlso Decimal.TryParse(TextBox21.Text, decInterest) AndAlso
           Decimal.TryParse(TextBox22.Text, decAffidavit) AndAlso Decimal.TryParse(TextBox23.Text, decLate) Then
            TextBox24.Text = FormatNumber(decTax + decInterest + decAffidavit + decLate, 2)
            TextBox25.Text = TextBox24.Text
        End If
    End Sub
    ''' <summary>
    ''' Reads the state tax rate for g_strState and g_Year as a percentage and stores it twice: for
    ''' display, and as the fraction RetrieveInfomation multiplies wages by.
    ''' </summary>
    Private Sub RetrieveStateTaxesInformation()

        Dim strYear As String

        strYear = g_Year

        Dim StateTaxRate As Decimal
        ' FormatNumber returns a string, which is converted back to Decimal here, so the rate is
        ' rounded to three decimals before use.
        StateTaxRate = FormatNumber(GetStateTaxesInfo(g_strState, strYear, 1), 3)
        TextBox19.Text = FormatNumber(StateTaxRate, 3) ' Get EFD %  "5.4"
        ' A rate of 5.4 shows as "5.400" in TextBox19 and as 5.4 / 100 = "0.05400" in TextBox11.
        TextBox11.Text = FormatNumber(StateTaxRate / 100, 5) ' Get EFD  "0.054"
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    ''' <summary>
    ''' Builds a PDF by drawing each box's text over the form image at the box's scaled screen
    ''' position. Employee grid rows follow, the second grid on added pages of its own. The file is
    ''' then saved, opened and deleted.
    ''' </summary>
    Private Sub PrintReport()

        Dim strReportPath As String
        Dim strReportFullPath As String

        Dim i As Integer

        Dim titleFont As Font = New Font("Arial", 11)
        Dim defaultFont As Font = New Font("Arial", 9)
        Dim pdfPrintScale As Decimal
        Dim pdfVerticalScale As Decimal

        'Get report full path
        strReportPath = g_strDatabasePath & g_strMyCompanyID & "\"
        ' Every print writes the same fixed file name in the company's folder, overwriting the
        ' previous file; the Finally block removes it again.
        strReportFullPath = strReportPath & "DWS_ARK_209B.pdf"

        C1PictureBox1.Focus()
        ' Clearing first stops pages from an earlier print in this form's session from carrying
        ' over into the new file.
        C1PdfDocument1.Clear()

        Dim intLeft, intTop As Integer

        ' Form coordinates are mapped to PDF coordinates by these factors: a box at (400, 300)
        ' prints at X = 290, Y = 213.
        pdfPrintScale = 0.725D
        pdfVerticalScale = 0.71D
        intLeft = 0
        intTop = 0

        Dim rectPrintRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim drawFormat As New StringFormat

        Try

            'Print Picture Imaging'
            Dim bmp As Image = My.Resources.DWS_ARK_209B
            ' The image fills the whole page and is drawn first, so all text drawn afterwards lies
            ' on top of it.
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)


            'Print on first page.
            drawFormat.LineAlignment = StringAlignment.Center
            drawFormat.Alignment = StringAlignment.Near

            ' Each text band is 1000 wide and 25 high. With LineAlignment Center, the text sits
            ' vertically centred in the 25-point band below the scaled Y.
            rectPrintRect = New RectangleF(intLeft, intTop, 1000, 25)

            rectPrintRect.Y = intTop + (TextBox1.Location.Y * pdfVerticalScale)
            rectPrintRect.X = intLeft + (TextBox1.Location.X * pdfPrintScale)
            C1PdfDocument1.DrawString(TextBox1.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            ' Only Y changes for TextBox2–TextBox5, so they print in TextBox1's column whatever
            ' their own X.
            rectPrintRect.Y = intTop + (TextBox2.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(TextBox2.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox3.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(TextBox3.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox4.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(TextBox4.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox5.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(TextBox5.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox6.Location.Y * pdfVerticalScale)
            rectPrintRect.X = intLeft + (TextBox6.Location.X * pdfPrintScale)
            C1PdfDocument1.DrawString(TextBox6.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            ' TextBox7–TextBox9 likewise keep TextBox6's X.
            rectPrintRect.Y = intTop + (TextBox7.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(TextBox7.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox8.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(TextBox8.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox9.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(TextBox9.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)


            ' TextBox12–TextBox14 share TextBox12's Y, forming one row, and each uses its own X.
            rectPrintRect.Y = intTop + (TextBox12.Location.Y * pdfVerticalScale)
            rectPrintRect.X = intLeft + (TextBox12.Location.X * pdfPrintScale)
            C1PdfDocument1.DrawString(TextBox12.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)
            rectPrintRect.X = intLeft + (TextBox13.Location.X * pdfPrintScale)
            C1PdfDocument1.DrawString(TextBox13.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)
            rectPrintRect.X = intLeft + (TextBox14.Location.X * pdfPrintScale)
            C1PdfDocument1.DrawString(TextBox14.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            ' A checked box prints an "X" at its position; an unchecked one prints nothing.
            If CheckBox1.Checked = True Then
                rectPrintRect.Y = intTop + (CheckBox1.Location.Y * pdfVerticalScale)
                rectPrintRect.X = intLeft + (CheckBox1.Location.X * pdfPrintScale)
                C1PdfDocument1.DrawString("X", titleFont, Brushes.Black, rectPrintRect, drawFormat)
            End If

            rectPrintRect.Y = intTop + (TextBox26.Location.Y * pdfVerticalScale)
            rectPrintRect.X = intLeft + (TextBox26.Location.X * pdfPrintScale)
            C1PdfDocument1.DrawString(TextBox26.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox27.Location.Y * pdfVerticalScale)
            rectPrintRect.X = intLeft + (TextBox27.Location.X * pdfPrintScale)
            C1PdfDocument1.DrawString(TextBox27.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)


            ' Amounts go in 90-wide boxes aligned Far, so they end at X + 90 and line up on the
            ' right.
            rectPrintRect = New RectangleF(intLeft, intTop, 90, 25)
            drawFormat.Alignment = StringAlignment.Far

            rectPrintRect.X = intLeft + (TextBox15.Location.X * pdfPrintScale)
            rectPrintRect.Y = intTop + (TextBox15.Location.Y * pdfVerticalScale)
            ' Decimal.Parse throws on any text that is not a number, for example letters typed
            ' into TextBox21. The Catch block then reports the error and no PDF is saved.
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox15.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox16.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox16.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox17.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox17.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox18.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox18.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox19.Location.Y * pdfVerticalScale)
            ' The rate percentage keeps three decimals, so 5.4 prints as 5.400.
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox19.Text), 3).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox20.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox20.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox21.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox21.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox22.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox22.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox23.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox23.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox24.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox24.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            rectPrintRect.Y = intTop + (TextBox25.Location.Y * pdfVerticalScale)
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox25.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)


            rectPrintRect.Y = intTop + (TextBox28.Location.Y * pdfVerticalScale)
            ' An empty TextBox28 is skipped because Decimal.Parse("") would throw; the other
            ' amount boxes are parsed without this check.
            If Not TextBox28.Text.Length <= 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox28.Text), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)
            End If


            Dim rows, rowgap, currentrow As Integer

            'Employee table 1
            If (C1FlexGrid.Rows.Count > 0) Then
                currentrow = 0
                rows = 1
                rowgap = 18
                For i = 0 To C1FlexGrid.Rows.Count - 1
                    rectPrintRect = New RectangleF(intLeft, intTop, 1000, 25)
                    drawFormat.LineAlignment = StringAlignment.Center
                    drawFormat.Alignment = StringAlignment.Near

                    ' The third row (currentrow 2) lands 36 points below TextBox36's scaled Y.
                    rectPrintRect.Y = intTop + (TextBox36.Location.Y * pdfVerticalScale) + rowgap * currentrow

                    rectPrintRect.X = intLeft + (TextBox36.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 1).ToString(), titleFont, Brushes.Black, rectPrintRect, drawFormat)
                    rectPrintRect.X = intLeft + (TextBox37.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 2).ToString(), titleFont, Brushes.Black, rectPrintRect, drawFormat)
                    rectPrintRect.X = intLeft + (TextBox38.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 3).ToString(), titleFont, Brushes.Black, rectPrintRect, drawFormat)
                    rectPrintRect.X = intLeft + (TextBox39.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 4).ToString(), titleFont, Brushes.Black, rectPrintRect, drawFormat)

                    rectPrintRect = New RectangleF(intLeft, intTop, 90, 25)
                    drawFormat.Alignment = StringAlignment.Far
                    rectPrintRect.Y = intTop + (TextBox40.Location.Y * pdfVerticalScale) + rowgap * currentrow
                    rectPrintRect.X = intLeft + (TextBox40.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 5), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

                    currentrow = currentrow + 1
                Next
            End If


            'Employee table 2
            If (C1FlexGrid1.Rows.Count > 0) Then

                ' The pages of the second table use a vertical factor of 0.7 instead of 0.71, so a
                ' box at Y = 300 prints at 210.
                pdfPrintScale = 0.725D
                pdfVerticalScale = 0.7D
                Dim PAGETotalAmount As Decimal = 0

                C1PictureBox2.Focus()
                ' The second table always starts a new page with the DWS_ARK_209C image behind it.
                C1PdfDocument1.NewPage()
                Dim bmp1 As Image = My.Resources.DWS_ARK_209C
                C1PdfDocument1.DrawImage(bmp1, C1PdfDocument1.PageRectangle)


                drawFormat.LineAlignment = StringAlignment.Center
                drawFormat.Alignment = StringAlignment.Near

                rectPrintRect = New RectangleF(intLeft, intTop, 1000, 25)

                rectPrintRect.Y = intTop + (TextBox29.Location.Y * pdfVerticalScale)
                rectPrintRect.X = intLeft + (TextBox29.Location.X * pdfPrintScale)
                C1PdfDocument1.DrawString(TextBox29.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)
                rectPrintRect.X = intLeft + (TextBox30.Location.X * pdfPrintScale)
                C1PdfDocument1.DrawString(TextBox30.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

                rectPrintRect.Y = intTop + (TextBox31.Location.Y * pdfVerticalScale)
                rectPrintRect.X = intLeft + (TextBox31.Location.X * pdfPrintScale)
                C1PdfDocument1.DrawString(TextBox31.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

                rectPrintRect.Y = intTop + (TextBox32.Location.Y * pdfVerticalScale)
                rectPrintRect.X = intLeft + (TextBox32.Location.X * pdfPrintScale)
                C1PdfDocument1.DrawString(TextBox32.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)
                rectPrintRect.X = intLeft + (TextBox33.Location.X * pdfPrintScale)
                ' On this first table page TextBox33's own text is printed; later pages print the
                ' page number there instead.
                C1PdfDocument1.DrawString(TextBox33.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)
                rectPrintRect.X = intLeft + (TextBox34.Location.X * pdfPrintScale)
                C1PdfDocument1.DrawString(TextBox34.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

                Dim RowCounts, rowEmpindex, RowStart, EmpRowGap, PageCounts As Integer

                ' Each page holds at most 26 rows. PageCounts starts at 2 and is raised before
                ' each added page, so the first added page is numbered 3.
                RowCounts = 26
                rowEmpindex = 0
                RowStart = 1
                EmpRowGap = 18
                PageCounts = 2

                'Employee table 2
                For i = 0 To C1FlexGrid1.Rows.Count - 1

                    'New page and print head information
                    If rowEmpindex = RowCounts Then

                        rectPrintRect = New RectangleF(intLeft, intTop, 90, 25)
                        drawFormat.Alignment = StringAlignment.Far
                        rectPrintRect.Y = intTop + (TextBox35.Location.Y * pdfVerticalScale)
                        rectPrintRect.X = intLeft + (TextBox35.Location.X * pdfPrintScale)
                        ' This figure is the total of the rows on the page being closed only; it
                        ' is reset to zero once the new header is drawn.
                        C1PdfDocument1.DrawString(FormatNumber(PAGETotalAmount, 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

                        PageCounts = PageCounts + 1

                        C1PdfDocument1.NewPage()
                        C1PdfDocument1.DrawImage(bmp1, C1PdfDocument1.PageRectangle)

                        drawFormat.LineAlignment = StringAlignment.Center
                        drawFormat.Alignment = StringAlignment.Near

                        rectPrintRect = New RectangleF(intLeft, intTop, 1000, 25)

                        rectPrintRect.Y = intTop + (TextBox29.Location.Y * pdfVerticalScale)
                        rectPrintRect.X = intLeft + (TextBox29.Location.X * pdfPrintScale)
                        C1PdfDocument1.DrawString(TextBox29.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)
                        rectPrintRect.X = intLeft + (TextBox30.Location.X * pdfPrintScale)
                        C1PdfDocument1.DrawString(TextBox30.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

                        rectPrintRect.Y = intTop + (TextBox31.Location.Y * pdfVerticalScale)
                        rectPrintRect.X = intLeft + (TextBox31.Location.X * pdfPrintScale)
                        C1PdfDocument1.DrawString(TextBox31.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

                        rectPrintRect.Y = intTop + (TextBox32.Location.Y * pdfVerticalScale)
                        rectPrintRect.X = intLeft + (TextBox32.Location.X * pdfPrintScale)
                        C1PdfDocument1.DrawString(TextBox32.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)
                        rectPrintRect.X = intLeft + (TextBox33.Location.X * pdfPrintScale)
                        C1PdfDocument1.DrawString(PageCounts.ToString, titleFont, Brushes.Black, rectPrintRect, drawFormat)
                        rectPrintRect.X = intLeft + (TextBox34.Location.X * pdfPrintScale)
                        C1PdfDocument1.DrawString(TextBox34.Text, titleFont, Brushes.Black, rectPrintRect, drawFormat)

                        rowEmpindex = 0
                        PAGETotalAmount = 0
                    End If
                    'End print head
                    rectPrintRect = New RectangleF(intLeft, intTop, 1000, 25)
                    drawFormat.LineAlignment = StringAlignment.Center
                    drawFormat.Alignment = StringAlignment.Near

                    ' rowEmpindex restarts at 0 on each page, so the first row of every page sits
                    ' at TextBox41's scaled Y.
                    rectPrintRect.Y = intTop + (TextBox41.Location.Y * pdfVerticalScale) + EmpRowGap * rowEmpindex

                    rectPrintRect.X = intLeft + (TextBox41.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(C1FlexGrid1(i, 1).ToString(), titleFont, Brushes.Black, rectPrintRect, drawFormat)

                    rectPrintRect.X = intLeft + (TextBox42.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(C1FlexGrid1(i, 2).ToString(), titleFont, Brushes.Black, rectPrintRect, drawFormat)
                    rectPrintRect.X = intLeft + (TextBox43.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(C1FlexGrid1(i, 3).ToString(), titleFont, Brushes.Black, rectPrintRect, drawFormat)
                    rectPrintRect.X = intLeft + (TextBox44.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(C1FlexGrid1(i, 4).ToString(), titleFont, Brushes.Black, rectPrintRect, drawFormat)

                    rectPrintRect = New RectangleF(intLeft, intTop, 90, 25)
                    drawFormat.Alignment = StringAlignment.Far
                    rectPrintRect.Y = intTop + (TextBox45.Location.Y * pdfVerticalScale) + EmpRowGap * rowEmpindex
                    rectPrintRect.X = intLeft + (TextBox45.Location.X * pdfPrintScale)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(i, 5), 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)
                    ' The raw cell value is added, not the formatted text, so thousands separators
                    ' do not affect the sum.
                    PAGETotalAmount = PAGETotalAmount + C1FlexGrid1(i, 5)

                    rowEmpindex = rowEmpindex + 1

                Next


                ' After the loop the last page gets its own total; with 60 rows this is the sum of
                ' the final 8 rows.
                rectPrintRect = New RectangleF(intLeft, intTop, 90, 25)
                drawFormat.Alignment = StringAlignment.Far
                rectPrintRect.Y = intTop + (TextBox35.Location.Y * pdfVerticalScale)
                rectPrintRect.X = intLeft + (TextBox35.Location.X * pdfPrintScale)
                C1PdfDocument1.DrawString(FormatNumber(PAGETotalAmount, 2).ToString.Replace("$", ""), titleFont, Brushes.Black, rectPrintRect, drawFormat)

            End If


            ' A failure while saving goes to the Catch block like any drawing error.
            C1PdfDocument1.Save(strReportFullPath)

            ' The Finally block deletes the file as soon as StartAndWaitProcess returns, so
            ' anything that opens the PDF must do so before then.
            StartAndWaitProcess(strReportFullPath)

        Catch ex As Exception
            ' Any exception from parsing, drawing or saving ends the report, and its message is
            ' shown under the g_MSGText title.
            MsgBox("Create report error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs after success or failure alike. The File.Exists check covers the case where the
            ' error came before the file was saved.
            If File.Exists(strReportFullPath) Then My.Computer.FileSystem.DeleteFile(strReportFullPath)
        End Try

    End Sub

End Class
