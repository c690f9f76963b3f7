' Fills the fourth page of the PDF. It starts a new page on C1PdfDocument1 and draws the year's
' form image across it. It then writes the daily amounts for months 7 to 12 from the Month_7 to
' Month_12 control collections, the month totals from TotalMounths_2 and the TextBox440 total over
' the image. The months print in two blocks of three, and each month is split into two columns of
' day rows. The same position rules therefore repeat for every month, and only the X columns and
' the block Offset change. The drawing resources created here are handed to m_PrintResources in
' the Finally block instead of being disposed here, whether or not drawing fails.
Imports System.Data.OleDb
Imports System.Data.SqlServerCe
Imports System.Data.Linq.SqlClient
Imports WELSANOR.AME_DataClassesDataContext
Imports System.Math

Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "   PRINTING  PAGE 4  ***********************  "

    ''' <summary>
    ''' Adds one PDF page for July to December: the form image, then each month's daily amounts,
    ''' then the month totals, then the TextBox440 total. An exception ends the page at that point
    ''' and ActPrint_Click reports it.
    ''' </summary>
    Private Sub PrintPage_4()

        Dim font As New Font("Courier New", 11)
        Dim SmallFont As New Font("Courier New", 8)
        Dim col8 As Decimal = 0.725D
        Dim col16 As Decimal = 0.713D
        Dim oImage As Image = Nothing
        Dim startX As Integer = 0
        Dim startY As Integer = 0
        Dim Offset As Integer
        Dim BmpRule As Bitmap

        Dim rectF1 As RectangleF = C1PdfDocument1.PageRectangle
        Dim format1 As New StringFormat()

        Try
            Dim p As System.Drawing.Point
            ' C1PictureBox6's location is relative to Panel6, so a negative Y means the panel is
            ' scrolled down. In that case the scroll position is reset to the top.
            p = C1PictureBox6.Bounds.Location
            If p.Y < 0 Then
                Panel6.AutoScrollPosition = New Point(0, 0)
            End If

            oImage = Nothing

            Offset = 0
            ' Every DrawImage and DrawString call below draws onto this new page, so this call has
            ' to come before any drawing.
            C1PdfDocument1.NewPage()

            ' Only a g_Year of 2024 selects a form image here.
            If g_Year = 2024 Then
                oImage = My.Resources._24_f943a_2
            End If

            ' The image is drawn first and stretched over the full page rectangle, so all the text
            ' drawn afterwards lands on top of it.
            C1PdfDocument1.DrawImage(oImage, C1PdfDocument1.PageRectangle)

            format1.LineAlignment = StringAlignment.Center
            format1.Alignment = StringAlignment.Near

            ' Only X and Y of this 110 by 25 box change later, so every daily value, month total
            ' and the final total share this size.
            rectF1 = New RectangleF(startX, startY, 110, 25)

            ' With Far alignment each value is right-aligned inside the box. The given X is the
            ' box's left edge, so the numbers end at X plus 110. LineAlignment Center centres them
            ' vertically in the 25-unit height.
            format1.Alignment = StringAlignment.Far
            ' Offset places the July to September block. Rows are 12 units apart, and the first
            ' row is one row below Offset.
            Offset = 41

            For rindex As Integer = 1 To Month_7.Count
                ' Val turns empty or non-numeric text into 0, so blank, zero and negative days
                ' print nothing.
                If Val(Month_7(rindex).Text) > 0 Then
                    ' Days 1 to 15 go in the month's left column, and day 16 onward goes in its
                    ' right column on the same rows. With Offset 41, day 3 gives Y = 41 + 36 = 77
                    ' at X 10, and day 18 gives Y = 41 + 12 * 3 = 77 at X 104.
                    If rindex < 16 Then
                        rectF1.Y = startY + Offset + 12 * rindex
                        rectF1.X = startX + 10
                        C1PdfDocument1.DrawString(Month_7(rindex).Text, font, Brushes.Black, rectF1, format1)
                    Else
                        rectF1.Y = startY + Offset + 12 * (rindex - 15)
                        rectF1.X = startX + 104
                        C1PdfDocument1.DrawString(Month_7(rindex).Text, font, Brushes.Black, rectF1, format1)
                    End If
                End If
            Next rindex

            For rindex As Integer = 1 To Month_8.Count
                If Val(Month_8(rindex).Text) > 0 Then
                    If rindex < 16 Then
                        rectF1.Y = startY + Offset + 12 * rindex
                        rectF1.X = startX + 190
                        C1PdfDocument1.DrawString(Month_8(rindex).Text, font, Brushes.Black, rectF1, format1)
                    Else
                        rectF1.Y = startY + Offset + 12 * (rindex - 15)
                        rectF1.X = startX + 283
                        C1PdfDocument1.DrawString(Month_8(rindex).Text, font, Brushes.Black, rectF1, format1)
                    End If
                End If
            Next rindex

            For rindex As Integer = 1 To Month_9.Count
                If Val(Month_9(rindex).Text) > 0 Then
                    If rindex < 16 Then
                        rectF1.Y = startY + Offset + 12 * rindex
                        rectF1.X = startX + 372
                        C1PdfDocument1.DrawString(Month_9(rindex).Text, font, Brushes.Black, rectF1, format1)
                    Else
                        rectF1.Y = startY + Offset + 12 * (rindex - 15)
                        rectF1.X = startX + 468
                        C1PdfDocument1.DrawString(Month_9(rindex).Text, font, Brushes.Black, rectF1, format1)
                    End If
                End If
            Next rindex
            'Sum
            rectF1.Y = startY + Offset + 204
            ' The totals row sits at Offset + 204, which is 245 for this block, 17 rows below
            ' Offset. Each total uses its month's right-column X.
            rectF1.X = startX + 104
            ' Apostrophes are removed from the total's text before it is printed; the control's
            ' own text is left unchanged.
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(7).Text, "'", ""), font, Brushes.Black, rectF1, format1)
            rectF1.X = startX + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(8).Text, "'", ""), font, Brushes.Black, rectF1, format1)
            rectF1.X = startX + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(9).Text, "'", ""), font, Brushes.Black, rectF1, format1)

            ' Offset 268 moves the same layout down for October to December, so its totals row
            ' lands at 268 + 204 = 472.
            Offset = 268

            ' October, November and December reuse the column X values of July, August and
            ' September in that order.
            For rindex As Integer = 1 To Month_10.Count
                If Val(Month_10(rindex).Text) > 0 Then
                    If rindex < 16 Then
                        rectF1.Y = startY + Offset + 12 * rindex
                        rectF1.X = startX + 10
                        C1PdfDocument1.DrawString(Month_10(rindex).Text, font, Brushes.Black, rectF1, format1)
                    Else
                        rectF1.Y = startY + Offset + 12 * (rindex - 15)
                        rectF1.X = startX + 104
                        C1PdfDocument1.DrawString(Month_10(rindex).Text, font, Brushes.Black, rectF1, format1)
                    End If
                End If
            Next rindex

            For rindex As Integer = 1 To Month_11.Count
                If Val(Month_11(rindex).Text) > 0 Then
                    If rindex < 16 Then
                        rectF1.Y = startY + Offset + 12 * rindex
                        rectF1.X = startX + 190
                        C1PdfDocument1.DrawString(Month_11(rindex).Text, font, Brushes.Black, rectF1, format1)
                    Else
                        rectF1.Y = startY + Offset + 12 * (rindex - 15)
                        rectF1.X = startX + 283
                        C1PdfDocument1.DrawString(Month_11(rindex).Text, font, Brushes.Black, rectF1, format1)
                    End If
                End If
            Next rindex

            For rindex As Integer = 1 To Month_12.Count
                If Val(Month_12(rindex).Text) > 0 Then
                    If rindex < 16 Then
                        rectF1.Y = startY + Offset + 12 * rindex
                        rectF1.X = startX + 372
                        C1PdfDocument1.DrawString(Month_12(rindex).Text, font, Brushes.Black, rectF1, format1)
                    Else
                        rectF1.Y = startY + Offset + 12 * (rindex - 15)
                        rectF1.X = startX + 468
                        C1PdfDocument1.DrawString(Month_12(rindex).Text, font, Brushes.Black, rectF1, format1)
                    End If
                End If
            Next rindex

            'Sum
            rectF1.Y = startY + Offset + 204
            rectF1.X = startX + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(10).Text, "'", ""), font, Brushes.Black, rectF1, format1)
            rectF1.X = startX + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(11).Text, "'", ""), font, Brushes.Black, rectF1, format1)
            rectF1.X = startX + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(12).Text, "'", ""), font, Brushes.Black, rectF1, format1)

            rectF1.X = startX + 372
            ' The overall total uses a fixed Y of 484 instead of Offset, and it takes the X of the
            ' third month's left column.
            rectF1.Y = startY + 484
            C1PdfDocument1.DrawString(Replace(TextBox440.Text, "'", ""), font, Brushes.Black, rectF1, format1)


        Finally
            ' This runs whether or not drawing throws, and it hands the image, fonts and string
            ' format to m_PrintResources rather than disposing them. oImage may still be Nothing
            ' at this point.
            m_PrintResources.AddRange(New IDisposable() {oImage, font, SmallFont, format1})
        End Try
    End Sub


#End Region

End Class
