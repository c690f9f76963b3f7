' Draws one page of the form into C1PdfDocument1. It resets the panel's scroll and adds a page. It
' then stretches a background image, chosen by g_Year, over the whole page and overlays text at
' fixed page coordinates: header fields first, then daily values and totals from six month
' collections arranged as two tables of three months each. A single RectangleF is moved between
' draws, and each table reuses the same six column X positions. The fonts, the format and the
' image are not disposed here; they are handed to m_PrintResources, so disposal is left to
' whatever releases that list after the document is finished.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports System.Collections.ObjectModel

Imports C1.Win.C1FlexGrid
Imports AxAcroPDFLib

Partial Friend Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "F943 (Annual Return PR) 1st Page"
    ''' <summary>
    ''' Adds one page to C1PdfDocument1 and draws the form image, the header fields, six monthly day
    ''' tables and six totals. Any exception ends drawing and is reported by ActPrint_Click, which
    ''' then saves no document.
    ''' </summary>
    Private Sub PrintPage_3()

        Dim f1 As New Font("Times New Roman", 11)
        Dim f2 As New Font("Times New Roman", 8)
        Dim i As Integer, J As Integer
        Dim SC, Num As Decimal
        Dim PageLeft As Integer = 0, PageTop As Integer = 0
        ' This full-page rectangle is replaced before any text is drawn; it only serves as the
        ' declared working box.
        Dim Rectangle As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim FMT As New System.Drawing.StringFormat
        SC = 725 / 1000

        Num = (713 / 1000)
        Dim pic24 As System.Drawing.Image = Nothing

        Try
            Dim rec As Rectangle = C1PictureBox5.Bounds
            Dim location As Point = rec.Location

            '---------------------------------------------------------------
            If location.Y < 0 Then

                ' A negative Bounds.Y means the panel has scrolled the picture box above its top
                ' edge; resetting AutoScrollPosition to the origin scrolls the panel back to the
                ' start before the page is built.
                Panel5.AutoScrollPosition = New Point(0, 0)
            End If
            '---------------------------------------------------------------
            Me.C1PdfDocument1.NewPage()

            ' Only 2025 and 2026 assign a background here; for any other year pic24 stays Nothing
            ' when it reaches DrawImage.
            Select Case g_Year

                Case 2025, 2026
                    pic24 = My.Resources._24_f943a_1


            End Select

            ' The image is stretched to the page rectangle, so every offset below is measured
            ' against the form image in page units.
            Me.C1PdfDocument1.DrawImage(pic24, Me.C1PdfDocument1.PageRectangle)

            ' Header text is vertically centred in its 25-unit-high box and left-aligned from its
            ' X offset.
            FMT.LineAlignment = StringAlignment.Center
            FMT.Alignment = StringAlignment.Near

            Rectangle = New RectangleF(PageLeft, PageTop, 250, 25)
            Dim SignItemIndex As Integer = 0


            SignItemIndex = 0
            ' The first header row is at Y 53, where items 0 to 3 of myTextBoxArray2 are drawn 13
            ' units apart, at X 510, 523, 536 and 549.
            Rectangle.Y = PageTop + (53)

            '************************************* Header ************************************** Start
            Rectangle.X = PageLeft + (510)
            Me.C1PdfDocument1.DrawString(myTextBoxArray2(SignItemIndex).Text, f1, Brushes.Black, Rectangle, FMT)
            Rectangle.X = PageLeft + (523)
            Me.C1PdfDocument1.DrawString(myTextBoxArray2(SignItemIndex + 1).Text, f1, Brushes.Black, Rectangle, FMT)
            Rectangle.X = PageLeft + (536)
            Me.C1PdfDocument1.DrawString(myTextBoxArray2(SignItemIndex + 2).Text, f1, Brushes.Black, Rectangle, FMT)
            Rectangle.X = PageLeft + (549)
            Me.C1PdfDocument1.DrawString(myTextBoxArray2(SignItemIndex + 3).Text, f1, Brushes.Black, Rectangle, FMT)

            Rectangle.Y = PageTop + (85)

            Rectangle.X = PageLeft + (40)
            Me.C1PdfDocument1.DrawString(TextBox48.Text, f1, Brushes.Black, Rectangle, FMT)

            Rectangle.X = PageLeft + (410)
            Me.C1PdfDocument1.DrawString(TextBox49.Text, f1, Brushes.Black, Rectangle, FMT)


            '************************************* Header ****************************************** End


            Rectangle = New RectangleF(PageLeft, PageTop, 110, 25)
            ' Day amounts use a 110-wide box with Far alignment, so each value ends at X + 110 and
            ' the digits line up on the right.
            Dim itemTop As Integer = 0
            FMT.Alignment = StringAlignment.Far
            itemTop = 137
            '************************************* Table 1 ****************************************** Start
            For J = 1 To Month_1.Count
                ' Val returns 0 for blank or non-numeric text and keeps the sign of negative text,
                ' so blank, zero and negative days are not drawn and those cells stay empty on the
                ' form.
                If (Val(Month_1.Item(J).Text)) > 0 Then
                    ' The collections are read from index 1, and days 1 to 15 fill a left column
                    ' by row J. Days 16 and up fill a right column at row J - 15, so day 16 shares
                    ' day 1's row. For example, J = 31 gives Y = 137 + 12 * 16 = 329 and X = 104.
                    If J < 16 Then
                        Rectangle.Y = PageTop + itemTop + (12 * J)
                        Rectangle.X = PageLeft + (10)
                        Me.C1PdfDocument1.DrawString(Month_1.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)

                    Else
                        Rectangle.Y = PageTop + itemTop + (12 * (J - 15))
                        Rectangle.X = PageLeft + (104)
                        Me.C1PdfDocument1.DrawString(Month_1.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)
                    End If
                End If
            Next

            ' Month 2 uses the same rows as month 1, shifted to the column pair at X 190 and 283.
            For J = 1 To Month_2.Count
                If (Val(Month_2.Item(J).Text)) > 0 Then
                    If J < 16 Then
                        Rectangle.Y = PageTop + itemTop + (12 * J)
                        Rectangle.X = PageLeft + (190)
                        Me.C1PdfDocument1.DrawString(Month_2.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)

                    Else
                        Rectangle.Y = PageTop + itemTop + (12 * (J - 15))
                        Rectangle.X = PageLeft + (283)
                        Me.C1PdfDocument1.DrawString(Month_2.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)
                    End If
                End If
            Next

            ' Month 3 uses the column pair at X 372 and 468.
            For J = 1 To Month_3.Count
                If (Val(Month_3.Item(J).Text)) > 0 Then
                    If J < 16 Then
                        Rectangle.Y = PageTop + itemTop + (12 * J)
                        Rectangle.X = PageLeft + (372)
                        Me.C1PdfDocument1.DrawString(Month_3.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)

                    Else
                        Rectangle.Y = PageTop + itemTop + (12 * (J - 15))
                        Rectangle.X = PageLeft + (468)
                        Me.C1PdfDocument1.DrawString(Month_3.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)
                    End If
                End If
            Next


            ' The totals row is at 137 + 204 = 341, one 12-unit step below day 31's row at 329.
            ' Each total sits under the right-hand column of its month.
            Rectangle.Y = PageTop + itemTop + 204
            Rectangle.X = PageLeft + (104)
            ' TotalMounths_2 items 1 to 3 hold the totals for the first three months, in the same
            ' order as Month_1 to Month_3.
            Me.C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(1).Text, "", ""), f1, Brushes.Black, Rectangle, FMT)

            Rectangle.X = PageLeft + (283)
            Me.C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(2).Text, "", ""), f1, Brushes.Black, Rectangle, FMT)

            Rectangle.X = PageLeft + (468)
            Me.C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(3).Text, "", ""), f1, Brushes.Black, Rectangle, FMT)


            '************************************* Table 1 *********************************************** End

            '************************************* Table 2 *********************************************** Start

            itemTop = 364


            ' Table 2 starts 227 units lower, with itemTop 364, and repeats table 1's row and
            ' column arithmetic for months 4 to 6.
            For J = 1 To Month_4.Count
                If (Val(Month_4.Item(J).Text)) > 0 Then
                    If J < 16 Then
                        Rectangle.Y = PageTop + itemTop + (12 * J)
                        Rectangle.X = PageLeft + (10)
                        Me.C1PdfDocument1.DrawString(Month_4.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)

                    Else
                        Rectangle.Y = PageTop + itemTop + (12 * (J - 15))
                        Rectangle.X = PageLeft + (104)
                        Me.C1PdfDocument1.DrawString(Month_4.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)
                    End If
                End If
            Next

            For J = 1 To Month_5.Count
                If (Val(Month_5.Item(J).Text)) > 0 Then
                    If J < 16 Then
                        Rectangle.Y = PageTop + itemTop + (12 * J)
                        Rectangle.X = PageLeft + (190)
                        Me.C1PdfDocument1.DrawString(Month_5.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)

                    Else
                        Rectangle.Y = PageTop + itemTop + (12 * (J - 15))
                        Rectangle.X = PageLeft + (283)
                        Me.C1PdfDocument1.DrawString(Month_5.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)
                    End If
                End If
            Next

            For J = 1 To Month_6.Count
                If (Val(Month_6.Item(J).Text)) > 0 Then
                    If J < 16 Then
                        Rectangle.Y = PageTop + itemTop + (12 * J)
                        Rectangle.X = PageLeft + (372)
                        Me.C1PdfDocument1.DrawString(Month_6.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)

                    Else
                        Rectangle.Y = PageTop + itemTop + (12 * (J - 15))
                        Rectangle.X = PageLeft + (468)
                        Me.C1PdfDocument1.DrawString(Month_6.Item(J).Text, f1, Brushes.Black, Rectangle, FMT)
                    End If
                End If
            Next


            ' The second totals row lands at 364 + 204 = 568 and uses TotalMounths_2 items 4 to 6.
            Rectangle.Y = PageTop + itemTop + 204
            Rectangle.X = PageLeft + (104)
            Me.C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(4).Text, "", ""), f1, Brushes.Black, Rectangle, FMT)

            Rectangle.X = PageLeft + (283)
            Me.C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(5).Text, "", ""), f1, Brushes.Black, Rectangle, FMT)

            Rectangle.X = PageLeft + (468)
            Me.C1PdfDocument1.DrawString(Replace(TotalMounths_2.Item(6).Text, "", ""), f1, Brushes.Black, Rectangle, FMT)

            '************************************* Table 2 *********************************************** End

        Finally
            ' Finally runs even when a draw throws, so whatever was created up to that point is
            ' still registered for later disposal. pic24 may still be Nothing in this array.
            m_PrintResources.AddRange(New IDisposable() {pic24, FMT, f1, f2})
        End Try

    End Sub
#End Region
End Class
