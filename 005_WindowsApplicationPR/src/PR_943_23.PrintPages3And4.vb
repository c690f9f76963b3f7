' Fills in pages 3 and 4 of a form as PDF pages in C1PdfDocument1, with one method per page. Each
' method adds a new page, draws a full-page background image when Utility.g_Year is 2023, and then
' writes checkbox marks, text and amounts over it. PrintPage_3 places each value by scaling an
' on-screen control's Location into page coordinates with the factors 0.725 horizontally and 0.713
' vertically. PrintPage_4 uses fixed page coordinates instead. Both methods reset their panel's
' scroll position before anything is measured. Neither disposes its fonts, format or image; each
' adds them to m_PrintResources in a Finally block.
Partial Friend Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Read by PrintPage_3, which takes text and position from TextBox42 and TextBox45 and prints a
    ''' mark for each checked box among CheckBox6 to CheckBox8.
    ''' </summary>
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox

#Region "Variable for Add Dynamically Textbox"

#End Region

#Region "Print"

    ''' <summary>
    ''' Adds one PDF page and places each value where its control sits on the on-screen copy of the
    ''' form, so moving a control in the designer also moves its printed value.
    ''' </summary>
    Private Sub PrintPage_3()

        Dim ctrlfont As Font = New Font("Tahoma", 11)
        Dim fntSize8 As Font = New Font("Tahoma", 8)


        Dim rectPrintingArea As RectangleF
        Dim sfAlignLeft As StringFormat

        ' Both margins are zero, so every position comes from the control's location times a
        ' multiplier; setting a margin would shift all output by that offset.
        Dim intPageLeftMargin As Integer = 0
        Dim intPageTopMargin As Integer = 0

        rectPrintingArea = C1PdfDocument1.PageRectangle
        Dim rec As System.Drawing.Rectangle

        sfAlignLeft = New StringFormat

        ' Decimal(725, 0, 0, False, 3) is 0.725 and the next line gives 0.713. For example, a
        ' control at (400, 200) prints at X = 290 and Y = 142.6 on the page.
        Dim horizontal_Multiplier As Decimal = New Decimal(725, 0, 0, False, 3)
        Dim vertical_Multiplier As Decimal = New Decimal(713, 0, 0, False, 3)

        Dim objImage As Image = Nothing
        Try

            ' Locations of controls inside a scrolled panel are offset by the scroll amount. A
            ' negative Y on the picture box means Panel3 is scrolled, so the scroll is reset to
            ' the origin before any Location is read.
            rec = C1PictureBox3.Bounds
            Dim Locc As Point = rec.Location
            If Locc.Y < 0 Then
                Panel3.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If


            ' The new page must exist before anything is drawn, otherwise the output would go to
            ' whichever page is current.
            C1PdfDocument1.NewPage() ' add new page
            If Utility.g_Year = 2023 Then
                objImage = Image.FromFile(Utility.g_strPayrollImagePath & IO.Path.Combine("pay_form_G3_2223", "PR_943_23.jpg"))
            End If

            ' The background is drawn first so that all text drawn afterwards appears on top of
            ' it.
            C1PdfDocument1.DrawImage(objImage, C1PdfDocument1.PageRectangle)

            sfAlignLeft.LineAlignment = StringAlignment.Center
            sfAlignLeft.Alignment = StringAlignment.Near


            ' Only X and Y change after this point, so every text value is drawn in a 250 by 25
            ' box that is centred vertically on the control's top-left point.
            rectPrintingArea = New RectangleF(intPageLeftMargin, intPageTopMargin, 250, 25)
            ' Each checked box prints an "X" at its own scaled location; an unchecked box prints
            ' nothing.
            If CheckBox6.Checked = True Then
                rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(CheckBox6.Location.Y) * vertical_Multiplier)
                rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(CheckBox6.Location.X) * horizontal_Multiplier)
                C1PdfDocument1.DrawString("X", ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            End If
            If CheckBox7.Checked = True Then
                rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(CheckBox7.Location.Y) * vertical_Multiplier)
                rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(CheckBox7.Location.X) * horizontal_Multiplier)
                C1PdfDocument1.DrawString("X", ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            End If
            If CheckBox8.Checked = True Then
                rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(CheckBox8.Location.Y) * vertical_Multiplier)
                rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(CheckBox8.Location.X) * horizontal_Multiplier)
                C1PdfDocument1.DrawString("X", ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            End If


            ' This Y is kept for the following five values, whose lines change only X, so
            ' TextBox34 to TextBox40 print on one row.
            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox34.Location.Y) * vertical_Multiplier)
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox34.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox34.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox35.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox35.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox36.Location.X) * horizontal_Multiplier)
            ' From here on the position comes from TextBox36 to TextBox40 but the text comes from
            ' myTextBoxArray1 elements 0 to 4. The array therefore needs at least five entries,
            ' and its order must match those five columns.
            C1PdfDocument1.DrawString((myTextBoxArray1(0).Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox37.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((myTextBoxArray1(1).Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox38.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((myTextBoxArray1(2).Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox39.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((myTextBoxArray1(3).Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox40.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((myTextBoxArray1(4).Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox42.Location.Y) * vertical_Multiplier)
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox42.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox42.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox41.Location.Y) * vertical_Multiplier)
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox41.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox41.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox443.Location.Y) * vertical_Multiplier)
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox443.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox443.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            ' TextBox442 reuses TextBox443's Y, so the two print on the same line.
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox442.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox442.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox43.Location.Y) * vertical_Multiplier)
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox43.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox43.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            ' TextBox45 shares TextBox43's row; the same pattern follows for TextBox46 with
            ' TextBox44.
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox45.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox45.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox44.Location.Y) * vertical_Multiplier)
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox44.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox44.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox46.Location.X) * horizontal_Multiplier)
            C1PdfDocument1.DrawString((TextBox46.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            ' Amounts use a narrower 80-wide box with Far alignment, so they are right-aligned
            ' against the box's right edge and their digits line up.
            rectPrintingArea = New RectangleF(intPageLeftMargin, intPageTopMargin, 80, 25)
            sfAlignLeft.Alignment = StringAlignment.Far

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox450.Location.Y) * vertical_Multiplier)
            ' X is set only from TextBox450. TextBox468 to TextBox472 change only Y, so all six
            ' amounts form one column at TextBox450's horizontal position.
            rectPrintingArea.X = Convert.ToSingle(New Decimal(intPageLeftMargin) + New Decimal(TextBox450.Location.X) * horizontal_Multiplier)
            ' The text is formatted through ConvertPrintingAmount with the arguments 2 and False
            ' before it is drawn.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox450.Text, 2, False), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox468.Location.Y) * vertical_Multiplier)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox468.Text, 2, False), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox469.Location.Y) * vertical_Multiplier)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox469.Text, 2, False), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox470.Location.Y) * vertical_Multiplier)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox470.Text, 2, False), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)


            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox471.Location.Y) * vertical_Multiplier)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox471.Text, 2, False), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = Convert.ToSingle(New Decimal(intPageTopMargin) + New Decimal(TextBox472.Location.Y) * vertical_Multiplier)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox472.Text, 2, False), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

        Finally
            ' These objects are collected rather than disposed here. The same happens on an
            ' exception, and objImage is still Nothing if the year test did not load it.
            m_PrintResources.AddRange(New IDisposable() {ctrlfont, fntSize8, sfAlignLeft, objImage})
        End Try

    End Sub
    ''' <summary>
    ''' Prints the second page of the form. Unlike page 3, its positions are fixed page coordinates,
    ''' so moving controls in the designer does not change where they print.
    ''' </summary>
    Private Sub PrintPage_4()


        Dim ctrlfont As Font = New Font("Tahoma", 11)
        Dim fntSize8 As Font = New Font("Tahoma", 8)


        Dim rectPrintingArea As RectangleF
        Dim sfAlignLeft As StringFormat

        Dim intPageLeftMargin As Integer = 0
        Dim intPageTopMargin As Integer = 0

        rectPrintingArea = C1PdfDocument1.PageRectangle
        Dim rec As System.Drawing.Rectangle

        sfAlignLeft = New StringFormat

        Dim horizontal_Multiplier As Decimal = New Decimal(725, 0, 0, False, 3)
        Dim vertical_Multiplier As Decimal = New Decimal(713, 0, 0, False, 3)

        Dim objImage As Image = Nothing
        Try

            ' Same scroll reset as page 3, applied to Panel4, even though this page does not read
            ' control locations afterwards.
            rec = C1PictureBox4.Bounds
            Dim Locc As Point = rec.Location
            If Locc.Y < 0 Then
                Panel4.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If



            C1PdfDocument1.NewPage() ' add new page
            If Utility.g_Year = 2023 Then
                ' The background image for this page is the file with the _PG2 suffix in the same
                ' folder as page 3's image.
                objImage = Image.FromFile(Utility.g_strPayrollImagePath & IO.Path.Combine("pay_form_G3_2223", "PR_943_23_PG2.jpg"))
            End If

            C1PdfDocument1.DrawImage(objImage, C1PdfDocument1.PageRectangle)

            sfAlignLeft.LineAlignment = StringAlignment.Center
            sfAlignLeft.Alignment = StringAlignment.Near


            rectPrintingArea = New RectangleF(intPageLeftMargin, intPageTopMargin, 250, 25)

            ' Fixed coordinates: TextBox160 prints at (50, 620) in a 250 by 25 box.
            rectPrintingArea.Y = intPageTopMargin + 620
            rectPrintingArea.X = intPageLeftMargin + 50
            C1PdfDocument1.DrawString((TextBox160.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = intPageTopMargin + 650
            rectPrintingArea.X = intPageLeftMargin + 275
            C1PdfDocument1.DrawString((TextBox159.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            ' X stays at 275 from the previous value, so TextBox159, TextBox158 and TextBox157
            ' stack in one column at Y 650, 665 and 675.
            rectPrintingArea.Y = intPageTopMargin + 665

            C1PdfDocument1.DrawString((TextBox158.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = intPageTopMargin + 675

            C1PdfDocument1.DrawString((TextBox157.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            rectPrintingArea.Y = intPageTopMargin + 695
            ' Three values are joined with two spaces between each and printed in one 250-wide
            ' box, so long values may run past its width.
            C1PdfDocument1.DrawString((TextBox156.Text & "  " & TextBox155.Text & "  " & TextBox154.Text), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)

            ' A 110-wide box with Far alignment placed at X = 452 puts the right edge of the
            ' amount at 562.
            rectPrintingArea = New RectangleF(intPageLeftMargin, intPageTopMargin, 110, 25)

            sfAlignLeft.Alignment = StringAlignment.Far
            rectPrintingArea.Y = intPageTopMargin + 620
            rectPrintingArea.X = intPageLeftMargin + 452

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), ctrlfont, Brushes.Black, rectPrintingArea, sfAlignLeft)


        Finally
            ' Resources are handed to m_PrintResources the same way as on page 3.
            m_PrintResources.AddRange(New IDisposable() {ctrlfont, fntSize8, sfAlignLeft, objImage})
        End Try
    End Sub
#End Region

End Class
