' Draws one page of a PDF: a full-page background image chosen by g_Year, the nonzero entries of
' the monthly text collections Month_7 to Month_12 placed in two blocks of three months each, a
' total under each month, and a grand total. Each month's entries split into two sub-columns, with
' items 1 to 15 on the left and items 16 onward on the right, 12 points per row. The Y positions
' come from a block offset X plus a fixed step, and every string is drawn right-aligned inside the
' one reused 110 by 25 rectangle.
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports C1.Win.C1BarCode
Imports C1.Win.C1Report

Partial Friend Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "الغلاف الداخلي"
    ''' <summary>
    ''' Adds a new page to C1PdfDocument1 and draws on it, so it must run while that document is
    ''' still being built.
    ''' </summary>
    Private Sub PrintPage_4()
        Dim normalFont11 As New Font(FontName, 11)
        Dim normalFont8 As New Font(FontName, 8)
        Dim x1 As Integer = 0
        Dim y1 As Integer = 0
        Dim rec As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()
        Dim mtit As Decimal = 0.725D
        Dim sgia As Decimal = 0.713D
        Dim Bimg As System.Drawing.Image = Nothing
        Try

            ''''''''''''''''''''''''''''''''
            'اذا كان اول الليستbit64 لمشاهدة اول السيت
            ''''''''''''''''''''''''''''''''
            Dim R As Rectangle
            ' Bounds is given relative to Panel6's scrolled client area, so a negative Y means the
            ' panel is scrolled down; scrolling back to the origin brings the picture box fully
            ' into view.
            R = C1PictureBox6.Bounds
            Dim P As Point
            P = R.Location

            If P.Y < 0 Then
                Panel6.AutoScrollPosition = New Point(0, 0)
            End If
            ''''''''''''''''''''''''''''''''''''''''''


            Dim X As Integer

            X = 0
            C1PdfDocument1.NewPage()
            ' Only the years 2025 and 2026 assign a background image here; the image is then
            ' stretched over the whole page rectangle.
            Select Case g_Year
                Case 2025, 2026
                    Bimg = My.Resources._24_f943a_2
            End Select
            C1PdfDocument1.DrawImage(Bimg, C1PdfDocument1.PageRectangle)
            ' The second Alignment assignment replaces the first, so text ends up right-aligned
            ' and vertically centred in each box.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            Dim NewBoundsy As New RectangleF(x1, y1, 110, 25)
            sf.Alignment = StringAlignment.Far


            ' Vertical offset of the first block, which holds months 7 to 9.
            X = 41

            ' Val greater than zero skips empty, zero, non-numeric and negative entries. For
            ' example, i = 3 gives Y = 41 + 36 = 77 at X = 10, and i = 18 gives Y = 41 + 12 × 3 =
            ' 77 at X = 104, so item 18 sits beside item 3.
            For i = 1 To Month_7.Count
                If Val(Month_7(i).Text) > 0 Then
                    If i < 16 Then
                        NewBoundsy.Y = y1 + X + 12 * i
                        NewBoundsy.X = x1 + 10

                        C1PdfDocument1.DrawString(Month_7(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    Else
                        NewBoundsy.Y = y1 + X + 12 * (i - 15)
                        NewBoundsy.X = x1 + 104

                        C1PdfDocument1.DrawString(Month_7(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    End If

                End If
            Next

            ''''''''''''''''''''''''''''''''''''''
            For i = 1 To Month_8.Count
                ' Same layout as the loop above, with the sub-column pair shifted to X = 190 and X
                ' = 283.
                If Val(Month_8(i).Text) > 0 Then
                    If i < 16 Then
                        NewBoundsy.Y = y1 + X + 12 * i
                        NewBoundsy.X = x1 + 190

                        C1PdfDocument1.DrawString(Month_8(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    Else
                        NewBoundsy.Y = y1 + X + 12 * (i - 15)
                        NewBoundsy.X = x1 + 283

                        C1PdfDocument1.DrawString(Month_8(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    End If

                End If
            Next
            '''''''''''''''''''''''''''''''''''''''''''''''
            For i = 1 To Month_9.Count
                ' Third month of the block, using the sub-column pair at X = 372 and X = 468.
                If Val(Month_9(i).Text) > 0 Then
                    If i < 16 Then
                        NewBoundsy.Y = y1 + X + 12 * i
                        NewBoundsy.X = x1 + 372

                        C1PdfDocument1.DrawString(Month_9(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    Else
                        NewBoundsy.Y = y1 + X + 12 * (i - 15)
                        NewBoundsy.X = x1 + 468

                        C1PdfDocument1.DrawString(Month_9(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)

                    End If
                End If
            Next

            ' Offset 204 equals 12 × 17, so the totals row sits where a 17th row would fall, at Y
            ' = 41 + 204 = 245. Each total goes under its month's right sub-column. Replace
            ' removes ".00", so "1200.00" prints as "1200".
            NewBoundsy.Y = y1 + X + 204
            NewBoundsy.X = x1 + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(7).Text, ".00", ""), normalFont11, Brushes.Black, NewBoundsy, sf)
            NewBoundsy.X = x1 + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(8).Text, ".00", ""), normalFont11, Brushes.Black, NewBoundsy, sf)
            NewBoundsy.X = x1 + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(9).Text, ".00", ""), normalFont11, Brushes.Black, NewBoundsy, sf)
            ''''''''''''''''''''''''''''''''
            X = 268
            ' The second block, months 10 to 12, uses offset 268 and otherwise repeats the first
            ' block's X positions, so item 1 lands at Y = 280.
            For i = 1 To Month_10.Count
                If Val(Month_10(i).Text) > 0 Then
                    If i < 16 Then
                        NewBoundsy.Y = y1 + X + 12 * i
                        NewBoundsy.X = x1 + 10

                        C1PdfDocument1.DrawString(Month_10(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    Else
                        NewBoundsy.Y = y1 + X + 12 * (i - 15)
                        NewBoundsy.X = x1 + 104

                        C1PdfDocument1.DrawString(Month_10(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    End If

                End If
            Next
            ''''''''''''''''''''''''''''''''''''''
            For i = 1 To Month_11.Count
                If Val(Month_11(i).Text) > 0 Then
                    If i < 16 Then
                        NewBoundsy.Y = y1 + X + 12 * i
                        NewBoundsy.X = x1 + 190

                        C1PdfDocument1.DrawString(Month_11(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    Else
                        NewBoundsy.Y = y1 + X + 12 * (i - 15)
                        NewBoundsy.X = x1 + 283

                        C1PdfDocument1.DrawString(Month_11(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    End If

                End If
            Next
            '''''''''''''''''''''''''''''''''''''''''''''''
            For i = 1 To Month_12.Count
                If Val(Month_12(i).Text) > 0 Then
                    If i < 16 Then
                        NewBoundsy.Y = y1 + X + 12 * i
                        NewBoundsy.X = x1 + 372

                        C1PdfDocument1.DrawString(Month_12(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)
                    Else
                        NewBoundsy.Y = y1 + X + 12 * (i - 15)
                        NewBoundsy.X = x1 + 468

                        C1PdfDocument1.DrawString(Month_12(i).Text, normalFont11, Brushes.Black, NewBoundsy, sf)

                    End If
                End If
            Next

            ' Totals row for the second block, at Y = 268 + 204 = 472.
            NewBoundsy.Y = y1 + X + 204
            NewBoundsy.X = x1 + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(10).Text, ".00", ""), normalFont11, Brushes.Black, NewBoundsy, sf)
            NewBoundsy.X = x1 + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(11).Text, ".00", ""), normalFont11, Brushes.Black, NewBoundsy, sf)
            NewBoundsy.X = x1 + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(12).Text, ".00", ""), normalFont11, Brushes.Black, NewBoundsy, sf)
            ''''''''''''''''''''''''


            ''''''''''''''''
            NewBoundsy.X = x1 + 372
            ' The grand total uses a fixed page Y, not the block offset. Arabic-Indic zero cents
            ' after a decimal separator are removed from the screen text.
            NewBoundsy.Y = y1 + 484
            ' Y = 484 is one 12-point row below the second totals row. The box is at X = 372, the
            ' left sub-column of the third month.
            C1PdfDocument1.DrawString(Replace(Replace(TextBox440.Text, ".٠٠", ""), "٫٠٠", ""), normalFont11, Brushes.Black, NewBoundsy, sf)


        Finally
            ' Runs even if drawing throws. The image, fonts and string format are added to
            ' m_PrintResources instead of being disposed here.
            m_PrintResources.AddRange(New IDisposable() {Bimg, normalFont11, normalFont8, sf})
        End Try


    End Sub
#End Region
End Class
