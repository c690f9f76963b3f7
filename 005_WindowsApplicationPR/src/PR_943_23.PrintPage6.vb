' Draws one PDF page onto C1PdfDocument1. It first resets the panel scroll, then starts a new page
' and fills it with a background image chosen by year. Over that it writes the nonzero entries of
' the control collections Month_7 through Month_12 in two bands of three blocks each. Each block
' is split into two columns of up to 15 rows, followed by a totals row per band and one final
' field. The fonts, string format and image are handed to m_PrintResources instead of being
' disposed here.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.IO
Partial Friend Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PrintPage_6()
        Dim new_Font As New Font("Calibri ", 11)
        Dim Arial10 As New Font("Arial ", 8)
        Dim r As Integer = 0
        Dim x As Integer = 0
        Dim target As RectangleF = C1PdfDocument1.PageRectangle
        Dim str As New StringFormat
        Dim rowHeight As Decimal = 0.725D
        Dim SpaceHeight As Decimal = 0.713D

        Dim ImgFormat As Imaging.ImageFormat
        Dim Path As String
        Dim img As Image, left, Wideth, Height As Single
        Dim Top As Integer

        Try

            Dim P As Point = C1PictureBox6.Bounds.Location
            Dim A As Point
            ' A negative Y for the picture box location means the panel is scrolled down, so the
            ' scroll position is reset to the origin before drawing.
            If P.Y < 0 Then
                A = New Point(0, 0)
                Panel6.AutoScrollPosition = A
            End If

            img = Nothing
            Top = 0
            C1PdfDocument1.NewPage()
            ' Only the 2023 case assigns an image; for any other year img stays Nothing when it
            ' reaches DrawImage.
            Select Case Utility.g_Year
                Case 2023
                    img = My.Resources._20_f943a_2
            End Select

            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            str.LineAlignment = StringAlignment.Center
            str.Alignment = StringAlignment.Near
            ' The 110 by 25 box size set here is kept for every later DrawString; only X and Y are
            ' moved, since r and x stay 0.
            target = New RectangleF(r, x, 110, 25)
            ' This overrides the Near setting above, so every value is right-aligned inside its
            ' 110-wide box and vertically centred by LineAlignment.
            str.Alignment = StringAlignment.Far

            ' Top is the base Y of the first band; each row adds 12, so item 1 lands at Y 53.
            Top = 41
            For i = 1 To Month_7.Count
                ' Val returns 0 for empty or non-numeric text, so such cells are skipped along
                ' with zeros, leaving their spot on the page blank.
                If Val(Month_7(i).Text) > 0 Then
                    ' Items 1 to 15 fill the left column. From item 16 on, rows restart in the
                    ' right column, so item 16 draws at Y 41 + 12 = 53, level with item 1, but at
                    ' X 104 instead of 10.
                    If i < 16 Then
                        target.Y = CSng(x + Top + (12 * i))
                        target.X = CSng(r + 10)
                        C1PdfDocument1.DrawString(Month_7(i).Text, new_Font, Brushes.Black, target, str)
                    Else
                        target.Y = CSng(x + Top + (12 * (i - 15)))
                        target.X = CSng(r + 104)
                        C1PdfDocument1.DrawString(Month_7(i).Text, new_Font, Brushes.Black, target, str)
                    End If
                End If
            Next
            ' This follows the same two-column layout as the first block, shifted right to X 190
            ' and 283.
            For i = 1 To Month_8.Count
                If Val(Month_8(i).Text) > 0 Then
                    If i < 16 Then
                        target.Y = CSng(x + Top + (12 * i))
                        target.X = CSng(r + 190)
                        C1PdfDocument1.DrawString(Month_8(i).Text, new_Font, Brushes.Black, target, str)
                    Else
                        target.Y = CSng(x + Top + (12 * (i - 15)))
                        target.X = CSng(r + 283)
                        C1PdfDocument1.DrawString(Month_8(i).Text, new_Font, Brushes.Black, target, str)
                    End If
                End If
            Next
            ' The third block of the band uses X 372 and 468.
            For i = 1 To Month_9.Count
                If Val(Month_9(i).Text) > 0 Then
                    If i < 16 Then
                        target.Y = CSng(x + Top + (12 * i))
                        target.X = CSng(r + 372)
                        C1PdfDocument1.DrawString(Month_9(i).Text, new_Font, Brushes.Black, target, str)
                    Else
                        target.Y = CSng(x + Top + (12 * (i - 15)))
                        target.X = CSng(r + 468)
                        C1PdfDocument1.DrawString(Month_9(i).Text, new_Font, Brushes.Black, target, str)
                    End If
                End If
            Next
            ' The totals sit at Top + 204 (Y 245 here), aligned under the right column of each
            ' block. Any "H" characters are removed from the text before drawing.
            target.Y = CSng(x + Top + 204)
            target.X = CSng(r + 104)
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(7).Text, "H", ""), new_Font, Brushes.Black, target, str)
            target.X = CSng(r + 283)
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(8).Text, "H", ""), new_Font, Brushes.Black, target, str)
            target.X = CSng(r + 468)
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(9).Text, "H", ""), new_Font, Brushes.Black, target, str)

            ' The second band repeats the first band's layout 227 points lower, so its rows start
            ' at Y 280 and its totals land at 472.
            Top = 268
            For i = 1 To Month_10.Count
                If Val(Month_10(i).Text) > 0 Then
                    If i < 16 Then
                        target.Y = CSng(x + Top + (12 * i))
                        target.X = CSng(r + 10)
                        C1PdfDocument1.DrawString(Month_10(i).Text, new_Font, Brushes.Black, target, str)
                    Else
                        target.Y = CSng(x + Top + (12 * (i - 15)))
                        target.X = CSng(r + 104)
                        C1PdfDocument1.DrawString(Month_10(i).Text, new_Font, Brushes.Black, target, str)
                    End If
                End If
            Next
            For i = 1 To Month_11.Count
                If Val(Month_11(i).Text) > 0 Then
                    If i < 16 Then
                        target.Y = CSng(x + Top + (12 * i))
                        target.X = CSng(r + 190)
                        C1PdfDocument1.DrawString(Month_11(i).Text, new_Font, Brushes.Black, target, str)
                    Else
                        target.Y = CSng(x + Top + (12 * (i - 15)))
                        target.X = CSng(r + 283)
                        C1PdfDocument1.DrawString(Month_11(i).Text, new_Font, Brushes.Black, target, str)
                    End If
                End If
            Next
            For i = 1 To Month_12.Count
                If Val(Month_12(i).Text) > 0 Then
                    If i < 16 Then
                        target.Y = CSng(x + Top + (12 * i))
                        target.X = CSng(r + 372)
                        C1PdfDocument1.DrawString(Month_12(i).Text, new_Font, Brushes.Black, target, str)
                    Else
                        target.Y = CSng(x + Top + (12 * (i - 15)))
                        target.X = CSng(r + 468)
                        C1PdfDocument1.DrawString(Month_12(i).Text, new_Font, Brushes.Black, target, str)
                    End If
                End If
            Next
            target.Y = CSng(x + Top + 204)
            target.X = CSng(r + 104)
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(10).Text, "H", ""), new_Font, Brushes.Black, target, str)
            target.X = CSng(r + 283)
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(11).Text, "H", ""), new_Font, Brushes.Black, target, str)
            target.X = CSng(r + 468)
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(12).Text, "H", ""), new_Font, Brushes.Black, target, str)

            target.X = CSng(r + 372)
            ' This Y is absolute rather than based on Top, placing the value just below the second
            ' band's totals. Any "E" characters are stripped first.
            target.Y = CSng(x + 484)
            C1PdfDocument1.DrawString(Replace(TextBox440.Text, "E", ""), new_Font, Brushes.Black, target, str)

        Finally
            ' There is no Catch, so exceptions still propagate, but the objects are registered in
            ' Finally either way. They are left for later disposal through m_PrintResources rather
            ' than disposed here.
            m_PrintResources.AddRange(New IDisposable() {new_Font, Arial10, str, img})
        End Try

    End Sub
End Class
