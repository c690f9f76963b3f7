' Fills in one page of a PDF form: a new page is added and the year's background image is drawn
' when one is available. Day values from the six collections Month_7 to Month_12 are placed on a
' fixed grid, followed by the total for each month from TotalMounths_2 and one final figure from
' TextBox440. Coordinates are absolute page points, offset by x_pos and y_pos, which are both 0
' here. Fonts, the string format and the image are registered in m_PrintResources rather than
' disposed in this method.
Imports C1.C1Report
Imports AxAcroPDFLib
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Friend Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PrintPage_6()

        Dim total_21 As Decimal = 0.725D
        Dim total_22 As Decimal = 0.713D
        Dim my_font_Bold_Title As New Drawing.Font("Microsoft Sans Serif", 11)
        Dim my_font_Bold_Small As New Drawing.Font("Microsoft Sans Serif", 8)

        Dim y_pos As Integer = 0
        Dim x_pos As Integer = 0
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim fmt As New StringFormat

        ' An exception is passed on to ActPrint_Click, which reports it and saves no partly drawn
        ' form.
        Dim img As Image = Nothing
        Try

            'αν το panel είναι scroll τότε το κάνει 0 για να εμφανίσει όλα τα στοιχεία 
            With Panel6
                If C1PictureBox6.Bounds.Location.Y < 0 Then .AutoScrollPosition = New Point(0, 0)
            End With


            ' start new page
            Dim i As Integer
            Dim z As Integer = 0

            ' Every DrawString and DrawImage call below targets this newly added page, so the page
            ' must be created before anything is drawn.
            C1PdfDocument1.NewPage()

            'Έλεγχος για το αν είναι 2021
            If g_Year = 2021 Then img = My.Resources._20_f943a_2

            ' The background image is loaded only when g_Year is 2021; other years print the
            ' figures without it.
            If img IsNot Nothing Then C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            'Γράφει συμπληρωμένους τους Μήνες - αριστερή πλευρά
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near
            ' Only X and Y of rect change from here on, so every value is drawn in a 110 by 25
            ' box.
            rect = New RectangleF(x_pos, y_pos, 110, 25)

            ' This replaces the Near alignment set just above. Right alignment in a 110-wide box
            ' makes each number end at X + 110, and the Center line alignment centers it
            ' vertically in the 25-high box.
            fmt.Alignment = StringAlignment.Far
            ' Sets the top offset of the upper half of the page, which holds the months in
            ' Month_7, Month_8 and Month_9.
            z = 41


            ''''''''' Γράφει Συμπληρωμένους τους Μήνες - αριστερή πλευρά'''''''''''''''
            For i = 1 To Month_7.Count

                ' Val gives 0 for blank or non-numeric text, so empty, zero and negative entries
                ' leave their cell blank. The text itself is drawn unchanged.
                If Val(Month_7.Item(i).Text) > 0 Then

                    ' Items 1 to 15 fill the left column of a month's pair of columns. Item 16 and
                    ' later restart at the top of the right column, 12 points per row. For
                    ' example, item 3 lands at Y = 41 + 36 = 77, X = 10, and item 17 at Y = 41 +
                    ' 24 = 65, X = 104.
                    If i < 16 Then
                        rect.Y = y_pos + z + (12 * i)
                        rect.X = x_pos + 10
                        C1PdfDocument1.DrawString(Month_7.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    Else
                        rect.Y = y_pos + z + (12 * (i - 15))
                        rect.X = x_pos + 104
                        C1PdfDocument1.DrawString(Month_7.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    End If
                End If
            Next

            ' Month_8 uses the same layout, shifted to the column pair at X = 190 and X = 283.
            For i = 1 To Month_8.Count

                If Val(Month_8.Item(i).Text) > 0 Then

                    If i < 16 Then
                        rect.Y = y_pos + z + (12 * i)
                        rect.X = x_pos + 190
                        C1PdfDocument1.DrawString(Month_8.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    Else
                        rect.Y = y_pos + z + (12 * (i - 15))
                        rect.X = x_pos + 283
                        C1PdfDocument1.DrawString(Month_8.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    End If
                End If
            Next

            ' Month_9 uses the column pair at X = 372 and X = 468.
            For i = 1 To Month_9.Count

                If Val(Month_9.Item(i).Text) > 0 Then

                    If i < 16 Then
                        rect.Y = y_pos + z + (12 * i)
                        rect.X = x_pos + 372
                        C1PdfDocument1.DrawString(Month_9.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    Else
                        rect.Y = y_pos + z + (12 * (i - 15))
                        rect.X = x_pos + 468
                        C1PdfDocument1.DrawString(Month_9.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    End If
                End If
            Next


            ' The totals row sits 204 points below the half's offset, which gives Y = 245 for the
            ' upper half. Each total is drawn under its month's right column with every "/"
            ' removed. Totals are drawn even when empty.
            rect.Y = y_pos + z + 204
            rect.X = x_pos + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(7).Text, "/", ""), my_font_Bold_Title, Brushes.Black, rect, fmt)
            rect.X = x_pos + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(8).Text, "/", ""), my_font_Bold_Title, Brushes.Black, rect, fmt)
            rect.X = x_pos + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(9).Text, "/", ""), my_font_Bold_Title, Brushes.Black, rect, fmt)


            '''''''''' Δεξιά πλευρά 
            z = 268

            ' From here the same grid is repeated for the lower half at offset 268. Month_10,
            ' Month_11 and Month_12 reuse the column X positions of months 7, 8 and 9.
            For i = 1 To Month_10.Count

                If Val(Month_10.Item(i).Text) > 0 Then

                    If i < 16 Then
                        rect.Y = y_pos + z + (12 * i)
                        rect.X = x_pos + 10
                        C1PdfDocument1.DrawString(Month_10.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    Else
                        rect.Y = y_pos + z + (12 * (i - 15))
                        rect.X = x_pos + 104
                        C1PdfDocument1.DrawString(Month_10.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    End If
                End If
            Next

            For i = 1 To Month_11.Count

                If Val(Month_11.Item(i).Text) > 0 Then

                    If i < 16 Then
                        rect.Y = y_pos + z + (12 * i)
                        rect.X = x_pos + 190
                        C1PdfDocument1.DrawString(Month_11.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    Else
                        rect.Y = y_pos + z + (12 * (i - 15))
                        rect.X = x_pos + 283
                        C1PdfDocument1.DrawString(Month_11.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    End If
                End If
            Next

            For i = 1 To Month_12.Count

                If Val(Month_12.Item(i).Text) > 0 Then

                    If i < 16 Then
                        rect.Y = y_pos + z + (12 * i)
                        rect.X = x_pos + 372
                        C1PdfDocument1.DrawString(Month_12.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    Else
                        rect.Y = y_pos + z + (12 * (i - 15))
                        rect.X = x_pos + 468
                        C1PdfDocument1.DrawString(Month_12.Item(i).Text, my_font_Bold_Title, Brushes.Black, rect, fmt)
                    End If
                End If
            Next

            ' The lower totals row lands at Y = 268 + 204 = 472.
            rect.Y = y_pos + z + 204
            rect.X = x_pos + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(10).Text, "/", ""), my_font_Bold_Title, Brushes.Black, rect, fmt)
            rect.X = x_pos + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(11).Text, "/", ""), my_font_Bold_Title, Brushes.Black, rect, fmt)
            rect.X = x_pos + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(12).Text, "/", ""), my_font_Bold_Title, Brushes.Black, rect, fmt)


            rect.X = x_pos + 372
            ' This Y is absolute, not offset by z, and places the value 12 points below the lower
            ' totals row, at 484.
            rect.Y = y_pos + 484
            C1PdfDocument1.DrawString(Replace(TextBox440.Text, "/", ""), my_font_Bold_Title, Brushes.Black, rect, fmt)

        Finally
            ' This line runs whether drawing succeeded or threw, so every object created above is
            ' always registered. img is Nothing when the year is not 2021, and my_font_Bold_Small
            ' is registered even though nothing is drawn with it.
            m_PrintResources.AddRange(New IDisposable() {my_font_Bold_Title, my_font_Bold_Small, fmt, img})
        End Try
    End Sub
End Class
