' Builds one PDF page on C1PdfDocument1. It adds a page, draws a background image picked by
' Utility.g_Year, and prints the positive entries of the month collections Month_7 to Month_12 in
' two bands of three months. After each band it prints the per-month totals from TotalMounths_2
' with their label text removed, and then one grand total from TextBox440. Fonts, the string
' format and the image go to m_PrintResources rather than being disposed here.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports WindowsApplication_PR.Report


Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Appends a page to whatever C1PdfDocument1 already holds, so it must run after any earlier
    ''' pages and before the document is saved.
    ''' </summary>
    Private Sub PrintPage_6()
        ' تعريف الخطوط ونظام الإحداثيات
        Dim myFont As New Font(arf(j_Key.Comic_Sans_MS), 11)
        Dim myTitleFont As New Font(arf(j_Key.Comic_Sans_MS), 8)
        Dim rc As RectangleF
        Dim sf As StringFormat
        Dim arrayBottomSpace As Decimal
        Dim arrayTopSpace As Decimal
        ' x and y are added to every drawing position, so changing them shifts the whole layout.
        Dim x As Integer = 0
        Dim y As Integer = 0

        rc = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        arrayBottomSpace = 0.725D

        arrayTopSpace = 0.713D
        Dim img As Image = Nothing
        Try

            ' Scrolls Panel6 back to the top when the picture box sits above the panel's origin.
            If C1PictureBox6.Bounds.Location.Y < 0 Then
                Panel6.AutoScrollPosition = New Point(0, 0)
            End If

            Dim lineCount As Integer = 0
            Dim index As Integer


            ' Everything drawn below lands on this newly added page.
            C1PdfDocument1.NewPage()
            If Utility.g_Year = 2022 Then
                img = My.Resources._20_f943a_2
            End If

            ' الرسم
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)


            ' Each value is centred vertically and, once Alignment becomes Far, right-aligned in a
            ' 110 by 25 box. So the X set later is the box's left edge, and the text ends at X +
            ' 110.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rc = New RectangleF(x, y, 110, 25)

            sf.Alignment = StringAlignment.Far


            ' Top offset of the first band (months 7 to 9). Rows are 12 points apart below it.
            lineCount = 41


            '7

            For index = 1 To Month_7.Count
                ' Val reads the leading number of the text. Empty, zero, negative or non-numeric
                ' entries give 0 or less and leave their cell blank.
                If Val(Month_7.Item(index).Text) > 0 Then
                    ' Items 1 to 15 fill the month's first column, and items 16 onward fill its
                    ' second column from the top again. For example, index 16 gives Y = 41 + 12 ×
                    ' 1 = 53, the same row as index 1, at X = 104.
                    If index < 16 Then

                        rc.Y = y + lineCount + (12 * index)
                        rc.X = x + 10
                        C1PdfDocument1.DrawString(Month_7.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    Else
                        rc.Y = y + lineCount + (12 * (index - 15))
                        rc.X = x + 104
                        C1PdfDocument1.DrawString(Month_7.Item(index).Text, myFont, Brushes.Black, rc, sf)

                    End If
                End If

            Next
            '8

            For index = 1 To Month_8.Count
                ' Month 8 uses the same rule with columns at X = 190 and 283.
                If Val(Month_8.Item(index).Text) > 0 Then
                    If index < 16 Then

                        rc.Y = y + lineCount + (12 * index)
                        rc.X = x + 190
                        C1PdfDocument1.DrawString(Month_8.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    Else
                        rc.Y = y + lineCount + (12 * (index - 15))
                        rc.X = x + 283
                        C1PdfDocument1.DrawString(Month_8.Item(index).Text, myFont, Brushes.Black, rc, sf)


                    End If
                End If
            Next
            '9

            For index = 1 To Month_9.Count
                ' Month 9 uses columns at X = 372 and 468.
                If Val(Month_9.Item(index).Text) > 0 Then
                    If index < 16 Then

                        rc.Y = y + lineCount + (12 * index)
                        rc.X = x + 372
                        C1PdfDocument1.DrawString(Month_9.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    Else
                        rc.Y = y + lineCount + (12 * (index - 15))
                        rc.X = x + 468
                        C1PdfDocument1.DrawString(Month_9.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    End If
                End If
            Next
            ' === عرض إجمالي الأشهر (7-9) ===
            rc.Y = y + lineCount + (12 * 17)

            ' The totals row is 17 rows below the band, at Y = 41 + 204 = 245. Each month's total
            ' goes under that month's second column, with the label phrase removed by Replace.
            rc.X = x + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(7).Text, "أجمالي اشهر", ""), myFont, Brushes.Black, rc, sf)

            rc.X = x + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(8).Text, "أجمالي اشهر", ""), myFont, Brushes.Black, rc, sf)

            rc.X = x + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(9).Text, "أجمالي اشهر", ""), myFont, Brushes.Black, rc, sf)

            ' The second band (months 10 to 12) reuses the same column X positions, starting at
            ' offset 268. Its totals land at Y = 268 + 204 = 472.
            lineCount = 268
            '10 
            For index = 1 To Month_10.Count
                If Val(Month_10.Item(index).Text) > 0 Then
                    If index < 16 Then

                        rc.Y = y + lineCount + (12 * index)
                        rc.X = x + 10
                        C1PdfDocument1.DrawString(Month_10.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    Else
                        rc.Y = y + lineCount + (12 * (index - 15))
                        rc.X = x + 104
                        C1PdfDocument1.DrawString(Month_10.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    End If
                End If
            Next
            '11

            For index = 1 To Month_11.Count
                If Val(Month_11.Item(index).Text) > 0 Then
                    If index < 16 Then

                        rc.Y = y + lineCount + (12 * index)
                        rc.X = x + 190
                        C1PdfDocument1.DrawString(Month_11.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    Else
                        rc.Y = y + lineCount + (12 * (index - 15))
                        rc.X = x + 283
                        C1PdfDocument1.DrawString(Month_11.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    End If
                End If
            Next
            '12

            For index = 1 To Month_12.Count
                If Val(Month_12.Item(index).Text) > 0 Then
                    If index < 16 Then

                        rc.Y = y + lineCount + (12 * index)
                        rc.X = x + 372
                        C1PdfDocument1.DrawString(Month_12.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    Else
                        rc.Y = y + lineCount + (12 * (index - 15))
                        rc.X = x + 468
                        C1PdfDocument1.DrawString(Month_12.Item(index).Text, myFont, Brushes.Black, rc, sf)
                    End If
                End If
            Next

            ' === عرض إجمالي الأشهر (10-12) ===
            rc.Y = y + lineCount + (12 * 17)
            rc.X = x + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(10).Text, "أجمالي اشهر", ""), myFont, Brushes.Black, rc, sf)
            rc.X = x + 283

            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(11).Text, "أجمالي اشهر", ""), myFont, Brushes.Black, rc, sf)
            rc.X = x + 468

            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(12).Text, "أجمالي اشهر", ""), myFont, Brushes.Black, rc, sf)

            ' === عرض إجمالي المجموع العام ===
            rc.X = x + 372
            ' The grand total uses a fixed Y of 484 rather than a band offset. Moving the second
            ' band therefore does not move it.
            rc.Y = y + 484


            C1PdfDocument1.DrawString(Replace(TextBox440.Text, "أجمالي", ""), myFont, Brushes.Black, rc, sf)

        Finally
            ' Resources are queued on m_PrintResources instead of being disposed here. This runs
            ' even when drawing throws, so their release depends on whoever empties that list.
            m_PrintResources.AddRange(New IDisposable() {myFont, myTitleFont, sf, img})
        End Try

    End Sub
End Class
