' Builds two pages of a PDF in C1PdfDocument1. Each page gets a full-page background image with
' the values entered on the form drawn over it. Each method starts a new page and picks its image
' from g_Year and g_Quarter. It then draws each TextBox's text, or a fixed mark for each checked
' CheckBox, at the control's on-screen Location scaled by rate_x and rate_y. One RectangleF is
' reused, and only the coordinate that changes is reset, so consecutive fields share a row or a
' column. Fonts and images are not disposed here but appended to the shared m_PrintResources list,
' and page order follows the order in which PrintPage_2 and PrintPage_3 are called.
Imports System.Drawing.Printing
Imports System.IO.Path
Partial Friend Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Layout 1 Processing"

    ''' <summary>
    ''' Adds the first of the two pages: a background image chosen by g_Year and g_Quarter, then
    ''' names, check marks and left- and right-aligned amount fields copied from the form.
    ''' </summary>
    Private Sub PrintPage_2()
        ' Every string on this page is drawn with this size-11 font; both fonts are released
        ' through m_PrintResources in the Finally block rather than disposed here.
        Dim PrintFont As New Font(StringDecoder.Decode(559334), 11)
        Dim PrintFont_7 As New Font(StringDecoder.Decode(559360), 8)

        Dim printRect As RectangleF

        Dim x, y As Integer
        x = 0
        y = 0

        ' Factors that map form pixel positions to PDF page units, e.g. a control at Location
        ' (300, 100) lands at X = 300 * 0.72 = 216 and Y = 100 * 0.71 = 71.
        Dim rate_x, rate_y As Decimal
        rate_x = 0.72
        rate_y = 0.71
        printRect = C1PdfDocument1.PageRectangle
        Dim format1 As New StringFormat()
        Dim img As Image = Nothing

        Try

            ' The new page must exist before any DrawImage or DrawString call, because every call
            ' below draws onto the current page.
            C1PdfDocument1.NewPage()
            ' The Location values read below are treated as unscrolled positions, so the panel is
            ' scrolled back to its origin when C1PictureBox5 has moved above the top edge.
            If (C1PictureBox5.Bounds.Location.Y < 0) Then
                Panel5.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If
            ' For g_Year 2022, quarter 1 uses one background and every other quarter a second one;
            ' every other year uses a third image.
            If (g_Year = 2022) Then
                If (g_Quarter = 1) Then
                    img = My.Resources.Resources.f941_2_22
                Else
                    img = My.Resources.Resources.f941_2_22_q2
                End If
            Else
                img = My.Resources.Resources.f941_2_23
            End If

            ' Text is vertically centred in the 25-unit-high box and starts at its left edge, so
            ' the scaled Location marks the field's left side.
            format1.LineAlignment = StringAlignment.Center
            format1.Alignment = StringAlignment.Near

            ' A 250-wide box is used for the free-text fields at the top of the page.
            printRect = New RectangleF(x, y, 250, 25)

            ' The image is stretched over the whole page rectangle and drawn first, so all later
            ' text lies on top of it.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' For example, TextBox203 at Location (40, 60) is drawn in a box starting at (28.8,
            ' 42.6).
            printRect.Y = y + TextBox203.Location.Y * rate_y
            printRect.X = x + TextBox203.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox203.Text, PrintFont, Brushes.Black, printRect, format1)

            ' Only X changes here, so TextBox202 is printed on the same row as TextBox203.
            printRect.X = x + TextBox202.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox202.Text, PrintFont, Brushes.Black, printRect, format1)

            '1.5
            If (CheckBox3.Checked) Then
                printRect.Y = y + CheckBox3.Location.Y * rate_y
                printRect.X = x + CheckBox3.Location.X * rate_x
                C1PdfDocument1.DrawString(StringDecoder.Decode(559386), PrintFont, Brushes.Black, printRect, format1)
            Else
                ' CheckBox3 takes precedence: if both boxes are checked, only CheckBox3's mark is
                ' drawn, at CheckBox3's position.
                If (CheckBox2.Checked) Then
                    printRect.Y = y + CheckBox2.Location.Y * rate_y
                    printRect.X = x + CheckBox2.Location.X * rate_x
                    C1PdfDocument1.DrawString(StringDecoder.Decode(559392), PrintFont, Brushes.Black, printRect, format1)
                End If
            End If

            If (CheckBox4.Checked) Then
                '4.2
                printRect.Y = y + CheckBox4.Location.Y * rate_y
                printRect.X = x + CheckBox4.Location.X * rate_x
                C1PdfDocument1.DrawString(StringDecoder.Decode(559398), PrintFont, Brushes.Black, printRect, format1)
            End If

            If (CheckBox5.Checked) Then
                '4
                printRect.Y = y + CheckBox5.Location.Y * rate_y
                printRect.X = x + CheckBox5.Location.X * rate_x
                C1PdfDocument1.DrawString(StringDecoder.Decode(559404), PrintFont, Brushes.Black, printRect, format1)
            End If

            '7
            If (CheckBox6.Checked) Then
                printRect.Y = y + CheckBox6.Location.Y * rate_y
                printRect.X = x + CheckBox6.Location.X * rate_x
                C1PdfDocument1.DrawString(StringDecoder.Decode(559410), PrintFont, Brushes.Black, printRect, format1)
            End If

            '15
            printRect.Y = y + TextBox218.Location.Y * rate_y
            printRect.X = x + TextBox218.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox218.Text, PrintFont, Brushes.Black, printRect, format1)

            '16
            printRect = New RectangleF(x, y, 125, 25)
            ' Amounts are right-aligned in a 125-wide box, so text ends at X + 125. For example, X
            ' = 216 puts the last character at 341.
            format1.Alignment = StringAlignment.Far
            printRect.Y = y + TextBox195.Location.Y * rate_y
            printRect.X = x + TextBox195.Location.X * rate_x
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox195.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)
            ' X is left at TextBox195's column, so this and the following amounts form one
            ' right-aligned column that differs only in Y.
            printRect.Y = y + TextBox187.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox187.Text, 2, False), PrintFont, Brushes.Black, printRect, format1)

            printRect.Y = y + TextBox196.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox196.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

            '17
            printRect.Y = y + TextBox198.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox198.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

            '1
            printRect.Y = y + TextBox199.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox199.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

            '2
            printRect.Y = y + TextBox200.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox200.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

            '3
            printRect.Y = y + TextBox26.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

            '17a
            printRect.Y = y + TextBox214.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox214.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

            '17b
            printRect.Y = y + TextBox215.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox215.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

            '17c
            printRect.Y = y + TextBox27.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), PrintFont, Brushes.Black, printRect, format1)

            '18
            printRect.Y = y + TextBox31.Location.Y * rate_y
            printRect.X = x + TextBox31.Location.X * rate_x
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), PrintFont, Brushes.Black, printRect, format1)

            '19
            printRect.Y = y + TextBox32.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), PrintFont, Brushes.Black, printRect, format1)

            '21
            printRect.Y = y + TextBox33.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), PrintFont, Brushes.Black, printRect, format1)

            '22
            printRect.Y = y + TextBox34.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox34.Text, 2, False), PrintFont, Brushes.Black, printRect, format1)

            '23
            printRect = New RectangleF(x, y, 90, 25)
            format1.Alignment = StringAlignment.Far

            ' This last amount uses a narrower 90-wide box, so its right edge sits 90 units after
            ' TextBox28's scaled X.
            printRect.Y = y + TextBox28.Location.Y * rate_y
            printRect.X = x + TextBox28.Location.X * rate_x
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), PrintFont, Brushes.Black, printRect, format1)


        Finally
            ' The image and fonts are added to m_PrintResources even when drawing throws, so
            ' whoever owns that list can release them once the document no longer needs them.
            m_PrintResources.AddRange(New IDisposable() {img, PrintFont, PrintFont_7})
        End Try

    End Sub
#End Region

#Region "Layout 2 Processing"
    ''' <summary>
    ''' Adds the second page, mostly plain text fields, some check marks at fixed page positions and
    ''' a short right-aligned amount section.
    ''' </summary>
    Private Sub PrintPage_3()
        Dim PrintFont As New Font(StringDecoder.Decode(559416), 11)
        Dim PrintFont_7 As New Font(StringDecoder.Decode(559442), 8)

        Dim printRect As RectangleF

        Dim x, y As Integer
        x = 0
        y = 0

        Dim rate_x, rate_y As Decimal
        rate_x = 0.72
        ' The vertical factor is slightly larger than on the first page, e.g. Location.Y 500 maps
        ' to 356 here instead of 355.
        rate_y = 0.712
        printRect = C1PdfDocument1.PageRectangle
        Dim format1 As New StringFormat()
        Dim img As Image = Nothing

        Try

            C1PdfDocument1.NewPage()
            ' Same scroll reset as on the first page, checked against C1PictureBox2 and applied to
            ' Panel2.
            If (C1PictureBox2.Bounds.Location.Y < 0) Then
                Panel2.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If
            ' The background choice follows the same g_Year and g_Quarter rule as the first page.
            If (g_Year = 2022) Then
                If (g_Quarter = 1) Then
                    img = My.Resources.Resources.f941_3_22
                Else
                    img = My.Resources.Resources.f941_3_22_q2
                End If
            Else
                img = My.Resources.Resources.f941_3_23
            End If

            format1.LineAlignment = StringAlignment.Center
            format1.Alignment = StringAlignment.Near

            printRect = New RectangleF(x, y, 250, 25)

            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            printRect.Y = y + TextBox29.Location.Y * rate_y
            printRect.X = x + TextBox29.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox29.Text, PrintFont, Brushes.Black, printRect, format1)

            ' TextBox30 keeps TextBox29's Y, so both print on one row.
            printRect.X = x + TextBox30.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox30.Text, PrintFont, Brushes.Black, printRect, format1)

            If (CheckBox7.Checked) Then ' '28 Apply for EIN
                ' Unlike the text fields, these marks use fixed page coordinates that do not
                ' depend on the checkbox's on-screen Location or on rate_x and rate_y.
                printRect.Y = y + 82
                printRect.X = x + 484
                C1PdfDocument1.DrawString(StringDecoder.Decode(559468), PrintFont, Brushes.Black, printRect, format1)
            End If

            printRect.Y = y + TextBox35.Location.Y * rate_y
            printRect.X = x + TextBox35.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox35.Text, PrintFont, Brushes.Black, printRect, format1)

            If (CheckBox8.Checked) Then ' '29 city/state
                printRect.Y = y + 124
                printRect.X = x + 484
                C1PdfDocument1.DrawString(StringDecoder.Decode(559474), PrintFont, Brushes.Black, printRect, format1)
            End If

            ' The marks for CheckBox9 and CheckBox10 share X 67 and sit 41 units apart vertically.
            If (CheckBox9.Checked) Then ' '30 reason
                printRect.Y = y + 402
                printRect.X = x + 67
                C1PdfDocument1.DrawString(StringDecoder.Decode(559480), PrintFont, Brushes.Black, printRect, format1)
            End If

            If (CheckBox10.Checked) Then ' '31 reason
                printRect.Y = y + 443
                printRect.X = x + 67
                C1PdfDocument1.DrawString(StringDecoder.Decode(559486), PrintFont, Brushes.Black, printRect, format1)
            End If

            printRect.Y = y + TextBox36.Location.Y * rate_y
            printRect.X = x + TextBox36.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox36.Text, PrintFont, Brushes.Black, printRect, format1)

            ' '32
            printRect.X = x + TextBox37.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox37.Text, PrintFont, Brushes.Black, printRect, format1)
            printRect.Y = y + TextBox38.Location.Y * rate_y
            printRect.X = x + TextBox38.Location.X * rate_x

            ' TextBox38 sets a new row, which the four fields after it reuse.
            C1PdfDocument1.DrawString(TextBox38.Text, PrintFont, Brushes.Black, printRect, format1)

            'tax pariod
            printRect.X = x + TextBox180.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox180.Text, PrintFont, Brushes.Black, printRect, format1)
            ' TextBox180 to TextBox183 change only X, so all four land on TextBox38's row from
            ' left to right.
            printRect.X = x + TextBox181.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox181.Text, PrintFont, Brushes.Black, printRect, format1)
            printRect.X = x + TextBox182.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox182.Text, PrintFont, Brushes.Black, printRect, format1)
            printRect.X = x + TextBox183.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox183.Text, PrintFont, Brushes.Black, printRect, format1)


            printRect.Y = y + TextBox39.Location.Y * rate_y
            printRect.X = x + TextBox39.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox39.Text, PrintFont, Brushes.Black, printRect, format1)

            printRect.Y = y + TextBox40.Location.Y * rate_y
            printRect.X = x + TextBox40.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox40.Text, PrintFont, Brushes.Black, printRect, format1)


            '20
            printRect.Y = y + TextBox42.Location.Y * rate_y
            printRect.X = x + TextBox42.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox42.Text, PrintFont, Brushes.Black, printRect, format1)
            '20a
            printRect.X = x + TextBox41.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox41.Text, PrintFont, Brushes.Black, printRect, format1)

            '19
            If (CheckBox11.Checked) Then
                ' Fixed position for CheckBox11's mark, independent of the form layout.
                printRect.Y = y + 586
                printRect.X = x + 552
                C1PdfDocument1.DrawString(StringDecoder.Decode(559492), PrintFont, Brushes.Black, printRect, format1)
            End If
            printRect.Y = y + TextBox43.Location.Y * rate_y
            printRect.X = x + TextBox43.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox43.Text, PrintFont, Brushes.Black, printRect, format1)

            '10
            printRect.X = x + TextBox52.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox52.Text, PrintFont, Brushes.Black, printRect, format1)
            printRect.Y = y + TextBox51.Location.Y * rate_y
            printRect.X = x + TextBox51.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox51.Text, PrintFont, Brushes.Black, printRect, format1)
            '11
            printRect.Y = y + TextBox44.Location.Y * rate_y
            printRect.X = x + TextBox44.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox44.Text, PrintFont, Brushes.Black, printRect, format1)

            '12
            printRect.X = x + TextBox50.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox50.Text, PrintFont, Brushes.Black, printRect, format1)

            '13
            printRect.Y = y + TextBox45.Location.Y * rate_y
            printRect.X = x + TextBox45.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox45.Text, PrintFont, Brushes.Black, printRect, format1)

            ' '14
            printRect.X = x + TextBox49.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox49.Text, PrintFont, Brushes.Black, printRect, format1)

            'Printing Date
            printRect.Y = y + TextBox46.Location.Y * rate_y
            printRect.X = x + TextBox46.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox46.Text, PrintFont, Brushes.Black, printRect, format1)

            ' TextBox46 to TextBox48 are printed on one row, differing only in X.
            printRect.X = x + TextBox47.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox47.Text, PrintFont, Brushes.Black, printRect, format1)

            printRect.X = x + TextBox48.Location.X * rate_x
            C1PdfDocument1.DrawString(TextBox48.Text, PrintFont, Brushes.Black, printRect, format1)

            '_________________________________________________________Part 2

            '   '7
            printRect = New RectangleF(x, y, 125, 25)
            ' The amount section switches to 125-wide right-aligned boxes, as on the first page.
            format1.Alignment = StringAlignment.Far

            printRect.Y = y + TextBox204.Location.Y * rate_y
            printRect.X = x + TextBox204.Location.X * rate_x
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox204.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

            '    '11
            printRect.Y = y + TextBox205.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox205.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)


            '    '14
            printRect.Y = y + TextBox208.Location.Y * rate_y
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox208.Text, 2, True), PrintFont, Brushes.Black, printRect, format1)

        Finally
            ' Same hand-off as on the first page: the page's image and fonts go to
            ' m_PrintResources whether or not drawing succeeded.
            m_PrintResources.AddRange(New IDisposable() {img, PrintFont, PrintFont_7})
        End Try

    End Sub

#End Region
End Class
