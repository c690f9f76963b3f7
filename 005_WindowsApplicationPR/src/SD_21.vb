' Shows a quarterly state SUI report on a form and prints it as a PDF drawn over a background
' image from the resources. On load, RetrieveInfomation reads the global state, year and quarter
' and works out the quarter's date range. It then fills the text boxes and both grids from lookup
' helpers. Several boxes are computed by parsing the text of boxes filled just before them, so
' their order matters. PrintReport reads those same boxes and grids back and uses each box's
' position on the form, scaled by fixed ratios, as the place to draw its value. The boxes
' therefore carry both the values and the page layout, and the PDF is saved, opened and deleted
' within one print.
Imports System.IO

Class SD_21
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub SD_21_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The style comes from the program-wide setting, so every form of this kind looks the
        ' same.
        Me.VisualStyle = g_ProgramVisualStyle
        ' All values are loaded once, when the form opens; PrintReport later reads them back from
        ' the controls, so printing never queries anything again.
        Me.RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' Fills the form for the quarter in g_Year and g_Quarter. Boxes 14, 16, 17 and 24 are derived
    ''' by Decimal.Parse of boxes set earlier in this method, so moving a line above the box it
    ''' reads would parse stale or empty text. Because the derived values come from formatted text,
    ''' they are based on figures already rounded to two decimals. Decimal.Parse accepts the group
    ''' separators that FormatNumber inserts.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim mState As String = g_strState
        Dim mYear As String = g_Year
        Dim mQuarter As String = g_Quarter
        Dim mTax As Decimal
        Dim mStartDate As DateTime
        Dim mEndDate As DateTime

        Dim mMonthBeginDate As DateTime
        Dim mMonthEndDate As DateTime
        Dim tmpDate As DateTime

        ' The quarter number maps to its first month as quarter*3-2, so quarter 3 gives month 7. A
        ' quarter outside 1 to 4, or a year or quarter that Val reads as 0, gives a month or year
        ' the DateTime constructor rejects, and it throws.
        mStartDate = New DateTime(Val(mYear), (Val(mQuarter) * 3) - 2, 1) 'Find Start Date of selected quarter
        ' Moving to the first day of the quarter's third month, then one month on and one day
        ' back, gives that month's last day whatever its length. For quarter 3 that is the 30th of
        ' month 9.
        mEndDate = New DateTime(mStartDate.Year, mStartDate.Month + 2, 1) 'Find End Day of months in selected quarter
        mEndDate = mEndDate.AddMonths(1).AddDays(-1) 'Find End Day of months in selected quarter

        ' mMonthBeginDate is the first of the quarter's third month, and adding two months less a
        ' day lands on the last day of the month after the quarter. For quarter 1 that is the last
        ' day of month 4.
        mMonthBeginDate = New DateTime(mStartDate.Year, mStartDate.Month + 2, 1)
        mMonthEndDate = mMonthBeginDate.AddMonths(2).AddDays(-1)

        ' Shown as quarter/year, for example "3/" followed by the year; TextBox36 holds a copy.
        TextBox1.Text = mQuarter & "/" & mYear
        TextBox36.Text = TextBox1.Text

        ' The state's SUI ID number; TextBox35 holds a copy.
        TextBox2.Text = GetStateID(mState, PR_StateIDType._SUIID)
        TextBox35.Text = TextBox2.Text

        ' Uses the day/month/two-digit-year pattern, not the system's short date format.
        TextBox4.Text = Format(mMonthEndDate, "dd/MM/yy")

        Dim CompanyInfo As New Hashtable
        ' The helper fills the table with keys 1 to 7. A key it leaves out reads as Nothing and
        ' shows as empty text.
        RetrieveCompanyInfomation(CompanyInfo)
        TextBox5.Text = CompanyInfo.Item(1)
        TextBox6.Text = CompanyInfo.Item(2)
        TextBox7.Text = CompanyInfo.Item(3)
        TextBox8.Text = CompanyInfo.Item(4)
        ' Items 5, 6 and 7 are joined on one line as "item5, item6 item7".
        TextBox9.Text = CompanyInfo.Item(5) & ", " & CompanyInfo.Item(6) & " " & CompanyInfo.Item(7)


        ' Three separate counts follow, one for each month of the quarter, and each is given its
        ' own first and last day.
        tmpDate = mStartDate
        ' Month 1 ends the day before the first of month 2.
        Dim MonthEndDate As DateTime = New DateTime(mStartDate.Year, mStartDate.Month + 1, 1).AddDays(-1)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(tmpDate, MonthEndDate, mState, 0)

        ' For month 2, the first of month 3 is built first only to step back one day to month 2's
        ' last day. tmpDate is then reset to the first of month 2.
        tmpDate = New DateTime(mStartDate.Year, mStartDate.Month + 2, 1)
        MonthEndDate = tmpDate.AddDays(-1)
        tmpDate = New DateTime(mStartDate.Year, mStartDate.Month + 1, 1)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(tmpDate, MonthEndDate, mState, 0)

        ' Month 3 runs from its first day to the quarter's last day, which is already in mEndDate.
        tmpDate = New DateTime(mStartDate.Year, mStartDate.Month + 2, 1)
        MonthEndDate = mEndDate
        TextBox12.Text = GetNumberOfEmployeesSubjecttoSUIForState(tmpDate, MonthEndDate, mState, 0)

        ' NumEmployer is passed only to the taxable-wage lookup below.
        Dim NumEmployer As Decimal = GetStateSetupInfo(g_Year, mState, PR_StateSetupInfoType._NumberOfEmployees)
        ' The rate is rounded to two decimals through FormatNumber and converted back with CDec,
        ' so the tax below uses the same figure shown in TextBox3.
        mTax = CDec(FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxesType._MaximumSUIRate), 2))

        Dim InterestonDelinquentTax As Decimal = CDec(FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxesType._InterestOnDeliquencyRate), 2))

        TextBox3.Text = FormatNumber(mTax, 2)
        TextBox25.Text = FormatNumber(InterestonDelinquentTax, 2)
        ' Both wage totals cover the whole quarter, from mStartDate to mEndDate.
        TextBox13.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(mStartDate, mEndDate, mState), 2)
        TextBox15.Text = FormatNumber(GetStateTaxableWagesForSUI(mStartDate, mEndDate, mState, NumEmployer, Nothing), 2)
        ' TextBox14 is total wages less taxable wages, taken from the two formatted boxes above.
        ' For example, 20,000.00 - 18,450.00 gives 1,550.00.
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) - Decimal.Parse(TextBox15.Text), 2)

        ' The rate is a percentage, so tax is taxable wages * rate / 100. For example, 18,450.00
        ' at 2.00 gives 369.00.
        TextBox16.Text = FormatNumber((Decimal.Parse(TextBox15.Text) * mTax) / 100, 2)
        ' Interest uses the tax due as its base. At 2.00, 369.00 gives 7.38.
        TextBox17.Text = FormatNumber((Decimal.Parse(TextBox16.Text) * InterestonDelinquentTax) / 100, 2)
        ' These six lines are fixed at zero; PrintReport draws their text as it stands.
        TextBox18.Text = "0.00"
        TextBox19.Text = "0.00"
        TextBox20.Text = "0.00"
        TextBox21.Text = "0.00"
        TextBox22.Text = "0.00"
        TextBox23.Text = "0.00"
        ' Total due is tax plus interest only. The lines set to 0.00 above add nothing, so 369.00
        ' + 7.38 = 376.38.
        TextBox24.Text = FormatNumber(Decimal.Parse(TextBox16.Text) + Decimal.Parse(TextBox17.Text), 2)

        'Get All Employee Information
        Dim SetWageInfoList As New Hashtable
        ' Keys 0 to 3 are seeded with 0 so that every key read and added below holds a number,
        ' even if the retrieval sets only some of them. The keys are Integer values, and the reads
        ' below must use Integer keys to find them.
        Dim i As Integer
        For i = 0 To 3
            SetWageInfoList.Item(i) = 0
        Next

        ' Fills C1FlexGrid1 and C1FlexGrid2, which PrintReport prints row by row, and adds the
        ' quarter's wage totals into SetWageInfoList.
        Retrieve_SD_21_Infomation(C1FlexGrid1, C1FlexGrid2, SetWageInfoList, mStartDate, mEndDate)

        ' Items 0 and 1 are shown alone, and TextBox33 and TextBox34 show them plus items 2 and 3.
        ' For example, items 0 = 1,000 and 2 = 250 show 1,000.00 in TextBox31 and 1,250.00 in
        ' TextBox33.
        TextBox31.Text = FormatNumber(SetWageInfoList.Item(0), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        TextBox33.Text = FormatNumber(SetWageInfoList.Item(0) + SetWageInfoList.Item(2), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        TextBox32.Text = FormatNumber(SetWageInfoList.Item(1), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        TextBox34.Text = FormatNumber(SetWageInfoList.Item(1) + SetWageInfoList.Item(3), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        TextBox44.Text = FormatNumber(SetWageInfoList.Item(2), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        TextBox42.Text = FormatNumber(SetWageInfoList.Item(3), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Builds the PDF from the form's current contents. Page 1 is the SD_21 image with the header
    ''' values, wage lines and C1FlexGrid1 rows. When C1FlexGrid2 has rows, one or more SD_21A pages
    ''' follow, with 23 rows each, a total for each page and a page number. The file is saved,
    ''' opened and then deleted, and any failure is reported in a message box.
    ''' </summary>
    Private Sub PrintReport()
        Dim Font_Title As System.Drawing.Font = New System.Drawing.Font("MS Sans Serif", 11)
        Dim Font_Body As System.Drawing.Font = New System.Drawing.Font("MS Sans Serif", 9)

        ' Clearing first keeps a second print from adding pages to those of the first.
        C1PdfDocument1.Clear()

        'Retrieve PDF file location
        Dim DirectoryStr As String = g_strDatabasePath & g_strMyCompanyID & "\PDF\"

        Dim FileNameNow As String

        ' The PDF always uses this one file name, so each print overwrites the one before it.
        FileNameNow = DirectoryStr & "\SD_21.pdf"

        'Get Postition 0,0 on form
        Dim LocationX As Integer = 0
        Dim LocationY As Integer = 0

        ' Every position drawn is a box's location on the form multiplied by these factors. A box
        ' at X 500, Y 200 lands at 360, 143 on the page.
        Dim RatioX As Single = 0.72
        Dim RatioY As Single = 0.715

        Dim r As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()
        ' Page number printed on the SD_21A pages; it starts at 1 and goes up by one at each page
        ' break.
        Dim intCount As Integer = 1

        Dim numRows As Integer
        Dim i As Integer
        ' Declared outside the Try so the Finally block can dispose of whichever images were
        ' loaded.
        Dim p_img As Image = Nothing
        Dim p_img2 As Image = Nothing

        Try
            ' Resetting the scroll to the origin before any Location is read keeps a scroll offset
            ' out of the positions computed below.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            p_img = My.Resources.SD_21
            ' The image is stretched over the whole page rectangle, so the scaled form positions
            ' fall on the matching spots of the image.
            C1PdfDocument1.DrawImage(p_img, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' A wide, left-aligned rectangle that is 25 units high; text is centred vertically on
            ' each computed Y.
            r = New RectangleF(LocationX, LocationY, 1000, 25)

            'Company Information
            r.Y = LocationY + TextBox2.Location.Y * RatioY
            r.X = LocationX + TextBox2.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox2.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
            ' Only Y changes here, so TextBox4 prints in the same column as TextBox2.
            r.Y = LocationY + TextBox4.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox4.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox1.Location.Y * RatioY
            r.X = LocationX + TextBox1.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox1.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
            r.Y = LocationY + TextBox5.Location.Y * RatioY
            ' TextBox6 to TextBox9 reuse this X and change only Y, so the address lines stack in
            ' one column.
            r.X = LocationX + TextBox5.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox5.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox6.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox6.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox7.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox7.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox8.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox8.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox9.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox9.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)


            r.Y = LocationY + TextBox3.Location.Y * RatioY
            r.X = LocationX + TextBox3.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox3.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox25.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox25.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            'Employers/Employees
            r.Y = LocationY + TextBox10.Location.Y * RatioY
            r.X = LocationX + TextBox10.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox10.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            ' The three monthly counts share TextBox10's Y and differ only in X.
            r.X = LocationX + TextBox11.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox11.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.X = LocationX + TextBox12.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox12.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            ' Money fields switch to a narrow rectangle with right alignment, so every amount ends
            ' at X + 70 and the decimal points line up.
            r = New RectangleF(LocationX, LocationY, 70, 25)

            sf.Alignment = StringAlignment.Far
            'Wages
            r.X = LocationX + TextBox13.Location.X * RatioX
            r.Y = LocationY + TextBox13.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox13.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox14.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox14.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox15.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox15.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox16.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox16.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox17.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox17.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox18.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox18.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox19.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox19.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox20.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox20.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox21.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox21.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox22.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox22.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox23.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox23.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            r.Y = LocationY + TextBox24.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox24.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

            'Data in GRID 1
            numRows = 0
            i = 0
            Dim arg_top_Value As Integer = 32
            Dim Total_WE As Decimal = 0

            ' Each grid row prints one step of 32 units below the last, starting at TextBox27's
            ' position. Row i = 3 prints 96 units below the first row. Columns 1 and 2 are
            ' left-aligned, and columns 3 and 4 are right-aligned in a 90-wide box. Column 1 is
            ' joined with "" so that an empty cell prints as nothing.
            For numRows = 0 To C1FlexGrid1.Rows.Count - 1
                r = New RectangleF(LocationX, LocationY, 1000, 25)

                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near
                r.Y = LocationY + TextBox27.Location.Y * RatioY + arg_top_Value * i
                r.X = LocationX + TextBox27.Location.X * RatioX
                C1PdfDocument1.DrawString(C1FlexGrid1(numRows, 1) & "",
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)

                r.X = LocationX + TextBox28.Location.X * RatioX
                C1PdfDocument1.DrawString(C1FlexGrid1(numRows, 2).ToString.ToUpper,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)

                r = New RectangleF(LocationX, LocationY, 90, 25)
                sf.Alignment = StringAlignment.Far
                r.Y = LocationY + TextBox29.Location.Y * RatioY + arg_top_Value * i
                r.X = LocationX + TextBox29.Location.X * RatioX
                C1PdfDocument1.DrawString(C1FlexGrid1(numRows, 3).ToString,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)
                r.X = LocationX + TextBox30.Location.X * RatioX
                C1PdfDocument1.DrawString(C1FlexGrid1(numRows, 4).ToString.ToUpper,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)
                ' Adding the cell to a Decimal converts it at run time, so a cell that is not
                ' numeric throws and printing goes straight to the Catch.
                Total_WE = Total_WE + C1FlexGrid1(numRows, 3)
                i = i + 1
            Next
            ' Grid 1 totals: TextBox31 and TextBox32 share one row, and TextBox33 and TextBox34
            ' share another.
            r = New RectangleF(LocationX, LocationY, 90, 25)
            sf.Alignment = StringAlignment.Far
            r.X = LocationX + TextBox31.Location.X * RatioX
            r.Y = LocationY + TextBox31.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox31.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
            r.X = LocationX + TextBox32.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox32.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
            r.X = LocationX + TextBox33.Location.X * RatioX
            r.Y = LocationY + TextBox33.Location.Y * RatioY
            C1PdfDocument1.DrawString(TextBox33.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
            r.X = LocationX + TextBox34.Location.X * RatioX
            C1PdfDocument1.DrawString(TextBox34.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
            ' The extra pages are printed only when C1FlexGrid2 has rows; otherwise the PDF has
            ' one page.
            If C1FlexGrid2.Rows.Count > 0 Then

                If C1PictureBox2.Bounds.Location.Y < 0 Then
                    SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
                End If
                ' Each page of C1FlexGrid2 gets the SD_21A image. The same text boxes serve both
                ' as header text and as anchors for this layout, so moving one on the form also
                ' moves its place on these pages.
                C1PdfDocument1.NewPage()
                p_img2 = My.Resources.SD_21A
                C1PdfDocument1.DrawImage(p_img2, C1PdfDocument1.PageRectangle)

                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near
                r = New RectangleF(LocationX, LocationY, 1000, 25)
                r.Y = LocationY + TextBox26.Location.Y * RatioY
                r.X = LocationX + TextBox26.Location.X * RatioX
                C1PdfDocument1.DrawString(TextBox26.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                r.X = LocationX + TextBox27.Location.X * RatioX
                C1PdfDocument1.DrawString(TextBox27.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                r.X = LocationX + TextBox28.Location.X * RatioX
                C1PdfDocument1.DrawString(TextBox28.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                r.Y = LocationY + TextBox29.Location.Y * RatioY
                r.X = LocationX + TextBox29.Location.X * RatioX
                C1PdfDocument1.DrawString(TextBox29.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                r.X = LocationX + TextBox30.Location.X * RatioX
                C1PdfDocument1.DrawString(TextBox30.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                r.X = LocationX + TextBox31.Location.X * RatioX
                C1PdfDocument1.DrawString(TextBox31.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
                r.X = LocationX + TextBox32.Location.X * RatioX
                C1PdfDocument1.DrawString(TextBox32.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
                numRows = 0
                i = 0
                Total_WE = 0
                ' Rows on these pages are 24 units apart, starting at TextBox33's position.
                Dim arg_top_Value_2 As Integer = 24

                For numRows = 0 To C1FlexGrid2.Rows.Count - 1
                    ' The check comes before each row is drawn, so a page break happens only when
                    ' another row is left. With 50 rows, the pages hold 23, 23 and 4 rows and are
                    ' numbered 1, 2 and 3. With exactly 23 rows, no empty page is added.
                    If i = 23 Then
                        'Print total
                        r = New RectangleF(LocationX, LocationY, 90, 25)
                        sf.Alignment = StringAlignment.Far
                        r.X = LocationX + TextBox37.Location.X * RatioX
                        r.Y = LocationY + TextBox37.Location.Y * RatioY
                        C1PdfDocument1.DrawString(TextBox37.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                        r.X = LocationX + TextBox38.Location.X * RatioX
                        ' Total_WE holds only this page's rows, because it is reset after every
                        ' break.
                        C1PdfDocument1.DrawString(FormatNumber(Total_WE, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault),
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
                        'End print total

                        r = New RectangleF(LocationX, LocationY, 1000, 25)

                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near

                        r.Y = LocationY + TextBox39.Location.Y * RatioY
                        r.X = LocationX + TextBox39.Location.X * RatioX
                        C1PdfDocument1.DrawString(intCount.ToString,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                        r.X = LocationX + TextBox40.Location.X * RatioX
                        C1PdfDocument1.DrawString(TextBox40.Text,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                        ' The counter goes up only after the finished page has printed its number.
                        C1PdfDocument1.NewPage()
                        intCount = intCount + 1
                        ' The same p_img2 is drawn again, so it must stay undisposed until the
                        ' Finally block.
                        C1PdfDocument1.DrawImage(p_img2, C1PdfDocument1.PageRectangle)

                        r = New RectangleF(LocationX, LocationY, 1000, 25)
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near
                        r.Y = LocationY + TextBox26.Location.Y * RatioY
                        r.X = LocationX + TextBox26.Location.X * RatioX
                        C1PdfDocument1.DrawString(TextBox26.Text,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)

                        r.X = LocationX + TextBox27.Location.X * RatioX
                        C1PdfDocument1.DrawString(TextBox27.Text,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)

                        r.X = LocationX + TextBox28.Location.X * RatioX
                        C1PdfDocument1.DrawString(TextBox28.Text,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)

                        r.Y = LocationY + TextBox29.Location.Y * RatioY
                        r.X = LocationX + TextBox29.Location.X * RatioX
                        C1PdfDocument1.DrawString(TextBox29.Text,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)

                        r.X = LocationX + TextBox30.Location.X * RatioX
                        C1PdfDocument1.DrawString(TextBox30.Text,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)

                        r.X = LocationX + TextBox31.Location.X * RatioX
                        C1PdfDocument1.DrawString(TextBox31.Text,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)
                        r.X = LocationX + TextBox32.Location.X * RatioX
                        C1PdfDocument1.DrawString(TextBox32.Text,
                                            Font_Body,
                                            Brushes.Black,
                                            r, sf)

                        ' Resetting i puts the next row at the top of the new page, and resetting
                        ' Total_WE starts the new page's total from zero.
                        i = 0
                        Total_WE = 0

                    End If

                    r = New RectangleF(LocationX, LocationY, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near
                    r.Y = LocationY + TextBox33.Location.Y * RatioY + arg_top_Value_2 * i
                    r.X = LocationX + TextBox33.Location.X * RatioX
                    C1PdfDocument1.DrawString(C1FlexGrid2(numRows, 1) & "",
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                    r.X = LocationX + TextBox34.Location.X * RatioX
                    C1PdfDocument1.DrawString(C1FlexGrid2(numRows, 2).ToString.ToUpper,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                    r.X = LocationX + TextBox35.Location.X * RatioX
                    C1PdfDocument1.DrawString(C1FlexGrid2(numRows, 3).ToString.ToUpper,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)

                    r = New RectangleF(LocationX, LocationY, 90, 25)

                    sf.Alignment = StringAlignment.Far

                    r.Y = LocationY + TextBox36.Location.Y * RatioY + arg_top_Value_2 * i
                    r.X = LocationX + TextBox36.Location.X * RatioX
                    ' Column 4 is right-aligned and is also what the page total adds up.
                    C1PdfDocument1.DrawString(C1FlexGrid2(numRows, 4).ToString,
                                        Font_Body,
                                        Brushes.Black,
                                        r, sf)
                    Total_WE = Total_WE + C1FlexGrid2.Item(numRows, 4)
                    i = i + 1
                Next
                'Page 2
                'Print total

                r = New RectangleF(LocationX, LocationY, 90, 25)
                sf.Alignment = StringAlignment.Far
                r.X = LocationX + TextBox37.Location.X * RatioX
                r.Y = LocationY + TextBox37.Location.Y * RatioY
                C1PdfDocument1.DrawString(TextBox37.Text,
                                Font_Body,
                                Brushes.Black,
                                r, sf)

                r.X = LocationX + TextBox38.Location.X * RatioX
                C1PdfDocument1.DrawString(FormatNumber(Total_WE, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault),
                                Font_Body,
                                Brushes.Black,
                                r, sf)
                'End print total

                r = New RectangleF(LocationX, LocationY, 1000, 25)

                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                r.Y = LocationY + TextBox39.Location.Y * RatioY
                r.X = LocationX + TextBox39.Location.X * RatioX
                C1PdfDocument1.DrawString(intCount.ToString,
                                Font_Body,
                                Brushes.Black,
                                r, sf)

                r.X = LocationX + TextBox40.Location.X * RatioX
                C1PdfDocument1.DrawString(TextBox40.Text,
                                Font_Body,
                                Brushes.Black,
                                r, sf)

            End If

            ' CreateDirectory does nothing when the folder already exists, so saving never fails
            ' for lack of a folder.
            IO.Directory.CreateDirectory(DirectoryStr)
            C1PdfDocument1.Save(FileNameNow)

            ' The Finally block deletes the saved file once this call returns, so the PDF exists
            ' only while this call runs.
            StartAndWaitProcess(FileNameNow)

        Catch ex As Exception
            ' Any failure, whether in drawing, saving or opening, ends the print here and shows a
            ' message beginning with rptErrorPrintReport. The Finally block still runs.
            MsgBox(rptErrorPrintReport & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The images and both fonts are released whether printing worked or failed.
            If p_img IsNot Nothing Then p_img.Dispose()
            If p_img2 IsNot Nothing Then p_img2.Dispose()
            sf.Dispose()
            Font_Title.Dispose()
            Font_Body.Dispose()
            'Delete the temporary PDF file if it exists
            Dim File_Existed = File.Exists(FileNameNow)
            If File_Existed = True Then
                My.Computer.FileSystem.DeleteFile(FileNameNow)
            End If
        End Try

    End Sub
End Class
