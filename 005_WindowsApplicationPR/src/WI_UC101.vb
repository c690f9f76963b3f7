' Fills a quarterly state SUI report form from the current state, year and quarter globals, then
' prints it as a PDF drawn over background form images. On load, RetrieveInfomation works out the
' quarter's date range. It then pulls the state ID, company details, monthly employee counts, wage
' totals and the SUI rate, writes each into a text box, and loads a detail grid with its grand
' total. PrintReport reads those text boxes back and scales each box's on-screen position into PDF
' coordinates. It draws a first page and, when the grid has rows, continuation pages of 23 grid
' rows each. The PDF is saved in the company folder, passed to StartAndWaitProcess, and deleted
' afterwards.
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Data.SqlServerCe
Imports C1.Win.C1Ribbon

''' <summary>
''' The text boxes hold both the displayed values and, through their Location, where each value
''' lands in the PDF, so moving a box in the designer moves its printed position.
''' </summary>
Friend Class WI_UC101

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Close()
    End Sub

    Private Sub WI_UC101_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Values are computed once here; PrintReport prints the boxes' Text rather than
        ' recomputing, so anything that changes a box after load changes the PDF.
        Me.VisualStyle = g_ProgramVisualStyle

        RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        ' Globals are converted with Val; the quarter must come out as 1 to 4, or the Date
        ' constructor below throws because the month falls outside 1 to 12.
        Dim _strStateName As String = g_strState
        Dim _intYear As String = g_Year
        Dim _strQuarter As String = g_Quarter

        ' First month of the quarter is 3*Q-2, e.g. quarter 2 gives April 1 of the given year.
        Dim _dtmBeginDate As Date = New Date(Val(_intYear), (3 * Val(_strQuarter) - 2), 1)
        Dim _dtmEndDate As Date
        ' Takes the first day of the quarter's third month, adds a month and subtracts a day:
        ' quarter 2 goes June 1, July 1, June 30. For quarter 4 AddMonths rolls into January,
        ' giving December 31 without a month-13 constructor call.
        _dtmEndDate = New Date(_dtmBeginDate.Year, _dtmBeginDate.Month + 2, 1)
        _dtmEndDate = _dtmEndDate.AddMonths(1).AddDays(-1)

        ' Same base but two months forward, giving the last day of the month after the quarter:
        ' quarter 2 yields July 31, quarter 4 yields January 31 of the following year.
        Dim _dtmLastDate As Date = New Date(_dtmBeginDate.Year, _dtmBeginDate.Month + 2, 1)
        _dtmLastDate = _dtmLastDate.AddMonths(2).AddDays(-1)

        '----------------------------------------------------------------------------
        '第一个标签页-Information
        '申请员工SUI费率PAGE
        '----------------------------------------------------------------------------
        TextBox23.Text = GetStateID(_strStateName, PR_StateIDType._SUIID)
        '工作底稿-7823封面PAGE
        TextBox26.Text = TextBox23.Text
        ' Quarter and year go to both the first-page boxes and the second-page header boxes, which
        ' PrintReport draws separately.
        TextBox24.Text = _strQuarter
        TextBox27.Text = _strQuarter
        TextBox25.Text = _intYear
        TextBox28.Text = _intYear
        ' MMM uses the current culture's month abbreviation, so the printed text follows the
        ' machine's regional settings.
        TextBox1.Text = Format(_dtmLastDate, "MMM.dd,yyyy")
        TextBox29.Text = Format(_dtmLastDate, "MMM.dd,yyyy")

        '公司信息
        Dim _htCompanyInfo As New Hashtable
        ' RetrieveCompanyInfomation fills the hashtable with integer keys 0 to 8 read below; a
        ' missing key yields Nothing, which leaves the box empty.
        RetrieveCompanyInfomation(_htCompanyInfo)
        '公司名称
        TextBox2.Text = _htCompanyInfo(0)
        ' Company name is mirrored into the second-page header box.
        TextBox30.Text = TextBox2.Text

        TextBox4.Text = _htCompanyInfo(8)
        TextBox5.Text = _htCompanyInfo(1)
        TextBox31.Text = TextBox5.Text

        TextBox6.Text = _htCompanyInfo(2)
        TextBox7.Text = _htCompanyInfo(3)
        TextBox8.Text = _htCompanyInfo(4)
        ' Keys 5, 6 and 7 are joined into one line as "5,6 7"; the comma is printed even when all
        ' three are empty.
        TextBox9.Text = _htCompanyInfo(5) & "," & _htCompanyInfo(6) & " " & _htCompanyInfo(7)

        '员工数统计
        Dim _dtmFromDate As Date
        Dim _dtmToDate As Date
        _dtmFromDate = _dtmBeginDate
        ' Month + 1 and Month + 2 stay within 12 for every quarter, since the first month is at
        ' most 10. Quarter 2 thus gives April 1 to April 30, then May 1 to May 31, then June 1 to
        ' the quarter end.
        _dtmToDate = New Date(_dtmBeginDate.Year, _dtmBeginDate.Month + 1, 1).AddDays(-1)
        ' One call per month of the quarter, each with the same state and the same final argument
        ' 0.
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(_dtmFromDate, _dtmToDate, _strStateName, 0)
        _dtmToDate = New Date(_dtmBeginDate.Year, _dtmBeginDate.Month + 2, 1).AddDays(-1)
        _dtmFromDate = New Date(_dtmBeginDate.Year, _dtmBeginDate.Month + 1, 1)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(_dtmFromDate, _dtmToDate, _strStateName, 0)
        _dtmFromDate = New Date(_dtmBeginDate.Year, _dtmBeginDate.Month + 2, 1)
        _dtmToDate = _dtmEndDate
        TextBox12.Text = GetNumberOfEmployeesSubjecttoSUIForState(_dtmFromDate, _dtmToDate, _strStateName, 0)

        '员工工资计算基准
        Dim _decWagesLimit As Decimal = GetStateSetupInfo(g_Year, _strStateName, 2)
        ' FormatNumber rounds the rate to two decimals and returns a string converted back to
        ' Decimal, so every calculation below uses the rounded rate.
        Dim _decSUIRate As Decimal = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 2)           'SUI税率 
        ' Totals are stored formatted with group separators and parsed back for the arithmetic;
        ' Decimal.Parse accepts the separators, so the results work on two-decimal rounded values.
        TextBox13.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(_dtmBeginDate, _dtmEndDate, _strStateName), 2)
        TextBox15.Text = FormatNumber(GetStateTaxableWagesForSUI(_dtmBeginDate, _dtmEndDate, _strStateName, _decWagesLimit, Nothing), 2)
        ' Total subject wages minus taxable wages, e.g. 52,000.00 - 40,000.00 = 12,000.00.
        TextBox14.Text = FormatNumber(Decimal.Subtract(Decimal.Parse(TextBox13.Text), Decimal.Parse(TextBox15.Text)), 2)

        ' The rate is a percent; dividing by 100 gives the fraction shown with four decimals, e.g.
        ' 3.05 becomes 0.0305.
        TextBox16.Text = FormatNumber(Decimal.Divide(_decSUIRate, 100), 4)
        ' Taxable wages times the displayed fraction, e.g. 40,000.00 x 0.0305 = 1,220.00.
        TextBox17.Text = FormatNumber(Decimal.Multiply(Decimal.Parse(TextBox15.Text), Decimal.Parse(TextBox16.Text)), 2)

        ' Fixed texts, printed exactly as set.
        TextBox18.Text = "N/A"
        TextBox19.Text = "0"
        TextBox20.Text = "N/A"
        TextBox21.Text = "N/A"

        ' Repeats the computed contribution; the fixed boxes above never add to it.
        TextBox22.Text = TextBox17.Text

        Dim _dGrandTotal As Decimal = 0
        ' Fills the grid with detail rows and returns their sum through the ByRef total.
        ' PrintReport pages through these rows and sums column 4, so that column must hold
        ' numbers.
        Retrieve_WI_UC_7823E_Infomation(C1FlexGrid1, _dGrandTotal, _dtmBeginDate, _dtmEndDate)

        Dim RowsCount As Integer = C1FlexGrid1.Rows.Count
        ' Page count is rows divided by 23, rounded up: 46 rows give 2, 47 give Int(2.04)+1 = 3, 0
        ' give 0. The 23 must stay equal to the per-page row limit in PrintReport.
        TextBox40.Text = IIf(RowsCount Mod 23 = 0, RowsCount / 23, Int(RowsCount / 23) + 1)

        ' Both boxes show the grand total on screen; when printing, TextBox38's position instead
        ' receives each page's own subtotal.
        TextBox37.Text = FormatNumber(_dGrandTotal, 2)
        TextBox38.Text = FormatNumber(_dGrandTotal, 2)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim _font As New Font("Times New Roman", 11)
        Dim _fontSmall As New Font("Times New Roman", 9)
        ' Drops pages from any earlier print so repeated clicks start a fresh document.
        C1PdfDocument1.Clear()

        Dim _strCompanyPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        ' The Finally block deletes this file, so it exists only while this method runs.
        Dim _strPdfFile As String = _strCompanyPath & "WI_UC101.pdf"

        Dim _intLeft As Integer = 0
        Dim _intTop As Integer = 0

        'Initialize the x-ratio and y-ratio
        Dim _fltRatio_x As Single = 0.725
        ' Form coordinates are multiplied by these factors to get PDF positions, e.g. a box at
        ' X=400, Y=400 prints at 290, 286; changing them shifts every printed value.
        Dim _fltRatio_y As Single = 0.715
        Dim _rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim _fmt As New StringFormat()
        ' Running subtotal of grid column 4 for the current continuation page, reset at each page
        ' break.
        Dim decTotalOutOfPocket As Decimal = 0

        ' Counts continuation pages only, starting at 1 on the first grid page, to match the count
        ' in TextBox40.
        Dim lngPage As Integer = 1
        Dim _img1 As System.Drawing.Image = Nothing
        Dim _img2 As System.Drawing.Image = Nothing
        Try
            Dim _pic1Bounds As Rectangle = C1PictureBox1.Bounds
            ' Child Locations in the auto-scrolling panel shift by the scroll offset, so a
            ' negative top means it is scrolled. Resetting to the origin makes every Location read
            ' below match the unscrolled layout.
            If _pic1Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            _img1 = My.Resources.UCT_101
            ' The background image is stretched over the whole page and all text is drawn on top
            ' of it.
            C1PdfDocument1.DrawImage(_img1, C1PdfDocument1.PageRectangle)

            _fmt.LineAlignment = StringAlignment.Center
            _fmt.Alignment = StringAlignment.Near

            ' Wide, 25-high box with vertical centering: Y picks the printed line, X the left
            ' edge, and text is left aligned.
            _rect = New RectangleF(_intLeft, _intTop, 1000, 25)

            ' State
            _rect.Y = _intTop + Me.TextBox23.Location.Y * _fltRatio_y
            _rect.X = _intLeft + Me.TextBox23.Location.X * _fltRatio_x
            ' Boxes on the same printed line keep the current Y and change only X.
            C1PdfDocument1.DrawString(Me.TextBox23.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.X = _intLeft + Me.TextBox24.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox24.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.X = _intLeft + Me.TextBox25.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox25.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox10.Location.Y * _fltRatio_y
            _rect.X = _intLeft + Me.TextBox10.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox10.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.X = _intLeft + Me.TextBox11.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox11.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.X = _intLeft + Me.TextBox12.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox12.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox1.Location.Y * _fltRatio_y
            _rect.X = _intLeft + Me.TextBox1.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox1.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.X = _intLeft + Me.TextBox3.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox3.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox2.Location.Y * _fltRatio_y
            _rect.X = _intLeft + Me.TextBox2.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox2.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.X = _intLeft + Me.TextBox4.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox4.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox5.Location.Y * _fltRatio_y
            _rect.X = _intLeft + Me.TextBox5.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox5.Text, _font, Brushes.Black, _rect, _fmt)

            ' The address lines keep TextBox5's X and change only Y.
            _rect.Y = _intTop + Me.TextBox6.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox6.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox7.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox7.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox8.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox8.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox9.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox9.Text, _font, Brushes.Black, _rect, _fmt)

            ' Amounts use a 70-wide right-aligned box so they line up at the right edge; all
            ' following amounts reuse TextBox13's X.
            _rect = New RectangleF(_intLeft, _intTop, 70, 25)
            _fmt.Alignment = StringAlignment.Far

            _rect.X = _intLeft + Me.TextBox13.Location.X * _fltRatio_x
            _rect.Y = _intTop + Me.TextBox13.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox13.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox14.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox14.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox15.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox15.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox16.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox16.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox17.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox17.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox18.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox18.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox19.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox19.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox20.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox20.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox21.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox21.Text, _font, Brushes.Black, _rect, _fmt)

            _rect.Y = _intTop + Me.TextBox22.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox22.Text, _font, Brushes.Black, _rect, _fmt)

            ' Continuation pages are produced only when the grid has rows; otherwise the PDF has a
            ' single page.
            If C1FlexGrid1.Rows.Count > 0 Then
                Dim _pic2Bounds As Rectangle = C1PictureBox2.Bounds
                ' Same scroll reset as for the first picture box, before reading second-page
                ' Locations.
                If _pic2Bounds.Location.Y < 0 Then
                    SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
                End If
                ' Insert At Second Page
                C1PdfDocument1.NewPage()
                ' Each continuation page reuses this background image object.
                _img2 = My.Resources.UC_7823
                C1PdfDocument1.DrawImage(_img2, C1PdfDocument1.PageRectangle)

                _fmt.LineAlignment = StringAlignment.Center
                _fmt.Alignment = StringAlignment.Near

                _rect = New RectangleF(_intLeft, _intTop, 1000, 25)

                _rect.Y = _intTop + Me.TextBox26.Location.Y * _fltRatio_y
                _rect.X = _intLeft + Me.TextBox26.Location.X * _fltRatio_x
                C1PdfDocument1.DrawString(Me.TextBox26.Text, _font, Brushes.Black, _rect, _fmt)

                _rect.X = _intLeft + Me.TextBox27.Location.X * _fltRatio_x
                C1PdfDocument1.DrawString(Me.TextBox27.Text, _font, Brushes.Black, _rect, _fmt)

                _rect.X = _intLeft + Me.TextBox28.Location.X * _fltRatio_x
                C1PdfDocument1.DrawString(Me.TextBox28.Text, _font, Brushes.Black, _rect, _fmt)

                _rect.Y = _intTop + Me.TextBox29.Location.Y * _fltRatio_y
                _rect.X = _intLeft + Me.TextBox29.Location.X * _fltRatio_x
                C1PdfDocument1.DrawString(Me.TextBox29.Text, _font, Brushes.Black, _rect, _fmt)

                _rect.X = _intLeft + Me.TextBox30.Location.X * _fltRatio_x
                C1PdfDocument1.DrawString(Me.TextBox30.Text, _font, Brushes.Black, _rect, _fmt)

                _rect.X = _intLeft + Me.TextBox31.Location.X * _fltRatio_x
                C1PdfDocument1.DrawString(Me.TextBox31.Text, _font, Brushes.Black, _rect, _fmt)

                _rect.X = _intLeft + Me.TextBox32.Location.X * _fltRatio_x
                C1PdfDocument1.DrawString(Me.TextBox32.Text, _font, Brushes.Black, _rect, _fmt)

                Dim lngLine As Integer = 0
                ' Each row is drawn 24 points below the previous one, starting at TextBox33's Y,
                ' with lngLine counting rows on the current page.
                Dim _intHeight As Integer = 24
                For i = 0 To C1FlexGrid1.Rows.Count - 1

                    ' The break fires before drawing the 24th row, so no page ends empty. With 46
                    ' rows it fires only at row 23, and the last page carries rows 23 to 45.
                    If lngLine = 23 Then
                        _rect = New RectangleF(_intLeft, _intTop, 90, 25)
                        _fmt.Alignment = StringAlignment.Far
                        _rect.X = _intLeft + Me.TextBox37.Location.X * _fltRatio_x
                        _rect.Y = _intTop + Me.TextBox37.Location.Y * _fltRatio_y
                        ' Footer of the finished page: the grand total at TextBox37 and this
                        ' page's subtotal at TextBox38's position.
                        C1PdfDocument1.DrawString(Me.TextBox37.Text, _font, Brushes.Black, _rect, _fmt)

                        _rect.X = _intLeft + Me.TextBox38.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(FormatNumber(decTotalOutOfPocket, 2), _font, Brushes.Black, _rect, _fmt)

                        _rect = New RectangleF(_intLeft, _intTop, 1000, 25)
                        _fmt.LineAlignment = StringAlignment.Center
                        _fmt.Alignment = StringAlignment.Near

                        _rect.Y = _intTop + Me.TextBox39.Location.Y * _fltRatio_y
                        _rect.X = _intLeft + Me.TextBox39.Location.X * _fltRatio_x
                        ' Page number, followed by the total page count computed at load.
                        C1PdfDocument1.DrawString(lngPage.ToString, _font, Brushes.Black, _rect, _fmt)

                        _rect.X = _intLeft + Me.TextBox40.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(Me.TextBox40.Text, _font, Brushes.Black, _rect, _fmt)

                        C1PdfDocument1.NewPage()
                        lngPage = lngPage + 1
                        C1PdfDocument1.DrawImage(_img2, C1PdfDocument1.PageRectangle)
                        _rect = New RectangleF(_intLeft, _intTop, 1000, 25)

                        'Center
                        _fmt.LineAlignment = StringAlignment.Center
                        _fmt.Alignment = StringAlignment.Near
                        ' Header fields are redrawn on every new page because each page starts
                        ' from a blank background.
                        _rect.Y = _intTop + Me.TextBox26.Location.Y * _fltRatio_y
                        _rect.X = _intLeft + Me.TextBox26.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(Me.TextBox26.Text, _font, Brushes.Black, _rect, _fmt)

                        _rect.X = _intLeft + Me.TextBox27.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(Me.TextBox27.Text, _font, Brushes.Black, _rect, _fmt)

                        _rect.X = _intLeft + Me.TextBox28.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(Me.TextBox28.Text, _font, Brushes.Black, _rect, _fmt)

                        _rect.Y = _intTop + Me.TextBox29.Location.Y * _fltRatio_y
                        _rect.X = _intLeft + Me.TextBox29.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(Me.TextBox29.Text, _font, Brushes.Black, _rect, _fmt)

                        _rect.X = _intLeft + Me.TextBox30.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(Me.TextBox30.Text, _font, Brushes.Black, _rect, _fmt)

                        _rect.X = _intLeft + Me.TextBox31.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(Me.TextBox31.Text, _font, Brushes.Black, _rect, _fmt)

                        _rect.X = _intLeft + Me.TextBox32.Location.X * _fltRatio_x
                        C1PdfDocument1.DrawString(Me.TextBox32.Text, _font, Brushes.Black, _rect, _fmt)

                        ' Starts the new page at its first row with an empty subtotal.
                        lngLine = 0
                        decTotalOutOfPocket = 0
                    End If

                    ' The box is rebuilt for each row because the amount column below changed its
                    ' width and alignment.
                    _rect = New RectangleF(_intLeft, _intTop, 1000, 25)
                    _fmt.LineAlignment = StringAlignment.Center
                    _fmt.Alignment = StringAlignment.Near

                    _rect.Y = _intTop + Me.TextBox33.Location.Y * _fltRatio_y + _intHeight * lngLine
                    _rect.X = _intLeft + Me.TextBox33.Location.X * _fltRatio_x
                    ' Column 1 is concatenated with an empty string so an empty cell prints blank.
                    ' Columns 2 and 3 are upper-cased, and column 0 is not printed.
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1(i, 1) & "", _font, Brushes.Black, _rect, _fmt)

                    _rect.X = _intLeft + Me.TextBox34.Location.X * _fltRatio_x
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1(i, 2).ToString.ToUpper, _font, Brushes.Black, _rect, _fmt)

                    _rect.X = _intLeft + Me.TextBox35.Location.X * _fltRatio_x
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1(i, 3).ToString.ToUpper, _font, Brushes.Black, _rect, _fmt)

                    _rect = New RectangleF(_intLeft, _intTop, 90, 25)
                    _fmt.Alignment = StringAlignment.Far
                    _rect.Y = _intTop + Me.TextBox36.Location.Y * _fltRatio_y + _intHeight * lngLine
                    _rect.X = _intLeft + Me.TextBox36.Location.X * _fltRatio_x
                    ' Amount is right aligned in a 90-wide box at TextBox36's X.
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1(i, 4).ToString, _font, Brushes.Black, _rect, _fmt)

                    ' The cell value is converted implicitly to Decimal; a value that cannot
                    ' convert throws and is handled by the Catch below.
                    decTotalOutOfPocket += Me.C1FlexGrid1(i, 4)
                    lngLine = lngLine + 1
                Next
            ' Footer for the last page with its partial subtotal, e.g. 30 rows leave 7 rows on
            ' page 2, printed as page 2 of 2.
            _rect = New RectangleF(_intLeft, _intTop, 90, 25)
            _fmt.Alignment = StringAlignment.Far
            _rect.X = _intLeft + Me.TextBox37.Location.X * _fltRatio_x
            _rect.Y = _intTop + Me.TextBox37.Location.Y * _fltRatio_y
            C1PdfDocument1.DrawString(Me.TextBox37.Text, _font, Brushes.Black, _rect, _fmt)
            _rect.X = _intLeft + Me.TextBox38.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(FormatNumber(decTotalOutOfPocket, 2), _font, Brushes.Black, _rect, _fmt)

            _rect = New RectangleF(_intLeft, _intTop, 1000, 25)
            _fmt.LineAlignment = StringAlignment.Center
            _fmt.Alignment = StringAlignment.Near

            _rect.Y = _intTop + Me.TextBox39.Location.Y * _fltRatio_y
            _rect.X = _intLeft + Me.TextBox39.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(lngPage.ToString, _font, Brushes.Black, _rect, _fmt)

            _rect.X = _intLeft + Me.TextBox40.Location.X * _fltRatio_x
            C1PdfDocument1.DrawString(Me.TextBox40.Text, _font, Brushes.Black, _rect, _fmt)
            End If

            ' The file must be saved before StartAndWaitProcess receives its path.
            C1PdfDocument1.Save(_strPdfFile)
            '... Start and wait
            StartAndWaitProcess(_strPdfFile)
        Catch ex As Exception
            ' Any failure in drawing, saving or StartAndWaitProcess is shown here; the PDF is
            ' still deleted in Finally.
            MsgBox("删除文件失败" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Images and fonts are released whether or not printing failed.
            If _img1 IsNot Nothing Then _img1.Dispose()
            If _img2 IsNot Nothing Then _img2.Dispose()
            _font.Dispose()
            _fontSmall.Dispose()
            ' ... Delete
            If File.Exists(_strPdfFile) Then
                ' Runs after StartAndWaitProcess returns or after an error, so the report file
                ' does not stay on disk.
                My.Computer.FileSystem.DeleteFile(_strPdfFile)
            End If
        End Try
    End Sub

End Class
