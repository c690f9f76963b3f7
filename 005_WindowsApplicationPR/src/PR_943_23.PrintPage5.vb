' Renders page five of a PDF in C1PdfDocument1 by filling a year-specific form image with the
' values shown in the form's text boxes. PrintPage_5 appends a new page, draws the background
' image over the whole page, and then writes four header characters and two header fields. Next it
' writes two quarters of three monthly grids each, where every month fills two columns of up to
' fifteen rows, followed by that month's total. Fonts, the string format and the image are
' collected in m_PrintResources rather than disposed here, so they must stay alive until that
' collection is cleaned up.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports System.Data.Linq
Imports WindowsApplication_PR.Data


Partial Friend Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PrintPage_5()

        'Page 5
        Dim MyFont2 As New Font("Arial", 11)
        Dim MyFont2x As New Font("Arial", 8)
        Dim strLine As String
        Dim Xoffset As Integer = 0
        Dim Yoffset As Integer = 0
        Dim PageWidth As Integer
        Dim PageHeight As Integer
        Dim myRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim myFormat As New StringFormat
        Dim myNumber As Decimal = 0.725D
        Dim myNumber2 As Decimal = 0.713D

        Dim mapImage As System.Drawing.Image = Nothing
        Try
            ' The picture box's location reflects Panel5's scroll offset, so a negative Y means
            ' the panel has been scrolled down; the panel is then scrolled back to its origin.
            Dim bounds As Rectangle = C1PictureBox5.Bounds
            Dim pt As System.Drawing.Point = bounds.Location

            If pt.Y < 0 Then
                Panel5.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If
            ' Each call adds a page, so the page's position in the PDF depends on when this method
            ' is called relative to the other page methods.
            C1PdfDocument1.NewPage()

            ' Only 2023 selects a background image; any other year leaves mapImage as Nothing.
            Select Case Utility.g_Year
                Case 2023
                    mapImage = My.Resources._20_f943a_1
            End Select

            C1PdfDocument1.DrawImage(mapImage, C1PdfDocument1.PageRectangle)

            ' The header fields use this format: text vertically centred and left-aligned inside a
            ' 250 by 25 box.
            myFormat.LineAlignment = StringAlignment.Center
            myFormat.Alignment = StringAlignment.Near

            myRect = New RectangleF(Xoffset, Yoffset, 250, 25) 'or page width 612, height 790... to full screen

            Dim y As Integer = 0

            ' The four entries of myTextBoxArray2 sit on one row at Y 53, with their boxes
            ' starting 13 points apart at X 510, 523, 536 and 549.
            myRect.Y = Yoffset + 53
            myRect.X = Xoffset + 510
            C1PdfDocument1.DrawString(myTextBoxArray2(0).Text, MyFont2, Brushes.Black, myRect, myFormat)
            myRect.X = Xoffset + 523
            C1PdfDocument1.DrawString(myTextBoxArray2(1).Text, MyFont2, Brushes.Black, myRect, myFormat)
            myRect.X = Xoffset + 536
            C1PdfDocument1.DrawString(myTextBoxArray2(2).Text, MyFont2, Brushes.Black, myRect, myFormat)
            myRect.X = Xoffset + 549
            C1PdfDocument1.DrawString(myTextBoxArray2(3).Text, MyFont2, Brushes.Black, myRect, myFormat)

            myRect.Y = Yoffset + 85
            myRect.X = Xoffset + 40
            C1PdfDocument1.DrawString(TextBox48.Text, MyFont2, Brushes.Black, myRect, myFormat)
            myRect.X = Xoffset + 410
            C1PdfDocument1.DrawString(TextBox49.Text, MyFont2, Brushes.Black, myRect, myFormat)

            ' Amount columns use a narrower 110-wide box. Combined with Far alignment, X is the
            ' box's left edge and each number ends at X + 110.
            myRect = New RectangleF(Xoffset, Yoffset, 110, 25) 'or page width 612, height 790... to full screen

            myFormat.Alignment = StringAlignment.Far

            ' Month 1
            y = 137
            ' Month_1 is indexed from 1. Val treats blank or non-numeric text as 0, so blank, zero
            ' and negative entries are skipped and leave their cell empty.
            For i As Integer = 1 To Month_1.Count
                If Val(Month_1(i).Text) > 0 Then
                    ' Entries 1 to 15 fill the left column at 12-point steps, and entries from 16
                    ' on restart at the top of the right column. For example, with y = 137, i = 3
                    ' lands at Y 173, X 10, and i = 20 lands at Y 137 + 12 × 5 = 197, X 104.
                    If (i < 16) Then
                        myRect.Y = Yoffset + y + (12 * i)
                        myRect.X = Xoffset + 10
                        C1PdfDocument1.DrawString(Month_1(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    Else
                        myRect.Y = Yoffset + y + (12 * (i - 15))
                        myRect.X = Xoffset + 104
                        C1PdfDocument1.DrawString(Month_1(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    End If
                End If
            Next

            ' Month 2
            For i As Integer = 1 To Month_2.Count
                ' Month 2 uses the same two-column rule as month 1, with the columns shifted to X
                ' 190 and 283.
                If Val(Month_2(i).Text) > 0 Then
                    If (i < 16) Then
                        myRect.Y = Yoffset + y + (12 * i)
                        myRect.X = Xoffset + 190
                        C1PdfDocument1.DrawString(Month_2(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    Else
                        myRect.Y = Yoffset + y + (12 * (i - 15))
                        myRect.X = Xoffset + 283
                        C1PdfDocument1.DrawString(Month_2(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    End If
                End If
            Next
            ' Month 3
            For i As Integer = 1 To Month_3.Count
                ' Month 3 uses the same rule with its columns at X 372 and 468.
                If Val(Month_3(i).Text) > 0 Then
                    If (i < 16) Then
                        myRect.Y = Yoffset + y + (12 * i)
                        myRect.X = Xoffset + 372
                        C1PdfDocument1.DrawString(Month_3(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    Else
                        myRect.Y = Yoffset + y + (12 * (i - 15))
                        myRect.X = Xoffset + 468
                        C1PdfDocument1.DrawString(Month_3(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    End If
                End If
            Next

            ' Totals go on row 17 below the grid's base (137 + 204 = 341) under each month's right
            ' column. Any "Total" wording in the text box is stripped so only the amount is
            ' printed.
            myRect.Y = Yoffset + y + (17 * 12)
            myRect.X = Xoffset + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(1).Text, "Total", ""), MyFont2, Brushes.Black, myRect, myFormat)
            ''''row 1.B
            myRect.X = Xoffset + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(2).Text, "Total", ""), MyFont2, Brushes.Black, myRect, myFormat)
            myRect.X = Xoffset + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(3).Text, "Total", ""), MyFont2, Brushes.Black, myRect, myFormat)

            ' Month 4
            y = 364
            ' The second quarter repeats the first quarter's column positions, with the grid base
            ' moved down to 364.
            For i As Integer = 1 To Month_4.Count
                If Val(Month_4(i).Text) > 0 Then
                    If (i < 16) Then
                        myRect.Y = Yoffset + y + (12 * i)
                        myRect.X = Xoffset + 10
                        C1PdfDocument1.DrawString(Month_4(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    Else
                        myRect.Y = Yoffset + y + (12 * (i - 15))
                        myRect.X = Xoffset + 104
                        C1PdfDocument1.DrawString(Month_4(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    End If
                End If
            Next

            ' Month 5
            For i As Integer = 1 To Month_5.Count
                If Val(Month_5(i).Text) > 0 Then
                    If (i < 16) Then
                        myRect.Y = Yoffset + y + (12 * i)
                        myRect.X = Xoffset + 190
                        C1PdfDocument1.DrawString(Month_5(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    Else
                        myRect.Y = Yoffset + y + (12 * (i - 15))
                        myRect.X = Xoffset + 283
                        C1PdfDocument1.DrawString(Month_5(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    End If
                End If
            Next
            ' Month 6
            For i As Integer = 1 To Month_6.Count
                If Val(Month_6(i).Text) > 0 Then
                    If (i < 16) Then
                        myRect.Y = Yoffset + y + (12 * i)
                        myRect.X = Xoffset + 372
                        C1PdfDocument1.DrawString(Month_6(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    Else
                        myRect.Y = Yoffset + y + (12 * (i - 15))
                        myRect.X = Xoffset + 468
                        C1PdfDocument1.DrawString(Month_6(i).Text, MyFont2, Brushes.Black, myRect, myFormat)
                    End If
                End If
            Next
            ' The second quarter's totals go at 364 + 204 = 568, again under each month's right
            ' column.
            myRect.Y = Yoffset + y + (17 * 12)
            myRect.X = Xoffset + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(4).Text, "Total", ""), MyFont2, Brushes.Black, myRect, myFormat)
            ''''row 1.B
            myRect.X = Xoffset + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(5).Text, "Total", ""), MyFont2, Brushes.Black, myRect, myFormat)
            myRect.X = Xoffset + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(6).Text, "Total", ""), MyFont2, Brushes.Black, myRect, myFormat)
        Finally
            ' The resources are handed over in Finally so they are tracked even if drawing throws
            ' part-way. mapImage may still be Nothing at this point.
            m_PrintResources.AddRange(New IDisposable() {MyFont2, MyFont2x, myFormat, mapImage})
        End Try
    End Sub
End Class
