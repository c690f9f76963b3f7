' Turns the two-page form on screen into a PDF and opens it. Each page is drawn as a full-page
' background image, and each control's text is then drawn where that control sits on the form,
' scaled into PDF units. Page 1 holds the header fields, the check marks and the amounts, then one
' row per grid line plus the column totals. Page 2 holds the remaining fields in a smaller font.
' Because rectF and fmt are reused and changed throughout, each draw depends on the X, Y, width
' and alignment left by the steps before it. The PDF is written to the company folder, opened
' through StartAndWaitProcess and deleted in Finally.
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Data.SqlServerCe
Imports C1.C1Pdf

Partial Class NY_NYS_45_19
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Builds the PDF and opens it. Clear resets C1PdfDocument1, so pages from an earlier click are
    ''' not carried over. Any exception, such as Double.Parse failing on a blank required amount,
    ''' stops drawing, skips Save, and shows a message box. The Finally block still deletes the file
    ''' and disposes the fonts and images.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click


        ' Page 1 fields use the 11-point font; most page 2 fields use the 9-point fontFooter. Both
        ' are disposed in Finally, so neither may be kept past this method.
        Dim objFontDefault As New Font(Constants.FontNamePRD, 11)
        Dim fontFooter As New Font(Constants.FontNamePRD, 9)
        C1PdfDocument1.Clear()
        Dim strPDFPath As String
        Dim iYCoord As Integer
        Dim iXCoord As Integer
        Dim decMM_X As Decimal
        Dim decMM_Y As Decimal
        Dim rectF As RectangleF
        Dim fmt As StringFormat
        Dim blnCopyDTL As Boolean
        Dim intPageCtr As Integer = 2
        ' The PDF goes under the global database path in a subfolder named after the company ID.
        ' The name ends with EWENT, so each value of EWENT gets its own file.
        Dim strPDFFolder As String = g_strDatabasePath + g_strMyCompanyID + "\"
        strPDFPath = strPDFFolder + "NY_NYS_45_19_" + EWENT + ".pdf"
        iYCoord = 0
        iXCoord = 0

        ' Scale factors that turn a control's form Location into a PDF coordinate. For example, a
        ' control at X=400, Y=100 is drawn at 400*0.725 = 290 and 100*0.714 = 71.4.
        decMM_X = 725 / 1000 '9.767 / 25.4
        decMM_Y = 714 / 1000 '7.14 / 25.4

        rectF = C1PdfDocument1.PageRectangle
        fmt = New StringFormat

        blnCopyDTL = CheckBox1.Checked
        Dim img1 As System.Drawing.Image = Nothing
        Dim img2 As System.Drawing.Image = Nothing
        Try
            C1PictureBox1.Focus()

            img1 = My.Resources.NY_NYS_45_1_19
            ' The background must be drawn before any text, because anything drawn earlier would
            ' be covered by the image. It is stretched over the whole PageRectangle, so the scaled
            ' positions line up with the printed form only if the image matches the form layout.
            C1PdfDocument1.DrawImage(img1, C1PdfDocument1.PageRectangle)

            ' With Center line alignment, text is centred vertically in the 25-unit-high box. The
            ' middle of each line therefore sits 12.5 units below the scaled control Y.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            ' A wide, 1000-unit, left-aligned box lets free text start at the control's X without
            ' being cut off. Later boxes reuse this width until rectF is replaced.
            rectF = New RectangleF(iXCoord, iYCoord, 1000, 25)
            rectF.Y = iYCoord + (TextBox1.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox1.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox1.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox2.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox2.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox2.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox3.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox3.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox3.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox4.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox4.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox4.Text, objFontDefault, Brushes.Black, rectF, fmt)

            ' Only X changes here, so TextBox5 through TextBox8 are drawn on TextBox4's line.
            ' Moving TextBox4 vertically moves all four fields.
            rectF.X = iXCoord + (TextBox5.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox5.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox6.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox6.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox7.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox7.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox8.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox8.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox9.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox9.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox9.Text, objFontDefault, Brushes.Black, rectF, fmt)

            ' TextBox10 and TextBox11 likewise share TextBox9's Y.
            rectF.X = iXCoord + (TextBox10.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox10.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox11.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox11.Text, objFontDefault, Brushes.Black, rectF, fmt)

            ' Each checked box prints an "X" at the position of a paired text box, not of the
            ' checkbox itself. Moving the paired text box moves the mark.
            If CheckBox1.Checked = True Then
                rectF.Y = iYCoord + (TextBox46.Location.Y * decMM_Y)
                rectF.X = iXCoord + (TextBox46.Location.X * decMM_X)
                C1PdfDocument1.DrawString("X", objFontDefault, Brushes.Black, rectF, fmt)
            End If
            If CheckBox2.Checked = True Then
                rectF.Y = iYCoord + (TextBox47.Location.Y * decMM_Y)
                rectF.X = iXCoord + (TextBox47.Location.X * decMM_X)
                C1PdfDocument1.DrawString("X", objFontDefault, Brushes.Black, rectF, fmt)
            End If
            If CheckBox3.Checked = True Then
                rectF.Y = iYCoord + (TextBox40.Location.Y * decMM_Y)
                rectF.X = iXCoord + (TextBox40.Location.X * decMM_X)
                C1PdfDocument1.DrawString("X", objFontDefault, Brushes.Black, rectF, fmt)
            End If
            If CheckBox4.Checked = True Then
                rectF.Y = iYCoord + (TextBox31.Location.Y * decMM_Y)
                rectF.X = iXCoord + (TextBox31.Location.X * decMM_X)
                C1PdfDocument1.DrawString("X", objFontDefault, Brushes.Black, rectF, fmt)
            End If
            If CheckBox5.Checked = True Then
                rectF.Y = iYCoord + (TextBox48.Location.Y * decMM_Y)
                rectF.X = iXCoord + (TextBox48.Location.X * decMM_X)
                C1PdfDocument1.DrawString("X", objFontDefault, Brushes.Black, rectF, fmt)
            End If
            If CheckBox6.Checked = True Then
                rectF.Y = iYCoord + (TextBox49.Location.Y * decMM_Y)
                rectF.X = iXCoord + (TextBox49.Location.X * decMM_X)
                C1PdfDocument1.DrawString("X", objFontDefault, Brushes.Black, rectF, fmt)
            End If


            rectF.Y = iYCoord + (TextBox32.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox32.Location.X * decMM_X)
            ' Hyphens are removed before printing, so "12-34" prints as "12".
            C1PdfDocument1.DrawString(TextBox32.Text.Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            ' Amounts are right-aligned in a fixed-width box that starts at the field's X. With
            ' width 115, the right edge of the number sits at X + 115.
            rectF = New RectangleF(iXCoord, iYCoord, 115, 25)
            fmt.Alignment = StringAlignment.Far

            rectF.Y = iYCoord + (TextBox12.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox12.Location.X * decMM_X)
            ' FormatNumber with 0 decimals rounds and adds group separators, for example 1234.6
            ' becomes "1,235". Any "." is then removed from the result. A blank or non-numeric
            ' TextBox12 makes Double.Parse throw, which aborts the print.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 0).ToString().Replace(".", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox13.Location.Y * decMM_Y)
            ' Only Y is set, so TextBox13 and TextBox14 right-align in TextBox12's column.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 0).ToString().Replace(".", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox14.Location.Y * decMM_Y)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 0).ToString().Replace(".", ""), objFontDefault, Brushes.Black, rectF, fmt)

            ' The wider 127 box moves this column's right edge to X + 127. TextBox15 through
            ' TextBox21 share TextBox15's X.
            rectF = New RectangleF(iXCoord, iYCoord, 127, 25)
            fmt.Alignment = StringAlignment.Far

            rectF.Y = iYCoord + (TextBox15.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox15.Location.X * decMM_X)
            ' Two decimals are kept. Removing "-" drops the sign, so -12.5 prints as "12.50".
            ' Removing "$" strips any currency sign from the formatted text.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox16.Location.Y * decMM_Y)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox17.Location.Y * decMM_Y)
            ' Y is updated even when TextBox17 is blank; only the draw is skipped. Later steps
            ' then start from this Y, which has no effect here because each later field sets its
            ' own Y.
            If TextBox17.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox18.Location.Y * decMM_Y)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox18.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox19.Location.Y * decMM_Y)
            If TextBox19.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox19.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            ' Optional lines are skipped when blank. The other amounts above must always hold a
            ' number or the whole print aborts.
            If TextBox20.Text.Length > 0 Then
                rectF.Y = iYCoord + (TextBox20.Location.Y * decMM_Y)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox20.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
            End If

            If TextBox21.Text.Length > 0 Then
                rectF.Y = iYCoord + (TextBox21.Location.Y * decMM_Y)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox21.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
            End If

            ' A third amount column, 125 wide, anchored on TextBox22's X. It applies the same
            ' rule: TextBox26, 29, 30 and 33 may be blank, and the others must parse.
            rectF = New RectangleF(iXCoord, iYCoord, 125, 25)
            fmt.Alignment = StringAlignment.Far
            rectF.Y = iYCoord + (TextBox22.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox22.Location.X * decMM_X)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox22.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox23.Location.Y * decMM_Y)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox23.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox24.Location.Y * decMM_Y)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox24.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox25.Location.Y * decMM_Y)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox25.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox26.Location.Y * decMM_Y)
            If TextBox26.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox26.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox27.Location.Y * decMM_Y)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox27.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox28.Location.Y * decMM_Y)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox28.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

            If TextBox29.Text.Length > 0 Then
                rectF.Y = iYCoord + (TextBox29.Location.Y * decMM_Y)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox29.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
            End If
            If TextBox30.Text.Length > 0 Then
                rectF.Y = iYCoord + (TextBox30.Location.Y * decMM_Y)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox30.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
            End If
            If TextBox33.Text.Length > 0 Then
                rectF.Y = iYCoord + (TextBox33.Location.Y * decMM_Y)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox33.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
            End If

            ' Row 0 of the grid is skipped as the header row. Nothing from the grid, and none of
            ' the column totals, is printed unless there is at least one data row.
            If C1FlexGrid.Rows.Count > 1 Then
                Dim intPageCounter As Integer = 0
                Dim intStartRow As Integer = 1
                ' Each grid row is drawn 25 units below the one before, starting at TextBox45's Y.
                ' For example, the third data row (i=3) has intPageCounter=2 and is drawn 50 units
                ' lower. No page break is added, however many rows there are.
                Dim intFixRowSpacing As Integer = 25

                For i As Integer = 1 To C1FlexGrid.Rows.Count - 1

                    ' The width, alignment and row Y are set again on every pass, because the
                    ' previous pass left rectF narrow and right-aligned.
                    rectF = New RectangleF(iXCoord, iYCoord, 1000, 25)
                    fmt.LineAlignment = StringAlignment.Center
                    fmt.Alignment = StringAlignment.Near
                    rectF.Y = iYCoord + (TextBox45.Location.Y * decMM_Y) + (intFixRowSpacing * intPageCounter)
                    rectF.X = iXCoord + (TextBox45.Location.X * decMM_X)
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 1).ToString(), objFontDefault, Brushes.Black, rectF, fmt)
                    rectF.X = iXCoord + (TextBox44.Location.X * decMM_X)
                    ' Grid columns 2, 3 and 4 are uppercased and stacked with line breaks into one
                    ' text block at TextBox44's X. The block is still centred vertically on the
                    ' row's 25-unit box.
                    C1PdfDocument1.DrawString(C1FlexGrid(i, 2).ToString().ToUpper + vbNewLine + C1FlexGrid(i, 3).ToString.ToUpper + vbNewLine + C1FlexGrid(i, 4).ToString().ToUpper, objFontDefault, Brushes.Black, rectF, fmt)


                    ' Columns 5, 6 and 7 right-align at the X of TextBox43, 42 and 41, in boxes
                    ' 94, 91 and 70 wide. These widths and anchors decide where each column's
                    ' right edge falls.
                    rectF = New RectangleF(iXCoord, iYCoord, 94, 25)
                    fmt.Alignment = StringAlignment.Far
                    rectF.Y = iYCoord + (TextBox45.Location.Y * decMM_Y) + (intFixRowSpacing * intPageCounter)
                    rectF.X = iXCoord + (TextBox43.Location.X * decMM_X)
                    ' Grid cells go to FormatNumber directly, not through Double.Parse. Negative
                    ' signs are removed here as well.
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 5), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
                    rectF = New RectangleF(iXCoord, iYCoord, 91, 25)
                    fmt.Alignment = StringAlignment.Far
                    rectF.Y = iYCoord + (TextBox45.Location.Y * decMM_Y) + (intFixRowSpacing * intPageCounter)
                    rectF.X = iXCoord + (TextBox42.Location.X * decMM_X)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 6), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)

                    rectF = New RectangleF(iXCoord, iYCoord, 70, 25)
                    fmt.Alignment = StringAlignment.Far
                    rectF.Y = iYCoord + (TextBox45.Location.Y * decMM_Y) + (intFixRowSpacing * intPageCounter)
                    rectF.X = iXCoord + (TextBox41.Location.X * decMM_X)
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(i, 7), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
                    intPageCounter += 1
                Next
                ' Each total uses its own text box position but the same width as its grid column,
                ' 94, 91 or 70. The total lines up with the column above it only if the two X
                ' positions match.
                If TextBox34.Text.Length > 0 Then
                    rectF = New RectangleF(iXCoord, iYCoord, 94, 25)
                    fmt.Alignment = StringAlignment.Far
                    rectF.Y = iYCoord + (TextBox34.Location.Y * decMM_Y)
                    rectF.X = iXCoord + (TextBox34.Location.X * decMM_X)
                    C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox34.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
                End If
                If TextBox61.Text.Length > 0 Then
                    rectF = New RectangleF(iXCoord, iYCoord, 91, 25)
                    fmt.Alignment = StringAlignment.Far
                    rectF.Y = iYCoord + (TextBox61.Location.Y * decMM_Y)
                    rectF.X = iXCoord + (TextBox61.Location.X * decMM_X)
                    C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox61.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
                End If
                If TextBox62.Text.Length > 0 Then
                    rectF = New RectangleF(iXCoord, iYCoord, 70, 25)
                    fmt.Alignment = StringAlignment.Far
                    rectF.Y = iYCoord + (TextBox62.Location.Y * decMM_Y)
                    rectF.X = iXCoord + (TextBox62.Location.X * decMM_X)
                    C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox62.Text), 2).ToString().Replace("$", "").Replace("-", ""), objFontDefault, Brushes.Black, rectF, fmt)
                End If
            End If

            ' Alignment and box width are restored to left-aligned free text, because the amount
            ' section left fmt right-aligned.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            rectF = New RectangleF(iXCoord, iYCoord, 1000, 25)


            rectF.Y = iYCoord + (TextBox35.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox35.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox35.Text, objFontDefault, Brushes.Black, rectF, fmt)

            ' TextBox36 shares TextBox35's line, and TextBox37 shares TextBox38's line.
            rectF.X = iXCoord + (TextBox36.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox36.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox38.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox38.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox38.Text, objFontDefault, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox37.Location.X * decMM_X)
            ' Hyphens are removed, commas become spaces, and then each pair of spaces becomes one.
            ' For example, "ABC, DEF-12" becomes "ABC  DEF12", then "ABC DEF12". Three spaces in a
            ' row still leave two.
            C1PdfDocument1.DrawString(TextBox37.Text.Replace("-", "").Replace(",", " ").Replace("  ", " "), objFontDefault, Brushes.Black, rectF, fmt)
            C1PictureBox2.Focus()
            '======================================================================
            '
            '----- Start Page 2
            '
            C1PdfDocument1.NewPage()
            img2 = My.Resources.NY_NYS_45_2_19
            C1PdfDocument1.DrawImage(img2, C1PdfDocument1.PageRectangle)
            ' fmt is set again explicitly so page 2 does not depend on where page 1 left the
            ' alignment.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            rectF = New RectangleF(iXCoord, iYCoord, 1000, 25)
            rectF.Y = iYCoord + (TextBox39.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox39.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox39.Text, objFontDefault, Brushes.Black, rectF, fmt)


            rectF.Y = iYCoord + (TextBox55.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox55.Location.X * decMM_X)
            ' Fields from here on use the 9-point font. TextBox56 and TextBox57 share TextBox55's
            ' Y.
            C1PdfDocument1.DrawString(TextBox55.Text, fontFooter, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox56.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox56.Text, fontFooter, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox57.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox57.Text, fontFooter, Brushes.Black, rectF, fmt)


            rectF.Y = iYCoord + (TextBox51.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox51.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox51.Text, fontFooter, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox50.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox50.Location.X * decMM_X)
            ' TextBox52, 53 and 54 share TextBox50's line.
            C1PdfDocument1.DrawString(TextBox50.Text, fontFooter, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox52.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox52.Text, fontFooter, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox53.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox53.Text, fontFooter, Brushes.Black, rectF, fmt)

            rectF.X = iXCoord + (TextBox54.Location.X * decMM_X)
            ' Commas and hyphens are removed from TextBox54, with no space added, so "1,2-3"
            ' prints as "123".
            C1PdfDocument1.DrawString(TextBox54.Text.Replace(",", "").Replace("-", ""), fontFooter, Brushes.Black, rectF, fmt)

            rectF.Y = iYCoord + (TextBox58.Location.Y * decMM_Y)
            rectF.X = iXCoord + (TextBox58.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox58.Text, fontFooter, Brushes.Black, rectF, fmt)

            ' TextBox59 shares TextBox58's Y.
            rectF.X = iXCoord + (TextBox59.Location.X * decMM_X)
            C1PdfDocument1.DrawString(TextBox59.Text, fontFooter, Brushes.Black, rectF, fmt)

            ' Unlike the page 1 marks, this "X" is placed at the checkbox's own location.
            If CheckBox7.Checked = True Then
                rectF.Y = iYCoord + (CheckBox7.Location.Y * decMM_Y)
                rectF.X = iXCoord + (CheckBox7.Location.X * decMM_X)
                C1PdfDocument1.DrawString("X", fontFooter, Brushes.Black, rectF, fmt)
            End If

            ' The file is written only after both pages are complete. StartAndWaitProcess then
            ' opens it, and the Finally block deletes the file once that call returns.
            C1PdfDocument1.Save(strPDFPath)
            StartAndWaitProcess(strPDFPath)
        Catch exp As Exception
            ' The message shows the exception text, and g_MSGText is used as the box title.
            ' Nothing is rethrown, so the caller never sees the error.
            MsgBox("Error in Print...." + exp.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' The delete runs on both success and failure. It is skipped when Save never created
            ' the file, because File.Exists is false.
            If File.Exists(strPDFPath) Then
                My.Computer.FileSystem.DeleteFile(strPDFPath)
            End If
            ' Each image is disposed only if it was loaded, because an early exception leaves img1
            ' or img2 as Nothing.
            If img1 IsNot Nothing Then img1.Dispose()
            If img2 IsNot Nothing Then img2.Dispose()
            objFontDefault.Dispose()
            fontFooter.Dispose()
        End Try

    End Sub


End Class
