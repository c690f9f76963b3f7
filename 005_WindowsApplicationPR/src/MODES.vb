' Fills a quarterly SUI report form for the state, year and quarter held in g_strState, g_Year and
' g_Quarter, then prints it to a PDF. On load, RetrieveInfomation loads the text boxes and has
' Retrieve_MODES_Infomation fill two grids. The values loaded are the state ID, company details,
' rates, monthly employee counts and quarter wage totals. PrintReport reads those controls back
' and draws their text over form images, placing each value at its control's on-screen position
' scaled into page units, so the designer layout doubles as the print layout. Rows of C1FlexGrid1
' go on the first page and rows of C1FlexGrid2 on continuation pages of 21 rows each; the PDF is
' saved, handed to StartAndWaitProcess and then deleted.
Imports System.IO
Friend Class MODES

    ''' <summary>
    ''' Closes the form without printing; the PDF from PrintReport is the only output this form
    ''' produces.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs once per opening, so every value shown and printed reflects the globals as they stood
    ''' at load; a later change to g_Year or g_Quarter needs the form reopened.
    ''' </summary>
    Private Sub MODES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()

    End Sub

    ''' <summary>
    ''' Some boxes are filled as copies of others (TextBox26 of TextBox1, TextBox25 of TextBox3,
    ''' TextBox31 of the year) because the continuation pages print their own set of header fields.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Dim strState As String = g_strState
        Dim ht As New Hashtable

            Dim strYear As String
            strYear = g_Year

            Dim datFrom As New DateTime(Val(strYear), 1, 1)
            Dim datTo As New DateTime(datFrom.Year, 12, 31)

            ' The SUI ID goes both to the first-page field and, through the next line, to the
            ' continuation-page field.
            TextBox1.Text = GetStateID(strState, PR_StateIDType._SUIID)
            TextBox26.Text = TextBox1.Text
            ' ht is filled by RetrieveCompanyInfomation and read below by integer key; a Hashtable
            ' returns Nothing for a missing key, which leaves that text box empty. Key 2 is not
            ' read here.
            RetrieveCompanyInfomation(ht)

            TextBox34.Text = ht(0)
            TextBox3.Text = ht(1)
            TextBox25.Text = TextBox3.Text
            TextBox4.Text = ht(3)
            TextBox5.Text = ht(4)
            ' Joins keys 5, 6 and 7 in the pattern "a, b c" as a single line.
            TextBox6.Text = ht(5) & ", " & ht(6) & " " & ht(7)

            TextBox2.Text = strYear
            TextBox31.Text = strYear

            ' Marks one of four quarter boxes on each page set; a g_Quarter outside 1 to 4 marks
            ' none, and the DateTime constructor below then throws because 3*q-2 is not a valid
            ' month.
            Select Case g_Quarter
                Case 1
                    TextBox21.Text = "X"
                    TextBox27.Text = "X"
                Case 2
                    TextBox22.Text = "X"
                    TextBox28.Text = "X"
                Case 3
                    TextBox23.Text = "X"
                    TextBox29.Text = "X"
                Case 4
                    TextBox24.Text = "X"
                    TextBox30.Text = "X"
            End Select

                '---Retrieve Information------------------

            Dim strQuater As String = g_Quarter
            ' Quarter start month is 3*q-2: q=1 gives 1, q=2 gives 4, q=3 gives 7, q=4 gives 10.
            Dim dtfrom As New DateTime(Val(strYear), 3 * Val(strQuater) - 2, 1)
            ' Quarter end is the 1st of the quarter's third month, plus one month, minus one day;
            ' for q=2 that is the 1st of month 6, then the 1st of month 7, then the 30th of month
            ' 6. For q=4 the month is 12, so AddMonths rolls into the next year before stepping
            ' back to the 31st of month 12.
            Dim dtto As DateTime = New DateTime(dtfrom.Year, dtfrom.Month + 2, 1).AddMonths(1).AddDays(-1)
                Dim dtto2 As DateTime = New DateTime(Val(strYear), 3 * Val(strQuater) - 2, 1).AddMonths(3)
                Dim dtnext As DateTime = New DateTime(dtfrom.Year, dtfrom.Month + 2, 25).AddMonths(1)
            ' suiRate is passed into the taxable-wages call and shown to 2 places in TextBox32;
            ' the contribution amount uses TaxRate instead.
            Dim suiRate As Decimal = GetStateSetupInfo(g_Year, strState, 2)
            ' TaxRate is rounded to 3 places here, and that rounded value, read back from
            ' TextBox33, is the rate in the contribution on TextBox10.
            Dim TaxRate As Decimal = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 3)
            ' Employees are counted month by month: the quarter's first month, its second, then
            ' its third ending at dtto. The first month ends one day before the 1st of the next
            ' month; for q=3 that is the 1st of month 8 minus a day, the 31st of month 7.
            Dim dtmonth3 As Date = dtfrom
            Dim dtmonth3to As DateTime = New DateTime(dtfrom.Year, dtfrom.Month + 1, 1).AddDays(-1)
            TextBox16.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtmonth3, dtmonth3to, strState, 0)

            ' Second month runs from the 1st of start+1 to one day before the 1st of start+2;
            ' start is at most 10, so Month+2 never exceeds 12.
            dtmonth3 = New DateTime(dtfrom.Year, dtfrom.Month + 1, 1)
            dtmonth3to = New DateTime(dtfrom.Year, dtfrom.Month + 2, 1).AddDays(-1)
            TextBox17.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtmonth3, dtmonth3to, strState, 0)

            ' Third month ends at the quarter end already computed in dtto.
            dtmonth3 = New DateTime(dtfrom.Year, dtfrom.Month + 2, 1)
            dtmonth3to = dtto
            TextBox18.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtmonth3, dtmonth3to, strState, 0)
            ' Total wages and taxable wages both span the whole quarter, dtfrom to dtto.
            TextBox7.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dtfrom, dtto, strState), 2)
            TextBox9.Text = FormatNumber(GetStateTaxableWagesForSUI(dtfrom, dtto, strState, suiRate, Nothing), 2)
            TextBox32.Text = FormatNumber(suiRate, 2)
            TextBox33.Text = FormatNumber(TaxRate, 3)
            ' Total minus taxable wages is computed from the formatted text rather than the raw
            ' decimals, so it matches what is shown to 2 places: 50,000.00 - 30,000.00 =
            ' 20,000.00. Decimal.Parse accepts the thousands separators that FormatNumber writes
            ' under the current culture.
            TextBox8.Text = FormatNumber(Decimal.Parse(TextBox7.Text) - Decimal.Parse(TextBox9.Text), 2)
            ' Contribution is taxable wages times a percentage rate over 100: 30,000.00 * 2.700 /
            ' 100 = 810.00.
            TextBox10.Text = FormatNumber((Decimal.Parse(TextBox9.Text) * Decimal.Parse(TextBox33.Text)) / 100, 2)
            ' TextBox11 to TextBox14 are left empty, and PrintReport skips empty amount boxes, so
            ' these print blank while TextBox15 repeats TextBox10.
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""
            TextBox15.Text = TextBox10.Text

        Dim total As Decimal = 0
        Dim totaloftotal As Decimal = 0
        ' Fills C1FlexGrid1 and C1FlexGrid2 for the same quarter range; whatever total and
        ' totaloftotal hold after the call is shown in TextBox35 and TextBox36. PrintReport prints
        ' TextBox35 under the first grid but sums the second grid itself, page by page.
        Call Retrieve_MODES_Infomation(C1FlexGrid1, C1FlexGrid2, total, totaloftotal, dtfrom, dtto)
        TextBox35.Text = FormatNumber(total, 2)
        TextBox36.Text = FormatNumber(totaloftotal, 2)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    ''' <summary>
    ''' Draws each value at its control's Location, scaled by lngLCT horizontally and lngT
    ''' vertically and offset by Lstart and Tstart (both 0). Moving a control on the form therefore
    ''' moves its value on the page.
    ''' </summary>
    Private Sub PrintReport()

        Dim Innerfont As New Drawing.Font("Tahoma", 11)
        Dim Innerfont2 As New Drawing.Font("Tahoma", 9)

        ' g_strDatabasePath is joined with no separator, so it must end with one for the file to
        ' land in the company's folder.
        Dim strPDFReportPath As String = g_strDatabasePath & g_strMyCompanyID & "\" & "MODES.pdf"
        Dim c1Len As Integer

        Dim Lstart As Integer = 0
        Dim Tstart As Integer = 0
        ' Scale from form pixels to page units; a control at X=400, Y=200 prints at 290, 142.
        Dim lngLCT As Single = 0.725
        Dim lngT As Single = 0.71


        ' Moving focus to the picture box takes it off any text box being edited, which in
        ' WinForms raises that box's validation events before its text is read.
        TabControl1.SelectedIndex = 0
        C1PictureBox1.Focus()
        ' Removes pages left from an earlier print so each click starts a fresh document.
        C1PdfDocument1.Clear()
        Dim MyImage As Drawing.Image
        Dim i As Integer


        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim PgeStr As New StringFormat

        Try
            MyImage = My.Resources.MODES_4
            i = 0
            ' Total page count is one IT-941 page plus one page per 21 rows of C1FlexGrid2. 42
            ' rows give 42/21+1 = 3, and 43 rows give Int(43/21)+2 = 4. It is 1 when
            ' C1FlexGrid2 has no rows. The 21 must match the page-break test in the row
            ' loop.
            i = IIf(C1FlexGrid2.Rows.Count Mod 21 = 0, C1FlexGrid2.Rows.Count / 21 + 1, Int(C1FlexGrid2.Rows.Count / 21) + 2)
            ' The first page's background is the form image stretched over the whole page
            ' rectangle; all text is drawn on top of it.
            C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
            PgeStr.LineAlignment = StringAlignment.Center
            PgeStr.Alignment = StringAlignment.Near

            ' Left-aligned fields use a 1000-wide, 25-high box with vertical centering, so text
            ' sits around Y + 12.5 and does not wrap.
            rect = New RectangleF(Lstart, Tstart, 1000, 25)
            rect.Y = Tstart + (TextBox1.Location.Y * lngT) 'reset rec
            rect.X = Lstart + (TextBox1.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox1.Text, Innerfont, Brushes.Black, rect, PgeStr)

            ' Only X changes, so TextBox2 prints on TextBox1's line whatever its own vertical
            ' position on the form; the same sharing holds for TextBox22 to TextBox24, TextBox17,
            ' TextBox18 and TextBox20.
            rect.X = Lstart + (TextBox2.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox2.Text, Innerfont, Brushes.Black, rect, PgeStr)


            rect.Y = Tstart + (TextBox21.Location.Y * lngT) 'reset rec
            rect.X = Lstart + (TextBox21.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox21.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox22.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox22.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox23.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox23.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox24.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox24.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox3.Location.X * lngLCT)
            rect.Y = Tstart + (TextBox3.Location.Y * lngT)
            C1PdfDocument1.DrawString(TextBox3.Text, Innerfont, Brushes.Black, rect, PgeStr)

            ' TextBox4 to TextBox6 keep TextBox3's X and change only Y, printing as a stacked
            ' block.
            rect.Y = Tstart + (TextBox4.Location.Y * lngT)
            C1PdfDocument1.DrawString(TextBox4.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.Y = Tstart + (TextBox5.Location.Y * lngT)
            C1PdfDocument1.DrawString(TextBox5.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.Y = Tstart + (TextBox6.Location.Y * lngT)
            C1PdfDocument1.DrawString(TextBox6.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.Y = Tstart + (TextBox34.Location.Y * lngT)
            rect.X = Lstart + (TextBox34.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox34.Text, Innerfont, Brushes.Black, rect, PgeStr)


            ' A checked box prints "X" at the box's scaled position; an unchecked one prints
            ' nothing.
            If CheckBox1.Checked Then
                rect.Y = Tstart + (CheckBox1.Location.Y * lngT)
                rect.X = Lstart + (CheckBox1.Location.X * lngLCT)
                C1PdfDocument1.DrawString("X", Innerfont, Brushes.Black, rect, PgeStr)
            End If
            If CheckBox2.Checked Then
                rect.Y = Tstart + (CheckBox2.Location.Y * lngT)
                rect.X = Lstart + (CheckBox2.Location.X * lngLCT)
                C1PdfDocument1.DrawString("X", Innerfont, Brushes.Black, rect, PgeStr)
            End If
            If CheckBox3.Checked Then
                rect.Y = Tstart + (CheckBox3.Location.Y * lngT)
                rect.X = Lstart + (CheckBox3.Location.X * lngLCT)
                C1PdfDocument1.DrawString("X", Innerfont, Brushes.Black, rect, PgeStr)
            End If

            rect.X = Lstart + (TextBox16.Location.X * lngLCT)
            rect.Y = Tstart + (TextBox16.Location.Y * lngT)
            C1PdfDocument1.DrawString(TextBox16.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox17.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox17.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox18.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox18.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox19.Location.X * lngLCT)
            rect.Y = Tstart + (TextBox19.Location.Y * lngT)
            C1PdfDocument1.DrawString(TextBox19.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox20.Location.X * lngLCT)
            C1PdfDocument1.DrawString(TextBox20.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox39.Location.X * lngLCT)
            rect.Y = Tstart + (TextBox39.Location.Y * lngT)
            C1PdfDocument1.DrawString(TextBox39.Text, Innerfont, Brushes.Black, rect, PgeStr)

            rect.X = Lstart + (TextBox40.Location.X * lngLCT)
            ' Prints the page count i, not TextBox40's text, at TextBox40's X on TextBox39's line.
            C1PdfDocument1.DrawString(i.ToString, Innerfont, Brushes.Black, rect, PgeStr)

            'TEXTBOX-----------------------------------------------------------------
            rect = New RectangleF(Lstart, Tstart, 85, 25)
            ' Amounts are right-aligned in an 85-wide box, so their right edge sits at X + 85 and
            ' digits line up; all nine use TextBox7's X.
            PgeStr.Alignment = StringAlignment.Far
            rect.X = Lstart + (TextBox7.Location.X * lngLCT)
            rect.Y = Tstart + (TextBox7.Location.Y * lngT)
            ' Each amount is parsed and reformatted to 2 places with any "$" removed; an empty box
            ' prints nothing, and text that does not parse throws into the Catch, so no PDF is
            ' shown.
            If TextBox7.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            rect.Y = Tstart + (TextBox8.Location.Y * lngT)
            If TextBox8.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            rect.Y = Tstart + (TextBox9.Location.Y * lngT)
            If TextBox9.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            rect.Y = Tstart + (TextBox10.Location.Y * lngT)
            If TextBox10.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            rect.Y = Tstart + (TextBox11.Location.Y * lngT)
            If TextBox11.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            rect.Y = Tstart + (TextBox12.Location.Y * lngT)
            If TextBox12.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            rect.Y = Tstart + (TextBox13.Location.Y * lngT)
            If TextBox13.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            rect.Y = Tstart + (TextBox14.Location.Y * lngT)
            If TextBox14.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            rect.Y = Tstart + (TextBox15.Location.Y * lngT)
            If TextBox15.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)

            ' C1FlexGrid1 rows all print on the first page, 20 units apart from TextBox38's line,
            ' with no page break; row 3 lands at TextBox38's scaled Y plus 60.
            If C1FlexGrid1.Rows.Count > 0 Then
                c1Len = 0
                Dim r As Integer = 1
                Dim interline As Integer = 20
                For row As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                    rect = New RectangleF(Lstart, Tstart, 1000, 25)
                    ' PgeStr is shared and left at Far by the previous row's amount column, so
                    ' each row resets it to Near before its text columns.
                    PgeStr.LineAlignment = StringAlignment.Center
                    PgeStr.Alignment = StringAlignment.Near
                    rect.Y = Tstart + (TextBox38.Location.Y * lngT) + (interline * c1Len)
                    rect.X = Lstart + (TextBox38.Location.X * lngLCT) + 5
                    ' Columns 1 to 4 print left-aligned at offsets 5, 90, 190 and 220; column 0 is
                    ' not printed, and empty cells are skipped.
                    If Not IsNothing(C1FlexGrid1.Item(row, 1)) Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(row, 1).ToString, Innerfont, Brushes.Black, rect, PgeStr)
                    rect.X = Lstart + (TextBox38.Location.X * lngLCT) + 90
                    If Not IsNothing(C1FlexGrid1.Item(row, 2)) Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(row, 2).ToString, Innerfont, Brushes.Black, rect, PgeStr)
                    rect.X = Lstart + (TextBox38.Location.X * lngLCT) + 190
                    If Not IsNothing(C1FlexGrid1.Item(row, 3)) Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(row, 3).ToString, Innerfont, Brushes.Black, rect, PgeStr)
                    rect.X = Lstart + (TextBox38.Location.X * lngLCT) + 220
                    If Not IsNothing(C1FlexGrid1.Item(row, 4)) Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(row, 4).ToString, Innerfont, Brushes.Black, rect, PgeStr)

                    ' Column 5 switches to an 85-wide right-aligned box at offset 290, matching
                    ' the total printed under it.
                    rect = New RectangleF(Lstart, Tstart, 85, 25)
                    PgeStr.Alignment = StringAlignment.Far
                    rect.Y = Tstart + (TextBox38.Location.Y * lngT) + (interline * c1Len)
                    rect.X = Lstart + (TextBox38.Location.X * lngLCT) + 290

                    If Not IsNothing(C1FlexGrid1.Item(row, 5)) Then C1PdfDocument1.DrawString(C1FlexGrid1.Item(row, 5).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)

                    c1Len += 1
                Next
                ' The grid total from TextBox35 goes on TextBox35's line in the same right-aligned
                ' column as the row amounts.
                rect.Y = Tstart + (TextBox35.Location.Y * lngT)
                rect.X = Lstart + (TextBox38.Location.X * lngLCT) + 290
                If TextBox35.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox35.Text), 2).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)
            End If
            ' Continuation pages begin at page 2 and exist only when C1FlexGrid2 has rows.
            If C1FlexGrid2.Rows.Count > 0 Then
                TabControl1.SelectedIndex = 1
                Dim c1Len2, r2 As Integer
                r2 = 1
                c1Len2 = 0
                Dim interline2 As Integer = 18
                Dim page As Integer = 2
                Dim total2 As Decimal = 0
                C1PdfDocument1.NewPage()
                ' Same scale as the first page; changing these alters continuation pages only.
                lngLCT = 0.725
                lngT = 0.71
                ' MyImage now holds the continuation image, and the page breaks below redraw it on
                ' each new page.
                MyImage = My.Resources.MODES_10B
                C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
                PgeStr.LineAlignment = StringAlignment.Center
                PgeStr.Alignment = StringAlignment.Near
                rect = New RectangleF(Lstart, Tstart, 1000, 25)

                rect.X = Lstart + (TextBox25.Location.X * lngLCT)
                rect.Y = Tstart + (TextBox25.Location.Y * lngT)
                C1PdfDocument1.DrawString(TextBox25.Text, Innerfont, Brushes.Black, rect, PgeStr)

                rect.X = Lstart + (TextBox26.Location.X * lngLCT)
                rect.Y = Tstart + (TextBox26.Location.Y * lngT)
                C1PdfDocument1.DrawString(TextBox26.Text, Innerfont, Brushes.Black, rect, PgeStr)

                rect.X = Lstart + (TextBox27.Location.X * lngLCT)
                rect.Y = Tstart + (TextBox27.Location.Y * lngT)
                C1PdfDocument1.DrawString(TextBox27.Text, Innerfont, Brushes.Black, rect, PgeStr)

                rect.X = Lstart + (TextBox28.Location.X * lngLCT)
                C1PdfDocument1.DrawString(TextBox28.Text, Innerfont, Brushes.Black, rect, PgeStr)

                rect.X = Lstart + (TextBox29.Location.X * lngLCT)
                C1PdfDocument1.DrawString(TextBox29.Text, Innerfont, Brushes.Black, rect, PgeStr)

                rect.X = Lstart + (TextBox30.Location.X * lngLCT)
                C1PdfDocument1.DrawString(TextBox30.Text, Innerfont, Brushes.Black, rect, PgeStr)


                rect.Y = Tstart + (TextBox31.Location.Y * lngT)
                rect.X = Lstart + (TextBox31.Location.X * lngLCT)
                C1PdfDocument1.DrawString(TextBox31.Text, Innerfont, Brushes.Black, rect, PgeStr)

                rect.X = Lstart + (TextBox41.Location.X * lngLCT)
                rect.Y = Tstart + (TextBox41.Location.Y * lngT)
                ' Each continuation page shows its own number and the total count i.
                C1PdfDocument1.DrawString(page.ToString, Innerfont, Brushes.Black, rect, PgeStr)

                rect.X = Lstart + (TextBox42.Location.X * lngLCT)
                C1PdfDocument1.DrawString(i.ToString, Innerfont, Brushes.Black, rect, PgeStr)
                For row2 As Integer = 0 To C1FlexGrid2.Rows.Count - 1

                    ' Reaching 21 rows closes the page before the next row: its subtotal is drawn
                    ' on TextBox36's line, the subtotal and row counter reset, page advances, and
                    ' the header is redrawn. With 45 rows, rows 0 to 20 go on page 2, 21 to 41 on
                    ' page 3 and 42 to 44 on page 4.
                    If c1Len2 = 21 Then
                        rect.Y = Tstart + (TextBox36.Location.Y * lngT)
                        rect.X = Lstart + (TextBox37.Location.X * lngLCT) + 300
                        If TextBox35.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(total2, 2), Innerfont, Brushes.Black, rect, PgeStr)
                        total2 = 0
                        c1Len2 = 0
                        page += 1
                        C1PdfDocument1.NewPage()
                        C1PdfDocument1.DrawImage(MyImage, C1PdfDocument1.PageRectangle)
                        PgeStr.LineAlignment = StringAlignment.Center
                        PgeStr.Alignment = StringAlignment.Near
                        rect = New RectangleF(Lstart, Tstart, 1000, 25)

                        rect.X = Lstart + (TextBox25.Location.X * lngLCT)
                        rect.Y = Tstart + (TextBox25.Location.Y * lngT)
                        C1PdfDocument1.DrawString(TextBox25.Text, Innerfont, Brushes.Black, rect, PgeStr)

                        rect.X = Lstart + (TextBox26.Location.X * lngLCT)
                        rect.Y = Tstart + (TextBox26.Location.Y * lngT)
                        C1PdfDocument1.DrawString(TextBox26.Text, Innerfont, Brushes.Black, rect, PgeStr)

                        rect.X = Lstart + (TextBox27.Location.X * lngLCT)
                        rect.Y = Tstart + (TextBox27.Location.Y * lngT)
                        C1PdfDocument1.DrawString(TextBox27.Text, Innerfont, Brushes.Black, rect, PgeStr)

                        rect.X = Lstart + (TextBox28.Location.X * lngLCT)
                        C1PdfDocument1.DrawString(TextBox28.Text, Innerfont, Brushes.Black, rect, PgeStr)

                        rect.X = Lstart + (TextBox29.Location.X * lngLCT)
                        C1PdfDocument1.DrawString(TextBox29.Text, Innerfont, Brushes.Black, rect, PgeStr)

                        rect.X = Lstart + (TextBox30.Location.X * lngLCT)
                        C1PdfDocument1.DrawString(TextBox30.Text, Innerfont, Brushes.Black, rect, PgeStr)


                        rect.Y = Tstart + (TextBox31.Location.Y * lngT)
                        rect.X = Lstart + (TextBox31.Location.X * lngLCT)
                        C1PdfDocument1.DrawString(TextBox31.Text, Innerfont, Brushes.Black, rect, PgeStr)

                        rect.X = Lstart + (TextBox41.Location.X * lngLCT)
                        rect.Y = Tstart + (TextBox41.Location.Y * lngT)
                        C1PdfDocument1.DrawString(page.ToString, Innerfont, Brushes.Black, rect, PgeStr)

                        rect.X = Lstart + (TextBox42.Location.X * lngLCT)
                        C1PdfDocument1.DrawString(i.ToString, Innerfont, Brushes.Black, rect, PgeStr)

                    End If
                    rect = New RectangleF(Lstart, Tstart, 1000, 25)
                    PgeStr.LineAlignment = StringAlignment.Center
                    PgeStr.Alignment = StringAlignment.Near
                    ' Row Y steps 18 units from TextBox37's line and restarts at the top after
                    ' each break.
                    rect.Y = Tstart + (TextBox37.Location.Y * lngT) + (interline2 * c1Len2)
                    rect.X = Lstart + (TextBox37.Location.X * lngLCT) + 5

                    If Not IsNothing(C1FlexGrid2.Item(row2, 1)) Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(row2, 1).ToString, Innerfont, Brushes.Black, rect, PgeStr)

                    rect.X = Lstart + (TextBox37.Location.X * lngLCT) + 90

                    If Not IsNothing(C1FlexGrid2.Item(row2, 2)) Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(row2, 2).ToString, Innerfont, Brushes.Black, rect, PgeStr)

                    rect.X = Lstart + (TextBox37.Location.X * lngLCT) + 180
                    If Not IsNothing(C1FlexGrid2.Item(row2, 3)) Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(row2, 3).ToString, Innerfont, Brushes.Black, rect, PgeStr)

                    rect.X = Lstart + (TextBox37.Location.X * lngLCT) + 200
                    If Not IsNothing(C1FlexGrid2.Item(row2, 4)) Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(row2, 4).ToString, Innerfont, Brushes.Black, rect, PgeStr)

                    rect = New RectangleF(Lstart, Tstart, 85, 25)
                    PgeStr.Alignment = StringAlignment.Far
                    rect.Y = Tstart + (TextBox37.Location.Y * lngT) + (interline2 * c1Len2)
                    rect.X = Lstart + (TextBox37.Location.X * lngLCT) + 300

                If Not IsNothing(C1FlexGrid2.Item(row2, 5)) Then C1PdfDocument1.DrawString(C1FlexGrid2.Item(row2, 5).ToString.Replace("$", ""), Innerfont, Brushes.Black, rect, PgeStr)

                ' Column 5 of each row on the current page feeds that page's subtotal; the cell's
                ' Object value is converted to Decimal by late binding.
                total2 += C1FlexGrid2.Item(row2, 5)

                    c1Len2 += 1
                Next
                ' The last page's subtotal is drawn after the loop, because the break test only
                ' fires when another row follows.
                rect.Y = Tstart + (TextBox36.Location.Y * lngT)
                rect.X = Lstart + (TextBox37.Location.X * lngLCT) + 300
            If TextBox35.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(total2, 2), Innerfont, Brushes.Black, rect, PgeStr)

        End If
            ' Saves and opens the PDF through StartAndWaitProcess; the Finally deletes the file
            ' once that call returns.
            C1PdfDocument1.Save(strPDFReportPath)
            StartAndWaitProcess(strPDFReportPath)
        Catch ex As Exception
            ' Any error in drawing, parsing or saving ends the print with this message; nothing is
            ' retried.
            MsgBox("Error in creating PDF - could possibly be damage in Adobe installation." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)

        Finally
            ' Runs after success and failure alike, so the PDF does not stay on disk after this
            ' method.
            If File.Exists(strPDFReportPath) Then My.Computer.FileSystem.DeleteFile(strPDFReportPath)
        End Try

    End Sub

End Class
