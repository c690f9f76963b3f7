' Renders the first page of a form as PDF content. PrintPage_1 paints a year-selected background
' image across the C1PdfDocument1 page, then writes the text of the on-screen text boxes and one
' check box onto it. Each value is placed by scaling its control's on-form Location by fixed
' factors, so the form's layout doubles as the page layout. Plain text goes into 250-wide
' left-aligned cells. Amounts pass through ConvertPrintingAmount and are right-aligned in 110- or
' 85-wide cells. Fonts, the string format and the image are handed to m_PrintResources rather than
' disposed on return.
Partial Friend Class PR_944_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_1 reads nine entries from this array, indexes 0 to 8, so it must hold at least
    ''' that many boxes before printing starts.
    ''' </summary>
    Dim myTextBoxArray1() As System.Windows.Forms.TextBox

    ''' <summary>
    ''' PrintPage_1 reads the Location and Text of TextBox70 and of TextBox77 to TextBox83, so
    ''' moving any of them on the form also moves it on the page.
    ''' </summary>
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox

    Private Sub PrintPage_1()
        Dim printFont As System.Drawing.Font = New System.Drawing.Font("Arial", 11)
        Dim printFont8 As System.Drawing.Font = New System.Drawing.Font("Arial", 8)
        ' Every computed coordinate adds y and pageLeft, so changing either one shifts the whole
        ' page layout at once.
        Dim y As Integer = 0
        Dim pageLeft As Integer = 0
        Dim printRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        ' These factors scale form pixels to page units: a box at (300, 500) prints at X = 300 *
        ' 0.74 = 222 and Y = 500 * 0.712 = 356.
        Dim xOffset As Decimal = 74 / 100
        Dim yOffset As Decimal = 712 / 1000
        Dim printImage As Drawing.Image = Nothing
        Try
            Dim location As Drawing.Point = C1PictureBox1.Bounds().Location
            ' Child Location values shift while Panel1 is scrolled. If the picture box has moved
            ' above the top, the scroll is reset to the origin, which restores the unscrolled
            ' positions that the scaling relies on.
            If location.Y < 0 Then Panel1.AutoScrollPosition = New Drawing.Point(0, 0)
            ' Only 2023 selects an image; for any other g_Year, printImage stays Nothing.
            Select Case g_Year
                Case 2023
                    printImage = My.Resources._23_f944_1
            End Select
            ' The background is drawn before any text so that the strings lie on top of it, and it
            ' spans the full page rectangle.
            C1PdfDocument1.DrawImage(printImage, Me.C1PdfDocument1.PageRectangle)
            ' Strings are centred vertically within the 25-high cell and left-aligned for the
            ' plain-text fields that follow.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near


            printRect = New RectangleF(pageLeft, y, 250, 25)
            ' Y is set once from entry 0 and kept for all nine entries, so only their X differs.
            ' Boxes 1 to 8 must sit on entry 0's row on the form to line up on paper.
            printRect.Y = y + myTextBoxArray1(0).Location.Y * yOffset
            printRect.X = pageLeft + myTextBoxArray1(0).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + myTextBoxArray1(1).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + myTextBoxArray1(2).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + myTextBoxArray1(3).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + myTextBoxArray1(4).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + myTextBoxArray1(5).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + myTextBoxArray1(6).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + myTextBoxArray1(7).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + myTextBoxArray1(8).Location.X * xOffset
            C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, printFont, Brushes.Black, printRect, sf)


            printRect.Y = y + TextBox2.Location.Y * yOffset
            printRect.X = pageLeft + TextBox2.Location.X * xOffset
            C1PdfDocument1.DrawString(TextBox2.Text, printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox3.Location.Y * yOffset
            printRect.X = pageLeft + TextBox3.Location.X * xOffset
            C1PdfDocument1.DrawString(TextBox3.Text, printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox4.Location.Y * yOffset
            printRect.X = pageLeft + TextBox4.Location.X * xOffset
            C1PdfDocument1.DrawString(TextBox4.Text, printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox5.Location.Y * yOffset
            printRect.X = pageLeft + TextBox5.Location.X * xOffset
            C1PdfDocument1.DrawString(TextBox5.Text, printFont, Brushes.Black, printRect, sf)
            ' TextBox6 and TextBox7 reuse TextBox5's Y, so they print on the same line.
            printRect.X = pageLeft + TextBox6.Location.X * xOffset
            C1PdfDocument1.DrawString(TextBox6.Text, printFont, Brushes.Black, printRect, sf)
            printRect.X = pageLeft + TextBox7.Location.X * xOffset
            C1PdfDocument1.DrawString(TextBox7.Text, printFont, Brushes.Black, printRect, sf)
            ' A checked box prints as the letter O at the check box's scaled position; an
            ' unchecked box prints nothing.
            If CheckBox1.Checked = True Then
                printRect.Y = y + CheckBox1.Location.Y * yOffset
                printRect.X = pageLeft + CheckBox1.Location.X * xOffset
                C1PdfDocument1.DrawString("O", printFont, Brushes.Black, printRect, sf)
            End If

            ' The new rectangle narrows the cell to 110 wide; its X and Y are overwritten before
            ' each draw.
            printRect = New RectangleF(pageLeft, y, 110, 25)

            ' Far alignment makes each amount end at X + width. With a 110-wide cell, a value
            ' whose X is 222 ends at 332, whatever its digit count.
            sf.Alignment = StringAlignment.Far

            printRect.Y = y + TextBox9.Location.Y * yOffset
            printRect.X = pageLeft + TextBox9.Location.X * xOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox10.Location.Y * yOffset
            ' TextBox10 keeps TextBox9's X. From here on, an amount sets X only when it starts a
            ' new column, and the amounts after it inherit that X.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), printFont, Brushes.Black, printRect, sf)

            printRect.Y = y + TextBox19.Location.Y * yOffset
            printRect.X = pageLeft + TextBox19.Location.X * xOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            ' TextBox21 through TextBox83 all reuse TextBox19's X, so they form one right-aligned
            ' column.
            printRect.Y = y + TextBox21.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox22.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox25.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox70.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox81.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox81.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox82.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox82.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox83.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox83.Text, 2, False), printFont, Brushes.Black, printRect, sf)


            ' The 85-wide cell serves the second group of amount columns.
            printRect = New RectangleF(pageLeft, y, 85, 25)
            sf.Alignment = StringAlignment.Far

            printRect.Y = y + TextBox11.Location.Y * yOffset
            printRect.X = pageLeft + TextBox11.Location.X * xOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            ' TextBox77, 80, 13, 15 and 17 share TextBox11's X.
            printRect.Y = y + TextBox77.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox77.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox80.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox80.Text, 2, False), printFont, Brushes.Black, printRect, sf)

            printRect.Y = y + TextBox13.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox15.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox17.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox12.Location.Y * yOffset
            ' TextBox12 starts another column, and TextBox78, 79, 14, 16 and 18 inherit its X.
            printRect.X = pageLeft + TextBox12.Location.X * xOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox78.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox78.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox79.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox79.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox14.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox16.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), printFont, Brushes.Black, printRect, sf)
            printRect.Y = y + TextBox18.Location.Y * yOffset
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), printFont, Brushes.Black, printRect, sf)
        Finally
            ' This runs even when drawing throws, so the fonts, the format and the image (which
            ' may be Nothing) always reach m_PrintResources instead of being disposed here.
            m_PrintResources.AddRange(New IDisposable() {printImage, printFont, printFont8, sf})
        End Try

    End Sub

End Class
