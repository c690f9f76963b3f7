' Builds PDF pages by drawing a full-page form image and then writing the values from the form's
' text boxes at fixed positions on top of it. PrintPage_2 places a few single fields and one
' amount, while PrintPage_3 lays out six monthly value collections as two-column grids with a
' total under each. Both methods call NewPage on the shared C1PdfDocument1 first, so pages appear
' in the order the methods are called. Each method hands its font, string format and image objects
' to the shared m_PrintResources list rather than disposing them itself.
Imports C1.C1Pdf

Partial Friend Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents C1PictureBox5 As C1.Win.C1Input.C1PictureBox

    ''' <summary>
    ''' Writes one page: four stacked text fields and a date on the left side, and a right-aligned
    ''' amount near the right edge, all in 11-point RM_Def_Arabic.
    ''' </summary>
    Private Sub PrintPage_2()
        Dim Ft_11 As New Font(RM_Def_Arabic, 11)
        Dim Ft_8 As New Font(RM_Def_Arabic, 8)
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim Rect_1 As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf_3 As StringFormat = New StringFormat
        Dim Adt_Cnt_A, Cha_Cnt_A As Decimal
        Adt_Cnt_A = 0.725D
        Cha_Cnt_A = 0.713D

        ' Any exception ends the page's drawing and is reported by ActPrint_Click.
        Dim p As Image = Nothing
        Try
            ' When the picture box's top lies above its panel's visible area, the panel is
            ' scrolled back to the origin.
            Dim rect As Rectangle = C1PictureBox4.Bounds
            If rect.Location.Y < 0 Then
                Panel4.AutoScrollPosition = New Point(0, 0)
            End If
            ' Adds a page to the document; every draw call below lands on this new page.
            C1PdfDocument1.NewPage()
            ' Only year 2024 selects a background image here; for any other year p stays Nothing.
            Select Case Utility.g_Year
                Case 2024
                    p = My.Resources._24_f943_v
            End Select
            ' The image is stretched over the whole page rectangle, so the fixed offsets used
            ' below are positions on that image.
            C1PdfDocument1.DrawImage(p, C1PdfDocument1.PageRectangle)
            ' Text is centred vertically in each 25-unit-tall box, so a field at Y 620 sits around
            ' Y 632.5.
            sf_3.LineAlignment = StringAlignment.Center
            sf_3.Alignment = StringAlignment.Near
            ' page1
            Rect_1 = New RectangleF(X, Y, 250, 25)
            Rect_1.Y = Y + 620
            Rect_1.X = X + 50
            C1PdfDocument1.DrawString(TextBox160.Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.Y = Y + 650
            Rect_1.X = X + 275
            C1PdfDocument1.DrawString(TextBox159.Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.Y = Y + 665
            C1PdfDocument1.DrawString(TextBox158.Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.Y = Y + 675
            C1PdfDocument1.DrawString(TextBox157.Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.Y = Y + 695
            ' Three text boxes are joined with slashes into a single string and drawn as one
            ' field.
            C1PdfDocument1.DrawString(TextBox156.Text & "/" & TextBox155.Text & "/" & TextBox154.Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            ' A narrower 110-unit box with far alignment right-aligns the amount, so its right
            ' edge ends at X 562 however long the text is.
            Rect_1 = New RectangleF(X, Y, 110, 25)
            sf_3.Alignment = StringAlignment.Far
            Rect_1.Y = Y + 620
            Rect_1.X = X + 452
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox153.Text, 2, False), Ft_11, Brushes.Black, Rect_1, sf_3)
        Finally
            ' Runs even when drawing throws, so these objects always reach m_PrintResources; p may
            ' be Nothing here.
            m_PrintResources.AddRange(New IDisposable() {p, Ft_11, Ft_8, sf_3})
        End Try


    End Sub
    ''' <summary>
    ''' Writes one page: four single-character boxes at the top, two header fields, then two blocks
    ''' of three monthly grids, each grid followed by its total.
    ''' </summary>
    Private Sub PrintPage_3()
        Dim Ft_11 As New Font(RM_Def_Arabic, 11)
        Dim Ft_8 As New Font(RM_Def_Arabic, 8)
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim Rect_1 As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf_3 As StringFormat = New StringFormat
        Dim Adt_Cnt_A, Cha_Cnt_A As Decimal
        Adt_Cnt_A = 0.725D
        Cha_Cnt_A = 0.713D

        ' Any exception stops drawing for this page and is reported by ActPrint_Click, which
        ' saves no document then.
        Dim p As Image = Nothing
        Try
            Dim rect As Rectangle = C1PictureBox5.Bounds
            If rect.Location.Y < 0 Then
                Panel5.AutoScrollPosition = New Point(0, 0)
            End If
            C1PdfDocument1.NewPage()
            Select Case Utility.g_Year
                Case 2024
                    p = My.Resources._24_f943a_1
            End Select
            C1PdfDocument1.DrawImage(p, C1PdfDocument1.PageRectangle)
            sf_3.LineAlignment = StringAlignment.Center
            sf_3.Alignment = StringAlignment.Near
            ' page1
            Rect_1 = New RectangleF(X, Y, 250, 25)
            Dim Add_Line As Integer = 0
            Rect_1.Y = Y + 53
            Rect_1.X = X + 510
            ' The four entries of myTextBoxArray2 go into adjacent boxes 13 units apart along the
            ' same row, starting at X 510.
            C1PdfDocument1.DrawString(myTextBoxArray2(0).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.X = X + 523
            C1PdfDocument1.DrawString(myTextBoxArray2(1).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.X = X + 536
            C1PdfDocument1.DrawString(myTextBoxArray2(2).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.X = X + 549
            C1PdfDocument1.DrawString(myTextBoxArray2(3).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.Y = Y + 85
            Rect_1.X = X + 40
            C1PdfDocument1.DrawString(TextBox48.Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.X = X + 410
            C1PdfDocument1.DrawString(TextBox49.Text, Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1 = New RectangleF(X, Y, 110, 25)
            sf_3.Alignment = StringAlignment.Far
            ' Add_Line is the base Y of the first grid block; each row lies 12 units lower than
            ' the one before.
            Add_Line = 137
            ' Items are read from index 1. Items 1 to 15 fill the left column of a grid, and item
            ' 16 onward wraps into the right column starting again at row 1.
            For I = 1 To Month_1.Count
                ' Val gives 0 for empty or non-numeric text, so blank and zero entries leave their
                ' cell empty on the page.
                If Val(Month_1(I).Text) > 0 Then
                    If I < 16 Then
                        Rect_1.Y = Y + Add_Line + 12 * I
                        Rect_1.X = X + 10
                        C1PdfDocument1.DrawString(Month_1(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    Else
                        ' For example, item 18 takes row 3: Y = 137 + 12 × 3 = 173, the same
                        ' height as item 3, but at X 104 instead of X 10.
                        Rect_1.Y = Y + Add_Line + 12 * (I - 15)
                        Rect_1.X = X + 104
                        C1PdfDocument1.DrawString(Month_1(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    End If
                End If
            Next
            ' Month_2 and Month_3 follow the same layout, shifted right to the column pairs
            ' 190/283 and 372/468.
            For I = 1 To Month_2.Count
                If Val(Month_2(I).Text) > 0 Then
                    If I < 16 Then
                        Rect_1.Y = Y + Add_Line + 12 * I
                        Rect_1.X = X + 190
                        C1PdfDocument1.DrawString(Month_2(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    Else
                        Rect_1.Y = Y + Add_Line + 12 * (I - 15)
                        Rect_1.X = X + 283
                        C1PdfDocument1.DrawString(Month_2(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    End If
                End If
            Next
            For I = 1 To Month_3.Count
                If Val(Month_3(I).Text) > 0 Then
                    If I < 16 Then
                        Rect_1.Y = Y + Add_Line + 12 * I
                        Rect_1.X = X + 372
                        C1PdfDocument1.DrawString(Month_3(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    Else
                        Rect_1.Y = Y + Add_Line + 12 * (I - 15)
                        Rect_1.X = X + 468
                        C1PdfDocument1.DrawString(Month_3(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    End If
                End If
            Next
            ' The totals row sits at 137 + 204 = 341, below the lowest grid row (137 + 12 × 15 =
            ' 317), and is right-aligned under each grid's right column.
            Rect_1.Y = Y + Add_Line + 204
            Rect_1.X = X + 104
            ' The literal "Total" is stripped from the total box's text so that only the figure is
            ' printed.
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(1).Text, "Total", ""), Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.X = X + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(2).Text, "Total", ""), Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.X = X + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(3).Text, "Total", ""), Ft_11, Brushes.Black, Rect_1, sf_3)
            'page 4
            Add_Line = 364
            ' The second block starts at Add_Line 364 and repeats the first block's column
            ' positions for Month_4 to Month_6.
            For I = 1 To Month_4.Count
                If Val(Month_4(I).Text) > 0 Then
                    If I < 16 Then
                        Rect_1.Y = Y + Add_Line + 12 * I
                        Rect_1.X = X + 10
                        C1PdfDocument1.DrawString(Month_4(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    Else
                        Rect_1.Y = Y + Add_Line + 12 * (I - 15)
                        Rect_1.X = X + 104
                        C1PdfDocument1.DrawString(Month_4(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    End If
                End If
            Next
            For I = 1 To Month_5.Count
                If Val(Month_5(I).Text) > 0 Then
                    If I < 16 Then
                        Rect_1.Y = Y + Add_Line + 12 * I
                        Rect_1.X = X + 190
                        C1PdfDocument1.DrawString(Month_5(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    Else
                        Rect_1.Y = Y + Add_Line + 12 * (I - 15)
                        Rect_1.X = X + 283
                        C1PdfDocument1.DrawString(Month_5(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    End If
                End If
            Next
            For I = 1 To Month_6.Count
                If Val(Month_6(I).Text) > 0 Then
                    If I < 16 Then
                        Rect_1.Y = Y + Add_Line + 12 * I
                        Rect_1.X = X + 372
                        C1PdfDocument1.DrawString(Month_6(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    Else
                        Rect_1.Y = Y + Add_Line + 12 * (I - 15)
                        Rect_1.X = X + 468
                        C1PdfDocument1.DrawString(Month_6(I).Text, Ft_11, Brushes.Black, Rect_1, sf_3)
                    End If
                End If
            Next
            ' Totals for the second block fall at 364 + 204 = 568.
            Rect_1.Y = Y + Add_Line + 204
            Rect_1.X = X + 104
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(4).Text, "Total", ""), Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.X = X + 283
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(5).Text, "Total", ""), Ft_11, Brushes.Black, Rect_1, sf_3)
            Rect_1.X = X + 468
            C1PdfDocument1.DrawString(Replace(TotalMounths_2(6).Text, "Total", ""), Ft_11, Brushes.Black, Rect_1, sf_3)

        Finally
            ' As in PrintPage_2, all four objects are queued on m_PrintResources whether or not
            ' drawing completed.
            m_PrintResources.AddRange(New IDisposable() {p, Ft_11, Ft_8, sf_3})
        End Try


    End Sub
End Class
