' Fills a quarterly state unemployment report form and prints it as a PDF. On load,
' RetrieveInfomation takes the quarter from g_Year and g_Quarter and fills the text boxes from
' company settings, employee counts and wage totals. It then derives the tax amounts from those
' boxes and fills the two grids. PrintReport reads the text boxes and grids back and writes their
' text onto two page images, placing each item by scaling the control's on-screen position. It
' saves the PDF to a file, opens it, and deletes the file in Finally.
#Region "Imports..."
Imports System.IO
Imports System.Data.SqlServerCe
#End Region

Partial Class MI_UIA_1028
#Region "Command Button Events..."
    ''' <summary>
    ''' Closes the form without printing or saving anything.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "Form Events..."

    ''' <summary>
    ''' Applies the shared visual style before filling the fields, so the form is populated by the
    ''' time it is first shown.
    ''' </summary>
    Private Sub MI_UIA_1028_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
#End Region

#Region "Retrieve Information..."
    ''' <summary>
    ''' Fills every field on both tabs. The later derived boxes (17, 20, 22, 23, 25) are computed by
    ''' parsing earlier boxes, so boxes 16, 18, 19 and 21 must be set before them.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim hstTable As Hashtable = New Hashtable

        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter

        Dim dtTmpDate As DateTime
        Dim dtForm_DueDate As DateTime
        Dim dtForm_End As DateTime
        Dim dtForm_Wages_Begin As DateTime

        ' First day of the quarter: month = 3 × quarter − 2, so quarter 2 gives April 1 and
        ' quarter 4 gives October 1. A quarter outside 1–4 gives a month outside 1–12, and the
        ' Date constructor throws.
        dtTmpDate = New Date(Val(strYear), ((3 * Val(strQuarter)) - 2), 1)
        ' Last day of the quarter: for Q2, April + 2 is June 1, plus one month is July 1, minus
        ' one day is June 30. For Q4 this rolls into January of the next year and back to December
        ' 31.
        dtForm_End = New Date(dtTmpDate.Year, dtTmpDate.Month + 2, 1).AddMonths(1).AddDays(-1)
        ' First day of the following quarter, e.g. July 1 for Q2.
        dtForm_Wages_Begin = New Date(Val(strYear), ((3 * Val(strQuarter)) - 2), 1).AddMonths(3)
        ' The 25th of the month after the quarter ends: Q2 gives June 25 + 1 month = July 25, and
        ' Q4 gives January 25 of the next year. It is shown in TextBox27.
        dtForm_DueDate = New Date(dtTmpDate.Year, (dtTmpDate.Month + 2), 25).AddMonths(1)


        '1.Retrieve Company related information.
        RetrieveCompanyInfomation(hstTable)

        '2. SUI number * L2.
        TextBox5.Text = GetStateID(strState, PR_StateIDType._SUIID)

        '3. Due onor before.
        TextBox7.Text = dtForm_End.ToShortDateString

        '4. Business Name, trade name, address, phone #
        TextBox6.Text = hstTable(0)         '4a. Business name if different from name in item L1
        ' The company table is read by integer keys 0–7, and key 2 is not read. A missing key
        ' returns Nothing, which shows as an empty box.
        TextBox1.Text = hstTable(1)         '4b. Not Trade name applied so far!!!
        TextBox2.Text = hstTable(3)         '4c. FEIN
        TextBox3.Text = hstTable(4)         '4d. Address
        ' If the city, state and ZIP keys are all missing, this still shows ", , ".
        TextBox4.Text = hstTable(5) & ", " & hstTable(6) & ", " & hstTable(7)  '4e. city, state, ZIP code

        '5.1 SUI rate from the company setup menu.
        Dim decSUIRate As Decimal = GetStateSetupInfo(Utility.g_Year, strState, PR_StateSetup.SUI) 'L3Rate
        ' FormatNumber followed by CDec rounds these rates to 3 places before they are stored or
        ' displayed.
        Dim decDIRate As Decimal = CDec(FormatNumber(GetStateTaxesInfo(Utility.g_strState, Utility.g_Year, State_Tax_Type.State_DI_Rate), 3))
        Dim decDEDUCT As Decimal = CDec(FormatNumber(GetStateTaxesInfo(Utility.g_strState, Utility.g_Year, State_Tax_Type.State_DEDUCT), 3))

        ' GetStateEmployeeNumber from the state wage page
        Dim dtEmployeeStateDate As DateTime = dtTmpDate
        ' The count is taken one month at a time. The first month runs from the quarter start to
        ' the day before the next month, e.g. April 1–April 30 for Q2.
        Dim dtEmployeeEndDate As DateTime = New Date(dtTmpDate.Year, dtTmpDate.Month + 1, 1).AddDays(-1)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtEmployeeStateDate, dtEmployeeEndDate, strState, 0)

        ' Second month, e.g. May 1–May 31 for Q2.
        dtEmployeeEndDate = New Date(dtTmpDate.Year, dtTmpDate.Month + 2, 1).AddDays(-1)
        dtEmployeeStateDate = New Date(dtTmpDate.Year, dtTmpDate.Month + 1, 1)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtEmployeeStateDate, dtEmployeeEndDate, strState, 0)

        ' The third month ends on the quarter end, e.g. June 1–June 30 for Q2.
        dtEmployeeStateDate = New Date(dtTmpDate.Year, dtTmpDate.Month + 2, 1)
        dtEmployeeEndDate = dtForm_End
        TextBox12.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtEmployeeStateDate, dtEmployeeEndDate, strState, 0)

        '13. 
        TextBox14.Text = Now.ToShortDateString
        ' Total subject wages for the whole quarter, shown with two decimals and thousands
        ' separators.
        TextBox16.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dtTmpDate, dtForm_End, strState), 2)

        ' Taxable wages for the quarter, which depend on the SUI rate read above.
        TextBox18.Text = FormatNumber(GetStateTaxableWagesForSUI(dtTmpDate, dtForm_End, strState, decSUIRate, Nothing), 2)

        TextBox19.Text = FormatNumber(decDIRate, 3)
        TextBox21.Text = FormatNumber(decDEDUCT, 3)

        ' Wages over the taxable limit are box 16 minus box 18, read back from the formatted text.
        ' For example, 50,000.00 − 35,000.00 = 15,000.00.
        TextBox17.Text = FormatNumber(Decimal.Parse(TextBox16.Text) - Decimal.Parse(TextBox18.Text), 2)
        ' DI amount is taxable wages × rate / 100, rounded to whole units and then given ".00".
        ' For example, 35,000 × 0.500 / 100 = 175, which shows as "175.00".
        TextBox20.Text = FormatNumber((Decimal.Parse(TextBox18.Text) * Decimal.Parse(TextBox19.Text) / 100), 0) & ".00"
        ' Deduct amount keeps two decimals. For example, 35,000 × 0.300 / 100 = 105.00.
        TextBox22.Text = FormatNumber((Decimal.Parse(TextBox18.Text) * Decimal.Parse(TextBox21.Text) / 100), 2)
        ' Box 23 is box 20 plus box 22, e.g. 175.00 + 105.00 = 280.00, and box 25 repeats it.
        TextBox23.Text = FormatNumber(Decimal.Parse(TextBox20.Text) + Decimal.Parse(TextBox22.Text), 2)

        TextBox24.Text = "XXXX"
        TextBox25.Text = TextBox23.Text
        ' The SUI rate is shown with two decimals here, while the DI and deduct rates above use
        ' three.
        TextBox26.Text = FormatNumber(decSUIRate, 2)

        TextBox27.Text = dtForm_DueDate.ToShortDateString
        ' Repeats the SUI number so it also prints in the page-2 header.
        TextBox28.Text = TextBox5.Text

        '=================================================
        Retrieve_UIA_1028_Infomation(C1FlexGrid1, C1FlexGrid2, dtTmpDate, dtForm_End)

    End Sub
#End Region

#Region "Print..."
    ''' <summary>
    ''' Builds, shows and then deletes the PDF of both pages.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Page 1 uses the first tab's image and controls, and page 2 uses the second tab's. Each field
    ''' is placed at its control's X × nRatio and Y × nRatio1, so moving a control on the form moves
    ''' its text in the PDF.
    ''' </summary>
    Private Sub PrintReport()
        Dim titleFont As New Font(FONTNAME, 11)
        Dim font As New Font(FONTNAME, 9)
        Dim O_Rectg As RectangleF
        Dim sFormat As StringFormat
        Dim strFileName As String
        Dim strCompanyName As String

        ' The file name is the database path plus the company ID plus "aux.pdf", so each company
        ' reuses the same file name.
        strCompanyName = g_strDatabasePath & g_strMyCompanyID
        strFileName = strCompanyName & "aux.pdf"

        ' Shows page 1 and empties the PDF, so a second print does not add to the pages from an
        ' earlier one.
        TabControl1.SelectedIndex = 0
        C1PdfDocument1.Clear()

        Dim x As Integer = 0
        Dim y As Integer = 0
        ' Scaling from form pixels to PDF units: a control at (400, 200) prints at X 290 and Y
        ' 142.
        Dim nRatio As Single = 0.725
        Dim nRatio1 As Single = 0.71

        O_Rectg = C1PdfDocument1.PageRectangle
        sFormat = New StringFormat()

        Try
            ' Control locations inside a scrolled panel shift with the scroll offset. Scrolling
            ' back to the top keeps the computed positions matched to the page image.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New Drawing.Point(0, 0)
            End If

            Dim Image_MI_UIA_1028_p1 As System.Drawing.Image = My.Resources.MI_1028_p1
            ' The page image fills the whole page, and every string below is drawn on top of it.
            C1PdfDocument1.DrawImage(Image_MI_UIA_1028_p1, C1PdfDocument1.PageRectangle)

            sFormat.LineAlignment = StringAlignment.Center
            sFormat.Alignment = StringAlignment.Near

            ' The box is 25 high and vertically centered, so text sits about halfway into the 25
            ' units below each scaled Y.
            O_Rectg = New RectangleF(x, y, 1000, 25)

            O_Rectg.Y = y + (TextBox1.Location.Y * nRatio1)
            ' X is set once here, so boxes 2–4 print in TextBox1's column at their own heights.
            O_Rectg.X = x + (TextBox1.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox1.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            O_Rectg.Y = y + (TextBox2.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox2.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            O_Rectg.Y = y + (TextBox3.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox3.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            O_Rectg.Y = y + (TextBox4.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox4.Text, titleFont, Brushes.Black, O_Rectg, sFormat)


            If CheckBox1.Checked = True Then
                ' A "v" mark is drawn for each checked box, 6 units above its scaled top, so it
                ' lines up with the printed check square.
                O_Rectg.Y = y + (CheckBox1.Location.Y * nRatio1) - 6
                O_Rectg.X = x + (CheckBox1.Location.X * nRatio)
                C1PdfDocument1.DrawString("v", titleFont, Brushes.Black, O_Rectg, sFormat)
            End If

            If CheckBox2.Checked = True Then
                O_Rectg.Y = y + (CheckBox2.Location.Y * nRatio1) - 6
                O_Rectg.X = x + (CheckBox2.Location.X * nRatio)
                C1PdfDocument1.DrawString("v", titleFont, Brushes.Black, O_Rectg, sFormat)
            End If


            If CheckBox3.Checked = True Then
                O_Rectg.Y = y + (CheckBox3.Location.Y * nRatio1) - 6
                O_Rectg.X = x + (CheckBox3.Location.X * nRatio)
                C1PdfDocument1.DrawString("v", titleFont, Brushes.Black, O_Rectg, sFormat)
            End If

            '=============================
            O_Rectg.Y = y + (TextBox8.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox8.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox8.Text, titleFont, Brushes.Black, O_Rectg, sFormat)


            O_Rectg.Y = y + (TextBox9.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox9.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox9.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            O_Rectg.Y = y + (TextBox5.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox5.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox5.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            O_Rectg.Y = y + (TextBox6.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox6.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox6.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            O_Rectg.Y = y + (TextBox7.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox7.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox7.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            O_Rectg.Y = y + (TextBox10.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox10.Location.X * nRatio)
            ' Boxes 10, 11 and 12 share TextBox10's height and differ only in X.
            C1PdfDocument1.DrawString(TextBox10.Text, titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.X = x + (TextBox11.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox11.Text, titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.X = x + (TextBox12.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox12.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            ' Grid rows are placed below TextBox29, one row height (19) apart. intColumnSpacing
            ' counts the printed rows even though its name says column.
            If C1FlexGrid1.Rows.Count > 0 Then

                Dim intColumnSpacing As Integer = 0
                Dim intRowSpacing As Integer = 1
                Dim intRowLineHeight As Integer = 19
                Dim intFirstPage As Integer = 0

                ' The loop starts at row 0, so every row of the grid's Rows collection is printed.
                For intRowIndex As Integer = intFirstPage To C1FlexGrid1.Rows.Count - 1

                    O_Rectg = New RectangleF(x, y, 1000, 25)
                    sFormat.LineAlignment = StringAlignment.Center
                    sFormat.Alignment = StringAlignment.Near

                    O_Rectg.Y = y + (TextBox29.Location.Y * nRatio1) + (intRowLineHeight * intColumnSpacing)
                    O_Rectg.X = x + (TextBox29.Location.X * nRatio) + 10
                    ' Columns 1–5 are left-aligned at offsets 10, 50, 80, 165 and 290 from
                    ' TextBox29's scaled X. Empty cells are skipped rather than printed.
                    If IsNothing(C1FlexGrid1.Item(intRowIndex, 1)) = False Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 1).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg.X = x + (TextBox29.Location.X * nRatio) + 50
                    If IsNothing(C1FlexGrid1.Item(intRowIndex, 2)) = False Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 2).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg.X = x + (TextBox29.Location.X * nRatio) + 80
                    If IsNothing(C1FlexGrid1.Item(intRowIndex, 3)) = False Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 3).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg.X = x + (TextBox29.Location.X * nRatio) + 165
                    If IsNothing(C1FlexGrid1.Item(intRowIndex, 4)) = False Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 4).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg.X = x + (TextBox29.Location.X * nRatio) + 290
                    If IsNothing(C1FlexGrid1.Item(intRowIndex, 5)) = False Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 5).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    ' Column 6 is right-aligned in an 85-wide box starting at +400, so its right
                    ' edge is at +485.
                    O_Rectg = New RectangleF(x, y, 85, 25)
                    sFormat.Alignment = StringAlignment.Far

                    O_Rectg.Y = y + (TextBox29.Location.Y * nRatio1) + (intRowLineHeight * intColumnSpacing)
                    O_Rectg.X = x + (TextBox29.Location.X * nRatio) + 400
                    ' Every ".00" is removed, so "1,250.00" prints as "1,250".
                    If IsNothing(C1FlexGrid1.Item(intRowIndex, 6)) = False Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 6).ToString.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)

                    ' Alignment was left as Far, but the next pass sets it back to Near before
                    ' drawing columns 1–5.
                    intColumnSpacing += 1
                Next
            End If


            Dim groupTotal As Decimal = Nothing
            '===========================================================================================
            TabControl1.SelectedIndex = 1
            ' Switches to the second tab before its scroll position is checked, then starts page 2
            ' for its image.
            C1PdfDocument1.NewPage()

            If C1PictureBox2.Bounds.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Drawing.Point(0, 0)
            End If

            Dim Image_MI_UIA_1028_p2 As System.Drawing.Image = My.Resources.MI_1028_p2
            C1PdfDocument1.DrawImage(Image_MI_UIA_1028_p2, C1PdfDocument1.PageRectangle)

            sFormat.LineAlignment = StringAlignment.Center
            sFormat.Alignment = StringAlignment.Near

            O_Rectg = New RectangleF(x, y, 1000, 25)

            O_Rectg.Y = y + (TextBox28.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox28.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox28.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            If C1FlexGrid2.Rows.Count > 0 Then

                Dim intColumnSpacing As Integer = 0
                Dim intRowSpacing As Integer = 1
                ' Page 2 rows are 18 units apart instead of 19, starting below TextBox30.
                Dim intRowLineHeight As Integer = 18
                Dim intFirstPage As Integer = 0

                For intRowIndex As Integer = intFirstPage To C1FlexGrid2.Rows.Count - 1

                    O_Rectg = New RectangleF(x, y, 1000, 25)
                    sFormat.LineAlignment = StringAlignment.Center
                    sFormat.Alignment = StringAlignment.Near

                    O_Rectg.Y = y + (TextBox30.Location.Y * nRatio1) + (intRowLineHeight * intColumnSpacing)
                    O_Rectg.X = x + (TextBox30.Location.X * nRatio) + 10
                    If IsNothing(C1FlexGrid2.Item(intRowIndex, 1)) = False Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(intRowIndex, 1).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg.X = x + (TextBox30.Location.X * nRatio) + 50
                    If IsNothing(C1FlexGrid2.Item(intRowIndex, 2)) = False Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(intRowIndex, 2).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg.X = x + (TextBox30.Location.X * nRatio) + 80
                    If IsNothing(C1FlexGrid2.Item(intRowIndex, 3)) = False Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(intRowIndex, 3).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg.X = x + (TextBox30.Location.X * nRatio) + 165
                    If IsNothing(C1FlexGrid2.Item(intRowIndex, 4)) = False Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(intRowIndex, 4).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg.X = x + (TextBox30.Location.X * nRatio) + 290
                    If IsNothing(C1FlexGrid2.Item(intRowIndex, 5)) = False Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(intRowIndex, 5).ToString, titleFont, Brushes.Black, O_Rectg, sFormat)

                    O_Rectg = New RectangleF(x, y, 85, 25)
                    sFormat.Alignment = StringAlignment.Far

                    O_Rectg.Y = y + (TextBox30.Location.Y * nRatio1) + (intRowLineHeight * intColumnSpacing)
                    O_Rectg.X = x + (TextBox30.Location.X * nRatio) + 400
                    If IsNothing(C1FlexGrid2.Item(intRowIndex, 6)) = False Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(intRowIndex, 6).ToString.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)

                    intColumnSpacing += 1
                Next
            End If


            ' The rectangle and alignment go back to the 1000-wide left-aligned settings, whether
            ' or not grid 2 had rows.
            O_Rectg = New RectangleF(x, y, 1000, 25)
            sFormat.Alignment = StringAlignment.Near
            ' Due date from TextBox27.
            O_Rectg.Y = y + (TextBox27.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox27.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox27.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            '=====================
            O_Rectg.Y = y + (TextBox13.Location.Y * nRatio1)
            ' Boxes 13, 14 and 15 share TextBox13's height.
            O_Rectg.X = x + (TextBox13.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox13.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            O_Rectg.X = x + (TextBox14.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox14.Text, titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.X = x + (TextBox15.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox15.Text, titleFont, Brushes.Black, O_Rectg, sFormat)

            ' Amounts are right-aligned in a 90-wide box, so they line up on their right edge.
            O_Rectg = New RectangleF(x, y, 90, 25)
            sFormat.Alignment = StringAlignment.Far

            ' X is taken from TextBox16 only, so boxes 17–26 print in the same column at their own
            ' heights.
            O_Rectg.Y = y + (TextBox16.Location.Y * nRatio1)
            O_Rectg.X = x + (TextBox16.Location.X * nRatio)
            C1PdfDocument1.DrawString(TextBox16.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox17.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox17.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox18.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox18.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox19.Location.Y * nRatio1)
            ' The rates carry three decimals, so only a whole rate loses its decimals: "2.000"
            ' prints as "2", while "0.500" is unchanged.
            C1PdfDocument1.DrawString(TextBox19.Text.Replace(".000", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox20.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox20.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox21.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox21.Text.Replace(".000", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox22.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox22.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox23.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox23.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox24.Location.Y * nRatio1)
            ' The text "XXXX" contains no ".00", so it prints as it is.
            C1PdfDocument1.DrawString(TextBox24.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox25.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox25.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)
            O_Rectg.Y = y + (TextBox26.Location.Y * nRatio1)
            C1PdfDocument1.DrawString(TextBox26.Text.Replace(".00", ""), titleFont, Brushes.Black, O_Rectg, sFormat)

            ' The PDF must be saved before the viewer process is started on that file.
            C1PdfDocument1.Save(strFileName)
            Call StartAndWaitProcess(strFileName)

        Catch ex As Exception
            ' Any failure while drawing, saving or opening is reported in a message box instead of
            ' being raised.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The file is deleted whether printing succeeded or failed. A successful print reaches
            ' this point only after StartAndWaitProcess returns.
            If File.Exists(strFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strFileName)
            End If
            ' Both fonts are disposed here after every attempt, successful or not.
            titleFont.Dispose()
            font.Dispose()

        End Try
    End Sub

#End Region
End Class
