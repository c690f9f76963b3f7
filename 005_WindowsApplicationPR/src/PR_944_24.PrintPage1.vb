' Fills one page of a PDF form by drawing a stored background image across the whole page and then
' drawing the current values of the form's text boxes and check boxes on top of it. Each value
' lands where its control sits on screen, scaled by a separate factor on each axis. Several values
' reuse a row or column position set by an earlier control, so the order of assignments to rectF1
' matters. The fonts, string format and image are added to m_PrintResources instead of being
' disposed here.
Imports C1.C1Pdf
Partial Friend Class PR_944_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "PrintPage_VLPrint"
    Private Sub PrintPage_1()
        ' Every value on the page is drawn with this 11-point font in the form's font family.
        Dim pageFont14_B As New Font(Font.Name, 11)
        Dim pageFont As New Font(Font.Name, 8)
        ' currentX and currentY stay 0, so each printed position comes only from a control
        ' location multiplied by addX or addY.
        Dim currentX, currentY, addX, addY As Decimal
        Dim rectF1 As RectangleF
        Dim stringFormat As StringFormat

        currentX = 0
        currentY = 0

        rectF1 = C1PdfDocument1.PageRectangle
        stringFormat = New StringFormat

        ' Screen positions are scaled separately on each axis. For example, a control at (400, 50)
        ' prints at X = 400 * 0.74 = 296 and Y = 50 * 0.712 = 35.6.
        addX = 0.74
        addY = 0.712

        Dim p As System.Drawing.Image = Nothing
        Try
            Dim t_Rectangle As Rectangle
            t_Rectangle = C1PictureBox1.Bounds
            Dim l_Loc As Point
            l_Loc = t_Rectangle.Location
            ' A child of an auto-scrolling panel reports a shifted Location once the panel is
            ' scrolled, and a negative Y shows it was scrolled down. Scrolling back to the origin
            ' makes the locations read below match the unscrolled layout. Only the vertical offset
            ' is checked.
            If l_Loc.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If


            ' Only year 2024 selects a background image; for any other year p stays Nothing when
            ' DrawImage is reached.
            Select Case Utility.g_Year
                Case 2024
                    p = My.Resources._24_f944_1
            End Select

            ' The background is stretched to the full page rectangle and drawn first, so every
            ' string drawn afterwards sits on top of it.
            C1PdfDocument1.DrawImage(p, C1PdfDocument1.PageRectangle)

            ' Text is centred vertically and starts at the left edge of a 250 by 25 box whose
            ' top-left corner is the scaled control position.
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near
            rectF1 = New RectangleF(currentX, currentY, 250, 25)
            ' Y is taken once from element 0, and elements 1 to 8 change only X, so all nine
            ' values print on the same row whatever their own Y is.
            rectF1.Y = currentY + (myTextBoxArray1(0).Location.Y * addY)
            rectF1.X = currentX + (myTextBoxArray1(0).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)


            rectF1.X = currentX + (myTextBoxArray1(1).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.X = currentX + (myTextBoxArray1(2).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.X = currentX + (myTextBoxArray1(3).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.X = currentX + (myTextBoxArray1(4).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.X = currentX + (myTextBoxArray1(5).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.X = currentX + (myTextBoxArray1(6).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.X = currentX + (myTextBoxArray1(7).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.X = currentX + (myTextBoxArray1(8).Location.X * addX)
            C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox2.Location.Y * addY)
            rectF1.X = currentX + (TextBox2.Location.X * addX)
            C1PdfDocument1.DrawString(TextBox2.Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox3.Location.Y * addY)
            rectF1.X = currentX + (TextBox3.Location.X * addX)
            C1PdfDocument1.DrawString(TextBox3.Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox4.Location.Y * addY)
            rectF1.X = currentX + (TextBox4.Location.X * addX)
            C1PdfDocument1.DrawString(TextBox4.Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox5.Location.Y * addY)
            rectF1.X = currentX + (TextBox5.Location.X * addX)
            C1PdfDocument1.DrawString(TextBox5.Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            ' TextBox6 and TextBox7 reuse the Y set from TextBox5 and print on the same row.
            rectF1.X = currentX + (TextBox6.Location.X * addX)
            C1PdfDocument1.DrawString(TextBox6.Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)


            rectF1.X = currentX + (TextBox7.Location.X * addX)
            C1PdfDocument1.DrawString(TextBox7.Text, pageFont14_B, Brushes.Black, rectF1, stringFormat)

            ' A checked box is shown as an "X" at the box's scaled position; an unchecked box
            ' prints nothing.
            If CheckBox1.Checked = True Then
                rectF1.Y = currentY + (CheckBox1.Location.Y * addY)
                rectF1.X = currentX + (CheckBox1.Location.X * addX)
                C1PdfDocument1.DrawString("X", pageFont14_B, Brushes.Black, rectF1, stringFormat)
            End If

            ' Because of ElseIf, CheckBox3 is marked only when CheckBox2 is unchecked, so at most
            ' one of the two prints an X.
            If CheckBox2.Checked = True Then
                rectF1.Y = currentY + (CheckBox2.Location.Y * addY)
                rectF1.X = currentX + (CheckBox2.Location.X * addX)
                C1PdfDocument1.DrawString("X", pageFont14_B, Brushes.Black, rectF1, stringFormat)
            ElseIf CheckBox3.Checked = True Then
                rectF1.Y = currentY + (CheckBox3.Location.Y * addY)
                rectF1.X = currentX + (CheckBox3.Location.X * addX)
                C1PdfDocument1.DrawString("X", pageFont14_B, Brushes.Black, rectF1, stringFormat)
            End If

            'Monthly Cash Payment Date Column----------------------------------------------------------------------------------------------
            rectF1 = New RectangleF(currentX, currentY, 110, 25)
            ' Amounts are right-aligned, so each right edge sits 110 units past the scaled X. For
            ' example, a control at X = 500 gives a box starting at 370 and text ending at 480.
            stringFormat.Alignment = StringAlignment.Far

            rectF1.Y = currentY + (TextBox9.Location.Y * addY)
            ' This X is kept for TextBox10. TextBox19 then sets a new X that TextBox21 through
            ' TextBox27 reuse, until TextBox28 sets its own.
            rectF1.X = currentX + (TextBox9.Location.X * addX)
            ' Every amount in both columns passes through ConvertPrintingAmount with the same
            ' arguments, 2 and False, before it is drawn.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox10.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox19.Location.Y * addY)
            rectF1.X = currentX + (TextBox19.Location.X * addX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox21.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox22.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox25.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox70.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox71.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox71.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox89.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox89.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox27.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox28.Location.Y * addY)
            rectF1.X = currentX + (TextBox28.Location.X * addX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            'Total Earnings Amount Date Column----------------------------------------------------------------------------------------------
            rectF1 = New RectangleF(currentX, currentY, 85, 25)
            ' The narrower 85-unit boxes keep the right alignment already set, so these amounts
            ' end 85 units to the right of their scaled X.
            stringFormat.Alignment = StringAlignment.Far

            rectF1.Y = currentY + (TextBox11.Location.Y * addY)
            ' TextBox11's X is the column for TextBox13, TextBox15 and TextBox17, which change
            ' only Y.
            rectF1.X = currentX + (TextBox11.Location.X * addX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox13.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox15.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox17.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)


            rectF1.Y = currentY + (TextBox12.Location.Y * addY)
            ' TextBox12 starts a second column whose X is shared by TextBox14, TextBox16 and
            ' TextBox18.
            rectF1.X = currentX + (TextBox12.Location.X * addX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox14.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox16.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)

            rectF1.Y = currentY + (TextBox18.Location.Y * addY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), pageFont14_B, Brushes.Black, rectF1, stringFormat)


        Finally
            ' There is no Catch, so this block runs and records the resources whether drawing
            ' finishes or throws, and an exception still reaches the caller. p can be Nothing here
            ' when no image was selected for the year.
            m_PrintResources.AddRange(New IDisposable() {p, pageFont14_B, pageFont, stringFormat})
        End Try

    End Sub
#End Region


End Class
