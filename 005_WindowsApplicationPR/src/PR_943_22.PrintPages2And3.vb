' Draws pages 2 and 3 of the PR_943_22 form into C1PdfDocument1. Each page gets a background image
' stretched over the whole page, and the values from the on-screen controls are written on top at
' positions scaled from where those controls sit on the form. Each page method starts a new PDF
' page, so the order of the calls decides the order of the pages. Both methods use the same scale
' factors and reuse one rectangle whose X or Y carries over between fields. Both hand their fonts,
' string format and image to m_PrintResources when they finish.
Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Fills page 2. It prints up to four check marks at the checkbox positions, then a column of
    ''' amounts right-aligned in 80-wide cells. Panel2 is first scrolled to the top when needed, so
    ''' that control locations can serve as page coordinates.
    ''' </summary>
    Private Sub PrintPage_2()
        ' pfont, at size 11, writes every mark and amount on this page; its family name comes from
        ' eHJNYN113 for the given key.
        Dim pfont As Font = New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687448), 11)
        Dim pfont3 As Font = New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687474), 8)
        Dim rect, rect3 As RectangleF
        Dim sf, sf3 As StringFormat
        Dim toX As Integer = 0
        Dim toY As Integer = 0
        Dim tenX As Decimal
        Dim tenY As Decimal
        Dim toX2, toX3 As Decimal
        rect = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        ' These factors scale form pixels to page positions: tenX is 0.725 and tenY is 0.713. A
        ' control at X=400, Y=300 therefore lands at page X=290, Y=213.9. toX and toY stay 0, so
        ' no offset is added.
        tenX = 725.0D * 0.001D
        tenY = 713.0D * 0.001D
        ' Any exception ends this page and is passed on to ActPrint_Click, which reports it and
        ' saves no partly drawn form.
        Dim img As Drawing.Image = Nothing
        Try
            Dim cpbrect As Rectangle = C1PictureBox2.Bounds
            ' A negative Y on the picture box means Panel2 is scrolled down. Child Location values
            ' move with the scroll, so resetting to (0,0) keeps the positions read below measured
            ' from the unscrolled top.
            If cpbrect.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Drawing.Point(0, 0)
            End If

            ' Each call starts a fresh PDF page, so this page lands after whatever page was drawn
            ' before it.
            C1PdfDocument1.NewPage()
            ' Only g_Year 2022 picks a background here. The image is stretched to the full page
            ' rectangle, so the scaled control positions line up with it.
            Select Case g_Year
                Case 2022
                    img = My.Resources._22_f943_2
            End Select

            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            ' Check marks are left-aligned and vertically centred in a 250 by 25 cell whose
            ' top-left corner is the checkbox's scaled location.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            rect = New RectangleF(toX, toY, 250, 25)
            ' Each checked box writes its own fixed string from eHJNYN113. An unchecked box draws
            ' nothing and leaves rect as it was.
            If CheckBox2.Checked Then
                rect.Y = toY + (CheckBox2.Location.Y * tenY)
                rect.X = toX + (CheckBox2.Location.X * tenX)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687500), pfont, Brushes.Black, rect, sf)
            End If
            If CheckBox3.Checked Then
                rect.Y = toY + (CheckBox3.Location.Y * tenY)
                rect.X = toX + (CheckBox3.Location.X * tenX)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687506), pfont, Brushes.Black, rect, sf)
            End If
            If CheckBox4.Checked Then
                rect.Y = toY + (CheckBox4.Location.Y * tenY)
                rect.X = toX + (CheckBox4.Location.X * tenX)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687512), pfont, Brushes.Black, rect, sf)
            End If
            If CheckBox5.Checked Then
                rect.Y = toY + (CheckBox5.Location.Y * tenY)
                rect.X = toX + (CheckBox5.Location.X * tenX)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687518), pfont, Brushes.Black, rect, sf)
            End If

            ' Amounts switch to an 80-wide cell with right alignment, so each figure ends at the
            ' cell's right edge, X + 80.
            rect = New RectangleF(toX, toY, 80, 25)
            sf.Alignment = StringAlignment.Far
            ' Only Y changes per field while X carries over. TextBox461 through TextBox47
            ' therefore print in the column set by TextBox460, and moving one of them sideways on
            ' the form does not move it on the page.
            rect.Y = toY + (TextBox460.Location.Y * tenY)
            rect.X = toX + (TextBox460.Location.X * tenX)
            ' Each amount goes through ConvertPrintingAmount with 2 and False, and only its result
            ' is drawn, not the TextBox text itself.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox460.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox461.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox461.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox462.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox462.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox463.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox463.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox464.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox464.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox465.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox465.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox466.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox466.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox467.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox467.Text, 2, False), pfont, Brushes.Black, rect, sf)

            rect.Y = toY + (TextBox20.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox47.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox47.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox21.Location.Y * tenY)
            ' TextBox21 starts a new column that TextBox22 to TextBox25 share. TextBox26 and
            ' TextBox31 each start a further column the same way.
            rect.X = toX + (TextBox21.Location.X * tenX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox22.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox23.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox24.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox25.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox26.Location.Y * tenY)
            rect.X = toX + (TextBox26.Location.X * tenX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox27.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox28.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox29.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox29.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox30.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox30.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox31.Location.Y * tenY)
            ' This is the last X set on the page, so TextBox31 through TextBox449 all print in
            ' this column.
            rect.X = toX + (TextBox31.Location.X * tenX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox32.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox33.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox446.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox446.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox447.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox447.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox448.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox448.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox449.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox449.Text, 2, False), pfont, Brushes.Black, rect, sf)

        Finally
            ' This runs whether drawing succeeds or throws. It hands the fonts, the format and the
            ' image to m_PrintResources rather than disposing of them here.
            m_PrintResources.AddRange(New IDisposable() {pfont, pfont3, sf, img})
        End Try
    End Sub
    ''' <summary>
    ''' Fills page 3 the same way as page 2: up to three check marks, then a block of text fields
    ''' printed as typed, then a right-aligned amount column. Panel3 and C1PictureBox3 play the
    ''' roles that Panel2 and C1PictureBox2 play on page 2.
    ''' </summary>
    Private Sub PrintPage_3()
        Dim pfont As Font = New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687524), 11)
        Dim pfont3 As Font = New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687550), 8)
        Dim rect, rect3 As RectangleF
        Dim sf, sf3 As StringFormat
        Dim toX As Integer = 0
        Dim toY As Integer = 0
        Dim tenX As Decimal
        Dim tenY As Decimal
        Dim toX2, toX3 As Decimal
        rect = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        ' This is the same scale as page 2, so a field at form X=200 prints at 145 on either page.
        tenX = 725.0D * 0.001D
        tenY = 713.0D * 0.001D
        Dim img As Drawing.Image = Nothing
        Try
            Dim cpbrect As Rectangle = C1PictureBox3.Bounds
            If cpbrect.Location.Y < 0 Then
                Panel3.AutoScrollPosition = New Drawing.Point(0, 0)
            End If

            ' Page 3 follows page 2 only because of call order, since NewPage adds the page after
            ' the current one.
            C1PdfDocument1.NewPage()
            Select Case g_Year
                Case 2022
                    img = My.Resources._22_f943_3
            End Select

            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            rect = New RectangleF(toX, toY, 250, 25)
            ' CheckBox6 to CheckBox8 each print a fixed string from eHJNYN113 when checked, in a
            ' 250 by 25 left-aligned cell.
            If CheckBox6.Checked Then
                rect.Y = toY + (CheckBox6.Location.Y * tenY)
                rect.X = toX + (CheckBox6.Location.X * tenX)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687576), pfont, Brushes.Black, rect, sf)
            End If
            If CheckBox7.Checked Then
                rect.Y = toY + (CheckBox7.Location.Y * tenY)
                rect.X = toX + (CheckBox7.Location.X * tenX)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687582), pfont, Brushes.Black, rect, sf)
            End If
            If CheckBox8.Checked Then
                rect.Y = toY + (CheckBox8.Location.Y * tenY)
                rect.X = toX + (CheckBox8.Location.X * tenX)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(687588), pfont, Brushes.Black, rect, sf)
            End If

            ' Text fields keep the 250-wide left-aligned cell from the check marks. TextBox34 sets
            ' the row's Y, and the next six fields reuse it while only X moves.
            rect.Y = toY + (TextBox34.Location.Y * tenY)
            rect.X = toX + (TextBox34.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox34.Text, pfont, Brushes.Black, rect, sf)

            rect.X = toX + (TextBox35.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox35.Text, pfont, Brushes.Black, rect, sf)
            rect.X = toX + (TextBox36.Location.X * tenX)
            ' From here the position comes from TextBox36 to TextBox40, but the text comes from
            ' myTextBoxArray1 elements 0 to 4. The array's order therefore decides which text
            ' lands in which cell.
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, pfont, Brushes.Black, rect, sf)
            rect.X = toX + (TextBox37.Location.X * tenX)
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, pfont, Brushes.Black, rect, sf)
            rect.X = toX + (TextBox38.Location.X * tenX)
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, pfont, Brushes.Black, rect, sf)
            rect.X = toX + (TextBox39.Location.X * tenX)
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, pfont, Brushes.Black, rect, sf)
            rect.X = toX + (TextBox40.Location.X * tenX)
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, pfont, Brushes.Black, rect, sf)

            ' TextBox42 and TextBox41 each set both X and Y and print on their own rows.
            ' TextBox443 then starts a row that TextBox442 shares.
            rect.Y = toY + (TextBox42.Location.Y * tenY)
            rect.X = toX + (TextBox42.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox42.Text, pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox41.Location.Y * tenY)
            rect.X = toX + (TextBox41.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox41.Text, pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox443.Location.Y * tenY)
            rect.X = toX + (TextBox443.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox443.Text, pfont, Brushes.Black, rect, sf)
            rect.X = toX + (TextBox442.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox442.Text, pfont, Brushes.Black, rect, sf)

            ' These are two-field rows: TextBox43 with TextBox45, then TextBox44 with TextBox46.
            ' Each pair shares the first field's Y.
            rect.Y = toY + (TextBox43.Location.Y * tenY)
            rect.X = toX + (TextBox43.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox43.Text, pfont, Brushes.Black, rect, sf)
            rect.X = toX + (TextBox45.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox45.Text, pfont, Brushes.Black, rect, sf)

            rect.Y = toY + (TextBox44.Location.Y * tenY)
            rect.X = toX + (TextBox44.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox44.Text, pfont, Brushes.Black, rect, sf)
            rect.X = toX + (TextBox46.Location.X * tenX)
            C1PdfDocument1.DrawString(TextBox46.Text, pfont, Brushes.Black, rect, sf)

            ' A new rectangle brings the width back to 80 for amounts. Kept at 250, the
            ' right-aligned figures would end 170 units further right.
            rect = New RectangleF(toX, toY, 80, 25)
            sf.Alignment = StringAlignment.Far
            ' TextBox450 sets the single amount column's X. TextBox468 to TextBox474 reuse it,
            ' each with its own Y.
            rect.Y = toY + (TextBox450.Location.Y * tenY)
            rect.X = toX + (TextBox450.Location.X * tenX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox450.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox468.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox468.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox469.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox469.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox470.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox470.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox471.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox471.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox472.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox472.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox473.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox473.Text, 2, False), pfont, Brushes.Black, rect, sf)
            rect.Y = toY + (TextBox474.Location.Y * tenY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox474.Text, 2, False), pfont, Brushes.Black, rect, sf)

        Finally
            ' As on page 2, these objects go to m_PrintResources even when drawing fails part way.
            m_PrintResources.AddRange(New IDisposable() {pfont, pfont3, sf, img})
        End Try
    End Sub
End Class
