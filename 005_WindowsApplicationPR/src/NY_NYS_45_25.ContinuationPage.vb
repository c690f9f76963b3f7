' Renders a continuation form into C1PdfDocument1 from the form's text boxes and the rows of
' C1FlexGrid, placing each value at its text box's on-screen position scaled by h_Factor and
' v_Factor. The first page gets a cover image chosen by year, the header, service details and the
' screen totals, then up to five grid rows. After every five rows it starts a new page with the
' cover and a shorter header, and the running sums restart. From the second page on, each page's
' own subtotals are drawn over the total boxes. MyRect and sFormat are reused by every draw, so
' each step depends on the X, Y, width and alignment the previous step left behind. The cover
' image is handed to m_PrintResources whether or not drawing succeeds.
Partial Class NY_NYS_45_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PrintPage_3()

        ' Both offsets stay 0, so every position is only the control's location times a factor.
        ' Changing either one shifts the whole layout on every page.
        Dim _Fr_PAge As Integer = 0
        Dim _To_PAge As Integer = 0
        ' Worked example: a text box at X = 400 lands at 400 × 0.725 = 290 on the page, and one at
        ' Y = 200 lands at 200 × 0.71 = 142.
        Dim h_Factor As Decimal = 0.725
        Dim v_Factor As Decimal = 0.71
        Dim MyRect As RectangleF
        Dim sFormat As StringFormat
        ' MyFont (11 point) is used for the header, the totals and the grid rows. MyFont2 (9
        ' point) is used for the physician and service detail fields.
        Dim MyFont As New Font("Arial", 11)
        Dim MyFont2 As New Font("Arial", 9)
        'Page Border Setting don't change
        MyRect = C1PdfDocument1.PageRectangle
        sFormat = New StringFormat()
        Dim ck_box_empty As Boolean
        ck_box_empty = CheckBox1.Checked
        ' The page number is printed where TextBox63 sits, instead of that box's text. It is
        ' incremented once per extra page.
        Dim PageCount As Integer = 1
        ' Each text rectangle is 25 units tall. Because LineAlignment is Center, the text is
        ' centred vertically in the band that starts at the scaled Y.
        Dim _PageHeight As Integer = 25
        ' Any exception is passed on to ActPrint_Click, which reports it and saves no partly
        ' drawn form.
        Dim cover As Image = Nothing
        Try

            Dim pLocation As Point = C1PictureBox3.Bounds.Location
            ' Controls in an auto-scrolling panel report locations shifted by the scroll.
            ' Scrolling back to the origin before any Location is read keeps the page positions
            ' independent of how far the user had scrolled.
            If pLocation.Y < 0 Then
                Panel3.AutoScrollPosition = New Point(0, 0)
            End If

            C1PdfDocument1.NewPage()
            ' Val gives 0 for text that is not a number. Every year other than 2026, including 0,
            ' uses the 25 cover.
            Dim _Year = Val(Utility.g_Year)
            If _Year = 2026 Then

                cover = My.Resources.NY_NYS_45_3_26
            Else
                cover = My.Resources.NY_NYS_45_3_25
            End If

            ' The cover is stretched over the whole page and drawn first, so all later text sits
            ' on top of it.
            C1PdfDocument1.DrawImage(cover, C1PdfDocument1.PageRectangle)

            'Detail Setting

            sFormat.LineAlignment = StringAlignment.Center
            sFormat.Alignment = StringAlignment.Near
            ' The 1000-unit width with Near alignment lets left-aligned header text run on without
            ' wrapping.
            MyRect = New RectangleF(_Fr_PAge, _To_PAge, 1000, _PageHeight)
            MyRect.Y = _To_PAge + (TextBox73.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox73.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox73.Text, MyFont, Brushes.Black, MyRect, sFormat)


            'Policy
            MyRect.Y = _To_PAge + (TextBox63.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox63.Location.X * h_Factor)
            ' The current page number is printed here, so page one reads 1.
            C1PdfDocument1.DrawString(PageCount.ToString, MyFont, Brushes.Black, MyRect, sFormat)



            ' Only X changes here, so TextBox64 is printed on TextBox63's line. The same reuse of
            ' Y places TextBox36 on TextBox35's line and TextBox37 and TextBox83 to TextBox85 on
            ' TextBox38's line.
            MyRect.X = _Fr_PAge + (TextBox64.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox64.Text, MyFont, Brushes.Black, MyRect, sFormat)

            'Insured Name'
            MyRect.Y = _To_PAge + (TextBox35.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox35.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox35.Text, MyFont, Brushes.Black, MyRect, sFormat)

            'Insured Address'
            MyRect.X = _Fr_PAge + (TextBox36.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox36.Text, MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.Y = _To_PAge + (TextBox38.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox38.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox38.Text, MyFont, Brushes.Black, MyRect, sFormat)

            'Agency Name'
            MyRect.X = _Fr_PAge + (TextBox37.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox37.Text, MyFont, Brushes.Black, MyRect, sFormat)

            'Agency license number'
            MyRect.X = _Fr_PAge + (TextBox83.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox83.Text, MyFont, Brushes.Black, MyRect, sFormat)

            'Producer's Name'
            MyRect.X = _Fr_PAge + (TextBox84.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox84.Text, MyFont, Brushes.Black, MyRect, sFormat)

            'Producer's license number'
            MyRect.X = _Fr_PAge + (TextBox85.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox85.Text, MyFont, Brushes.Black, MyRect, sFormat)

            'Physicans Ordered
            MyRect.Y = _To_PAge + (TextBox55.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox55.Location.X * h_Factor)
            ' The physician and service fields use the smaller font.
            C1PdfDocument1.DrawString(TextBox55.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox56.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox56.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox57.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox57.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            'Type of Service Requested'
            MyRect.Y = _To_PAge + (TextBox50.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox50.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox50.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox53.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox53.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox54.Location.X * h_Factor)
            ' Before drawing, the text has "POS12:00" removed and a space inserted into
            ' "12:00ANT".
            C1PdfDocument1.DrawString(TextBox54.Text.Replace("POS12:00", "").Replace("12:00ANT", "12:00 ANT"), MyFont2, Brushes.Black, MyRect, sFormat)

            MyRect.Y = _To_PAge + (TextBox51.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox51.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox51.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            MyRect.Y = _To_PAge + (TextBox52.Location.Y * v_Factor)
            ' X is kept from TextBox51, so TextBox52 is drawn directly below it.
            C1PdfDocument1.DrawString(TextBox52.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            MyRect.Y = _To_PAge + (TextBox58.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox58.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox58.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox59.Location.X * h_Factor)
            C1PdfDocument1.DrawString(TextBox59.Text, MyFont2, Brushes.Black, MyRect, sFormat)

            'Total amount'
            MyRect = New RectangleF(_Fr_PAge, _To_PAge, 70, _PageHeight)
            sFormat.Alignment = StringAlignment.Far

            MyRect.Y = _To_PAge + (TextBox34.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox34.Location.X * h_Factor)
            ' Double.Parse throws on empty or non-numeric text, which ends output before any later
            ' total or grid row is drawn.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox34.Text), 2).ToString.Replace("12:00รพ", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox61.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox61.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox62.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox62.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox75.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox75.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox76.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox76.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.Y = _To_PAge + (TextBox77.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox77.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox77.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox78.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox78.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox79.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox79.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.X = _Fr_PAge + (TextBox80.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox80.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)


            MyRect.X = _Fr_PAge + (TextBox81.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox81.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            MyRect.Y = _To_PAge + (TextBox82.Location.Y * v_Factor)
            MyRect.X = _Fr_PAge + (TextBox82.Location.X * h_Factor)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox82.Text), 2).ToString.Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)

            ' The sums are Decimal and hold only the rows of the current page. They are zeroed at
            ' each page break.
            Dim _HT_SUM As Decimal = 0
            Dim _RX_SUM As Decimal = 0
            Dim _FIT_SUM As Decimal = 0
            Dim _ASIST_SUM As Decimal = 0
            Dim _TRAVEL_SUM As Decimal = 0
            ' The page's subtotals are written into the same boxes as the screen totals on page one:
            ' at each page break and on the last continuation page.
            Dim drawSubtotals As Action = Sub()
                MyRect = New RectangleF(_Fr_PAge, _To_PAge, 70, _PageHeight)
                sFormat.Alignment = StringAlignment.Far

                MyRect.Y = _To_PAge + (TextBox34.Location.Y * v_Factor)
                MyRect.X = _Fr_PAge + (TextBox34.Location.X * h_Factor)
                C1PdfDocument1.DrawString(FormatNumber(_HT_SUM, 2), MyFont, Brushes.Black, MyRect, sFormat)

                MyRect.X = _Fr_PAge + (TextBox61.Location.X * h_Factor)
                C1PdfDocument1.DrawString(FormatNumber(_RX_SUM, 2), MyFont, Brushes.Black, MyRect, sFormat)

                MyRect.X = _Fr_PAge + (TextBox62.Location.X * h_Factor)
                C1PdfDocument1.DrawString(FormatNumber(_FIT_SUM, 2), MyFont, Brushes.Black, MyRect, sFormat)

                MyRect.X = _Fr_PAge + (TextBox75.Location.X * h_Factor)
                C1PdfDocument1.DrawString(FormatNumber(_ASIST_SUM, 2), MyFont, Brushes.Black, MyRect, sFormat)

                MyRect.X = _Fr_PAge + (TextBox76.Location.X * h_Factor)
                C1PdfDocument1.DrawString(FormatNumber(_TRAVEL_SUM, 2), MyFont, Brushes.Black, MyRect, sFormat)
            End Sub
            'Grid

            If C1FlexGrid.Rows.Count > 1 Then
                ' ii is the row slot on the current page (0 to 4), and _Height is the vertical
                ' step between slots.
                Dim ii = 0
                Dim jj = 1
                Dim _Height As Integer = 48

                For i = 1 To C1FlexGrid.Rows.Count - 1

                    ' With 12 data rows, rows 1 to 5 go on page one, 6 to 10 on page two and 11 to
                    ' 12 on page three.
                    If ii = 5 Then
                        ' Page one keeps the screen totals already drawn, so its rows' sums are
                        ' not printed and are discarded by the reset below.
                        If PageCount = 1 Then

                            C1PdfDocument1.NewPage()
                            PageCount = PageCount + 1
                            ' Continuation pages repeat only TextBox73, the page number and
                            ' TextBox64, not the insured, agency or service details.
                            C1PdfDocument1.DrawImage(cover, C1PdfDocument1.PageRectangle)

                            'Detail Setting

                            sFormat.LineAlignment = StringAlignment.Center
                            sFormat.Alignment = StringAlignment.Near
                            MyRect = New RectangleF(_Fr_PAge, _To_PAge, 1000, _PageHeight)
                            MyRect.Y = _To_PAge + (TextBox73.Location.Y * v_Factor)
                            MyRect.X = _Fr_PAge + (TextBox73.Location.X * h_Factor)
                            C1PdfDocument1.DrawString(TextBox73.Text, MyFont, Brushes.Black, MyRect, sFormat)

                            'Policy
                            MyRect = New RectangleF(_Fr_PAge, _To_PAge, 1000, _PageHeight)
                            MyRect.Y = _To_PAge + (TextBox63.Location.Y * v_Factor)
                            MyRect.X = _Fr_PAge + (TextBox63.Location.X * h_Factor)
                            C1PdfDocument1.DrawString(PageCount.ToString, MyFont, Brushes.Black, MyRect, sFormat)


                            MyRect.X = _Fr_PAge + (TextBox64.Location.X * h_Factor)
                            C1PdfDocument1.DrawString(TextBox64.Text, MyFont, Brushes.Black, MyRect, sFormat)


                        Else

                            ' Drawn before NewPage, or they would land on the next page.
                            drawSubtotals()

                            C1PdfDocument1.NewPage()
                            PageCount = PageCount + 1
                            C1PdfDocument1.DrawImage(cover, C1PdfDocument1.PageRectangle)

                            'Detail Setting

                            sFormat.LineAlignment = StringAlignment.Center
                            sFormat.Alignment = StringAlignment.Near
                            MyRect = New RectangleF(_Fr_PAge, _To_PAge, 1000, _PageHeight)
                            MyRect.Y = _To_PAge + (TextBox73.Location.Y * v_Factor)
                            MyRect.X = _Fr_PAge + (TextBox73.Location.X * h_Factor)
                            C1PdfDocument1.DrawString(TextBox73.Text, MyFont, Brushes.Black, MyRect, sFormat)

                            'Policy
                            MyRect = New RectangleF(_Fr_PAge, _To_PAge, 1000, _PageHeight)
                            MyRect.Y = _To_PAge + (TextBox63.Location.Y * v_Factor)
                            MyRect.X = _Fr_PAge + (TextBox63.Location.X * h_Factor)
                            C1PdfDocument1.DrawString(PageCount.ToString, MyFont, Brushes.Black, MyRect, sFormat)


                            MyRect.X = _Fr_PAge + (TextBox64.Location.X * h_Factor)
                            C1PdfDocument1.DrawString(TextBox64.Text, MyFont, Brushes.Black, MyRect, sFormat)

                        End If
                        ' The reset runs after either branch, so the next page's subtotals cover
                        ' only its own rows.
                        _HT_SUM = 0
                        _RX_SUM = 0
                        _FIT_SUM = 0
                        _ASIST_SUM = 0
                        _TRAVEL_SUM = 0
                        ii = 0

                    End If
                    ' Rectangle and alignment are reset for every row, because a page break or the
                    ' previous row's amounts leave them set for right-aligned 70-unit text.
                    MyRect = New RectangleF(_Fr_PAge, _To_PAge, 1000, _PageHeight)
                    sFormat.LineAlignment = StringAlignment.Center
                    sFormat.Alignment = StringAlignment.Near


                    ' The row's Y is the TextBox45 line plus 48 units per slot. Slot 3 is 144
                    ' units lower.
                    MyRect.Y = _To_PAge + (TextBox45.Location.Y * v_Factor) + (_Height * ii)
                    MyRect.X = _Fr_PAge + (TextBox45.Location.X * h_Factor)
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 1).ToString, MyFont, Brushes.Black, MyRect, sFormat)

                    MyRect.X = _Fr_PAge + (TextBox44.Location.X * h_Factor)
                    ' The text columns are upper-cased. Column 5 of the grid is not printed.
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 2).ToString.ToUpper, MyFont, Brushes.Black, MyRect, sFormat)

                    MyRect.X = _Fr_PAge + (TextBox42.Location.X * h_Factor)
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 3).ToString.ToUpper, MyFont, Brushes.Black, MyRect, sFormat)

                    MyRect.X = _Fr_PAge + (TextBox41.Location.X * h_Factor)
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 4).ToString.ToUpper, MyFont, Brushes.Black, MyRect, sFormat)

                    MyRect = New RectangleF(_Fr_PAge, _To_PAge, 70, _PageHeight)
                    sFormat.Alignment = StringAlignment.Far

                    MyRect.Y = _To_PAge + (TextBox43.Location.Y * v_Factor) + (_Height * ii)
                    ' Each grid amount uses the X of the matching total box, so row values sit in
                    ' the same columns as the totals.
                    MyRect.X = _Fr_PAge + (TextBox34.Location.X * h_Factor)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 6), 2).Replace("12:00รพ", ""), MyFont, Brushes.Black, MyRect, sFormat)
                    ' The cell value is converted implicitly when added. A cell that will not
                    ' convert throws, which ends output at this row.
                    _HT_SUM = _HT_SUM + C1FlexGrid(i, 6)

                    MyRect.X = _Fr_PAge + (TextBox61.Location.X * h_Factor)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 7), 2).Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)
                    _RX_SUM = _RX_SUM + C1FlexGrid(i, 7)

                    MyRect.X = _Fr_PAge + (TextBox62.Location.X * h_Factor)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 8), 2).Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)
                    _FIT_SUM = _FIT_SUM + C1FlexGrid(i, 8)

                    MyRect.X = _Fr_PAge + (TextBox75.Location.X * h_Factor)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 9), 2).Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)
                    _ASIST_SUM = _ASIST_SUM + C1FlexGrid(i, 9)

                    MyRect.X = _Fr_PAge + (TextBox76.Location.X * h_Factor)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 10), 2).Replace("12:00ANT", ""), MyFont, Brushes.Black, MyRect, sFormat)
                    _TRAVEL_SUM = _TRAVEL_SUM + C1FlexGrid(i, 10)


                    ii = ii + 1
                Next
                ' The last continuation page gets the subtotals of its own rows too.
                If PageCount > 1 Then
                    drawSubtotals()
                End If
            End If
        Finally
            ' This runs whether drawing succeeded or failed. If the failure came before a cover
            ' was chosen, the value added is Nothing.
            m_PrintResources.Add(cover)
        End Try


    End Sub

End Class
