' Draws two pages of the form into C1PdfDocument1 by copying the on-screen layout. Each page
' starts a new PDF page, lays that year's form image over the whole page, then writes check marks
' and field values at positions taken from the matching on-screen controls. Control locations are
' scaled by 0.725 horizontally and 0.713 vertically to become page coordinates. Within each page
' one RectangleF is reused, and fields that set only Y keep the X of the last field that set it,
' so the order of statements decides which column a value lands in. Fonts, the string format and
' the background image go to m_PrintResources instead of being disposed here.
Partial Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PrintPage_2()

        ' Both fonts take their face name from g_chrFont_English; every string drawn on this page
        ' uses the 11-point font.
        Dim printFont As System.Drawing.Font = New System.Drawing.Font(g_chrFont_English, 11)
        Dim printFont1 As System.Drawing.Font = New System.Drawing.Font(g_chrFont_English, 8)
        Dim rectF1 As Drawing.RectangleF
        Dim strFormat As StringFormat
        ' iXArea and iYArea are added after scaling; at zero they leave every scaled position
        ' unchanged.
        Dim iXArea As Integer = 0
        Dim iYArea As Integer = 0

        Dim GridHeight As Decimal = 713
        Dim GridWidth As Decimal = 725

        rectF1 = C1PdfDocument1.PageRectangle
        strFormat = New StringFormat()

        ' New Decimal(725, 0, 0, False, 3) is 725 scaled down by 10^3, that is 0.725, and the Y
        ' factor below is 0.713. A control at X = 100, Y = 200 is therefore drawn at 72.5, 142.6
        ' on the page.
        Dim dblMil_To_Inch_x As Decimal = New Decimal(725, 0, 0, False, 3)
        Dim dblMil_To_Inch_y As Decimal = New Decimal(713, 0, 0, False, 3)

        ' Any exception ends this page and is passed on to ActPrint_Click, which reports it and
        ' saves no partly drawn form.
        Dim imgBackground As System.Drawing.Image = Nothing
        Try

            ' Only the picture box's top edge is tested; a horizontal offset does not trigger the
            ' reset below.
            Dim rcBounds As Rectangle = C1PictureBox2.Bounds
            Dim ptLocation As Point = rcBounds.Location

            ' A negative Y means the panel is scrolled away from its top. Scrolling it back
            ' restores the unscrolled layout before any control location is read below.
            If ptLocation.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If

            ' NewPage must come before any drawing, so that the background and fields go onto this
            ' page and not the previous one.
            C1PdfDocument1.NewPage()
            ' Only 2021 has a form image. For any other year imgBackground stays Nothing, no
            ' background is drawn, and the fields print on a blank page.
            If g_Year = 2021 Then
                imgBackground = My.Resources._21_f943_2
            End If

            ' The image is stretched over the whole page rectangle, which the scaled control
            ' positions are measured against. Drawing it first keeps it beneath the text.
            If imgBackground IsNot Nothing Then C1PdfDocument1.DrawImage(imgBackground, C1PdfDocument1.PageRectangle)

            ' Check marks are left-aligned and vertically centred in a 25-point band that starts
            ' at the checkbox's scaled top edge.
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near


            rectF1 = New RectangleF(iXArea, iYArea, 250, 25)

            '6. 전출세대
            If CheckBox2.Checked = True Then

                ' Each checked box sets both X and Y, so the marks do not depend on one another.
                ' An unchecked box draws nothing and leaves rectF1 as it was.
                rectF1.Y = Convert.ToSingle(CheckBox2.Location.Y * dblMil_To_Inch_y + iYArea)
                rectF1.X = Convert.ToSingle(CheckBox2.Location.X * dblMil_To_Inch_x + iXArea)
                C1PdfDocument1.DrawString("√", printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            End If

            If CheckBox3.Checked = True Then

                rectF1.Y = Convert.ToSingle(CheckBox3.Location.Y * dblMil_To_Inch_y + iYArea)
                rectF1.X = Convert.ToSingle(CheckBox3.Location.X * dblMil_To_Inch_x + iXArea)
                C1PdfDocument1.DrawString("√", printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            End If

            If CheckBox4.Checked = True Then

                rectF1.Y = Convert.ToSingle(CheckBox4.Location.Y * dblMil_To_Inch_y + iYArea)
                rectF1.X = Convert.ToSingle(CheckBox4.Location.X * dblMil_To_Inch_x + iXArea)
                C1PdfDocument1.DrawString("√", printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            End If

            If CheckBox5.Checked = True Then

                rectF1.Y = Convert.ToSingle(CheckBox5.Location.Y * dblMil_To_Inch_y + iYArea)
                rectF1.X = Convert.ToSingle(CheckBox5.Location.X * dblMil_To_Inch_x + iXArea)
                C1PdfDocument1.DrawString("√", printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            End If

            ' Amount fields use an 80-point box with far alignment, so each value is right-aligned
            ' and ends 80 points right of its text box's scaled left edge. For example, TextBox460
            ' at X = 400 scales to 290 and its text ends at 370.
            rectF1 = New RectangleF(iXArea, iYArea, 80, 25)

            strFormat.Alignment = StringAlignment.Far

            rectF1.Y = Convert.ToSingle(TextBox460.Location.Y * dblMil_To_Inch_y + iYArea)
            ' X is set once here. TextBox461 through TextBox47 below set only Y, so they all print
            ' in TextBox460's column.
            rectF1.X = Convert.ToSingle(TextBox460.Location.X * dblMil_To_Inch_x + iXArea)
            ' ConvertPrintingAmount formats the raw text before it is drawn. An exception from it
            ' ends the page through the Try, like any other failure here.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox460.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)


            rectF1.Y = Convert.ToSingle(TextBox461.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox461.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox462.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox462.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.Y = Convert.ToSingle(TextBox463.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox463.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox464.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox464.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox465.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox465.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox466.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox466.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox467.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox467.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox20.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox47.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox47.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)


            '=============================================================================================
            rectF1.Y = Convert.ToSingle(TextBox21.Location.Y * dblMil_To_Inch_y + iYArea)

            ' A new column starts here: TextBox22 to TextBox25 set only Y and keep TextBox21's X.
            rectF1.X = Convert.ToSingle(TextBox21.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox22.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox23.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox24.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.Y = Convert.ToSingle(TextBox25.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox26.Location.Y * dblMil_To_Inch_y + iYArea)
            ' TextBox27 to TextBox30 follow in TextBox26's column.
            rectF1.X = Convert.ToSingle(TextBox26.Location.X * dblMil_To_Inch_x + iXArea)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox27.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox28.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox29.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox29.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox30.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox30.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox31.Location.Y * dblMil_To_Inch_y + iYArea)
            ' TextBox32, TextBox33 and TextBox446 to TextBox449 all keep TextBox31's X, so moving
            ' one of them sideways on screen does not move it on paper.
            rectF1.X = Convert.ToSingle(TextBox31.Location.X * dblMil_To_Inch_x + iXArea)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox32.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox33.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.Y = Convert.ToSingle(TextBox446.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox446.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox447.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox447.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.Y = Convert.ToSingle(TextBox448.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox448.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.Y = Convert.ToSingle(TextBox449.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox449.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

        Finally
            ' The objects are queued in m_PrintResources instead of disposed here, so they outlive
            ' this method until that list is disposed. This runs whether drawing finished or
            ' threw, and imgBackground is queued even when it is Nothing.
            m_PrintResources.AddRange(New IDisposable() {printFont, printFont1, strFormat, imgBackground})
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as PrintPage_2 for the next page, using C1PictureBox3, Panel3 and the
    ''' third-page image. It also prints plain text fields exactly as typed, without amount
    ''' formatting.
    ''' </summary>
    Private Sub PrintPage_3()

        Dim printFont As System.Drawing.Font = New System.Drawing.Font(g_chrFont_English, 11)
        Dim printFont1 As System.Drawing.Font = New System.Drawing.Font(g_chrFont_English, 8)
        Dim rectF1 As Drawing.RectangleF
        Dim strFormat As StringFormat
        Dim iXArea As Integer = 0
        Dim iYArea As Integer = 0

        Dim GridHeight As Decimal = 713
        Dim GridWidth As Decimal = 725

        rectF1 = C1PdfDocument1.PageRectangle
        strFormat = New StringFormat()

        Dim dblMil_To_Inch_x As Decimal = New Decimal(725, 0, 0, False, 3)
        Dim dblMil_To_Inch_y As Decimal = New Decimal(713, 0, 0, False, 3)

        ' Any exception ends this page and is passed on to ActPrint_Click, which reports it and
        ' saves no partly drawn form.
        Dim imgBackground As System.Drawing.Image = Nothing
        Try

            ' As on the previous page, a picture box above the panel's top triggers a scroll reset
            ' before positions are read.
            Dim rcBounds As Rectangle = C1PictureBox3.Bounds
            Dim ptLocation As Point = rcBounds.Location

            If ptLocation.Y < 0 Then
                Panel3.AutoScrollPosition = New Point(0, 0)
            End If

            C1PdfDocument1.NewPage()
            ' Only 2021 supplies a third-page image; other years print onto a blank page.
            If g_Year = 2021 Then
                imgBackground = My.Resources._21_f943_3
            End If

            If imgBackground IsNot Nothing Then C1PdfDocument1.DrawImage(imgBackground, C1PdfDocument1.PageRectangle)

            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near


            ' This 250-point box and the Near alignment stay in force after the check marks. The
            ' plain text fields below are drawn left-aligned in the same box until rectF1 is
            ' replaced for the amounts.
            rectF1 = New RectangleF(iXArea, iYArea, 250, 25)

            '7.해당세대
            If CheckBox6.Checked = True Then

                ' Each mark takes its own checkbox's X and Y; unchecked boxes leave rectF1
                ' unchanged for the next step.
                rectF1.Y = Convert.ToSingle(CheckBox6.Location.Y * dblMil_To_Inch_y + iYArea)
                rectF1.X = Convert.ToSingle(CheckBox6.Location.X * dblMil_To_Inch_x + iXArea)
                C1PdfDocument1.DrawString("√", printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            End If

            If CheckBox7.Checked = True Then

                rectF1.Y = Convert.ToSingle(CheckBox7.Location.Y * dblMil_To_Inch_y + iYArea)
                rectF1.X = Convert.ToSingle(CheckBox7.Location.X * dblMil_To_Inch_x + iXArea)
                C1PdfDocument1.DrawString("√", printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            End If

            If CheckBox8.Checked = True Then

                rectF1.Y = Convert.ToSingle(CheckBox8.Location.Y * dblMil_To_Inch_y + iYArea)
                rectF1.X = Convert.ToSingle(CheckBox8.Location.X * dblMil_To_Inch_x + iXArea)
                C1PdfDocument1.DrawString("√", printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            End If

            '4. 입주일

            rectF1.Y = Convert.ToSingle(TextBox34.Location.Y * dblMil_To_Inch_y + iYArea)
            ' TextBox34 sets both Y and X. TextBox35 then changes only X, so the two values print
            ' on the same row.
            rectF1.X = Convert.ToSingle(TextBox34.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox34.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.X = Convert.ToSingle(TextBox35.Location.X * dblMil_To_Inch_x + iXArea)


            C1PdfDocument1.DrawString(TextBox35.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)


            '5. 가구원수 

            rectF1.X = Convert.ToSingle(TextBox36.Location.X * dblMil_To_Inch_x + iXArea)

            ' Positions come from TextBox36 to TextBox40, but the text comes from
            ' myTextBoxArray1(0) to (4), paired by order. Y is still TextBox34's, so these five
            ' values share that row too.
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.X = Convert.ToSingle(TextBox37.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.X = Convert.ToSingle(TextBox38.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.X = Convert.ToSingle(TextBox39.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.X = Convert.ToSingle(TextBox40.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            ' From here each group resets Y on its first field. TextBox442, TextBox45 and
            ' TextBox46 change only X, so they sit on the rows of TextBox443, TextBox43 and
            ' TextBox44 respectively.
            rectF1.Y = Convert.ToSingle(TextBox42.Location.Y * dblMil_To_Inch_y + iYArea)
            rectF1.X = Convert.ToSingle(TextBox42.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox42.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox41.Location.Y * dblMil_To_Inch_y + iYArea)
            rectF1.X = Convert.ToSingle(TextBox41.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox41.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox443.Location.Y * dblMil_To_Inch_y + iYArea)
            rectF1.X = Convert.ToSingle(TextBox443.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox443.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.X = Convert.ToSingle(TextBox442.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox442.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox43.Location.Y * dblMil_To_Inch_y + iYArea)
            rectF1.X = Convert.ToSingle(TextBox43.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox43.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.X = Convert.ToSingle(TextBox45.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox45.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox44.Location.Y * dblMil_To_Inch_y + iYArea)
            rectF1.X = Convert.ToSingle(TextBox44.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox44.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.X = Convert.ToSingle(TextBox46.Location.X * dblMil_To_Inch_x + iXArea)

            C1PdfDocument1.DrawString(TextBox46.Text, printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            ' Replacing rectF1 drops the 250-point width. Amounts are right-aligned in 80 points,
            ' matching the amount fields on the previous page.
            rectF1 = New RectangleF(iXArea, iYArea, 80, 25)

            strFormat.Alignment = StringAlignment.Far

            rectF1.Y = Convert.ToSingle(TextBox450.Location.Y * dblMil_To_Inch_y + iYArea)
            ' TextBox468 to TextBox474 set only Y, so they print in TextBox450's column; a change
            ' to TextBox450's X moves all eight.
            rectF1.X = Convert.ToSingle(TextBox450.Location.X * dblMil_To_Inch_x + iXArea)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox450.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)


            rectF1.Y = Convert.ToSingle(TextBox468.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox468.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox469.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox469.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.Y = Convert.ToSingle(TextBox470.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox470.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox471.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox471.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)
            rectF1.Y = Convert.ToSingle(TextBox472.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox472.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox473.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox473.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

            rectF1.Y = Convert.ToSingle(TextBox474.Location.Y * dblMil_To_Inch_y + iYArea)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox474.Text, 2, False), printFont, System.Drawing.Brushes.Black, rectF1, strFormat)

        Finally
            ' Same hand-off as on the previous page: all four objects are queued whether drawing
            ' finished or threw, and an exception still propagates after this runs.
            m_PrintResources.AddRange(New IDisposable() {printFont, printFont1, strFormat, imgBackground})
        End Try

    End Sub
End Class
