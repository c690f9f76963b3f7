' Builds one printed page of the form for PR_941_22 inside C1PdfDocument1 by laying text taken
' from the form's TextBox controls over a full-page background image. It reads shared state from
' outside the routine: g_Quarter decides where a single "X" mark goes, and m_PrintResources takes
' the image and fonts once drawing ends. A page has to be added to the document before anything is
' drawn, because each DrawImage and DrawString call goes to the document's current page. Most
' values are grouped into rows 18 points apart, and money-style fields are right-aligned with
' their periods removed.
Imports System.IO
Imports WELSANOR
Imports System.Data.SqlClient
Imports C1.Win.C1BarCode

Partial Friend Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Schedule_B Printout Subroutine"
    ''' <summary>
    ''' Adds one new page to C1PdfDocument1 with the form image stretched over the whole page, then
    ''' writes the field values over it at fixed positions. Every position is lft or hght plus a
    ''' constant, so changing those two shifts all the printed fields together. Any exception stops
    ''' the drawing and goes to ActPrint_Click, which reports it and saves no form.
    ''' </summary>
    Private Sub PrintPage_ScheduleB()
        ' Courier New is monospaced, so every character takes the same width and a value's printed
        ' length depends only on how many characters it has; sizes are in points.
        Dim Font As Font = New Font("Courier New", 11) 'Font object for the voucher data
        Dim Font8 As Font = New Font("Courier New", 8) 'Font object for the CO ACcount Nos... in 8 font size

        Dim TopRect As RectangleF
        ' Both offsets start at zero, so each constant added to them below is the page coordinate
        ' itself.
        Dim lft As Integer = 0
        Dim hght As Integer = 0

        TopRect = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()
        Dim img As Image = Nothing
        Try

            ' Every later drawing call goes to this new page, so calling the routine again appends
            ' another page rather than redrawing the current one.
            C1PdfDocument1.NewPage()
            ' When the picture box has been scrolled above the panel's top edge (negative Y), the
            ' panel's scroll position is set back to the origin; this changes only the on-screen
            ' view, not the PDF.
            If C1PictureBox3.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            ' The background comes from the project resources; the image object is kept in img so
            ' that the Finally block can pass it to m_PrintResources.
            img = My.Resources.f941sb_17
            'PDF file will be created with portrait setting
            'White space will be shown in landscape form if printed.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Vertical centring means each Y offset is the top of a 25-point-high box, and the
            ' text sits in its middle: a box at Y 85 has its text centred at 97.5.
            sf.LineAlignment = StringAlignment.Center

            ' Near alignment starts each header value at the left edge of its box, so the X
            ' offsets below are where the first character begins.
            sf.Alignment = StringAlignment.Near
            ' RectangleF is a structure, so the X and Y assignments that follow change only this
            ' local copy; the 250 by 25 size is kept for every header field until the rectangle is
            ' replaced.
            TopRect = New RectangleF(lft, hght, 250, 25)

            ' Nine values share one row, each drawn in its own box, with X steps of 25 to 27
            ' points except for a 35-point gap after the second value; each box is 250 wide, so a
            ' value longer than one step will overlap the next one.
            TopRect.Y = hght + 85
            TopRect.X = lft + 153
            C1PdfDocument1.DrawString(TextBox53.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 180
            C1PdfDocument1.DrawString(TextBox169.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 215
            C1PdfDocument1.DrawString(TextBox170.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 241
            C1PdfDocument1.DrawString(TextBox171.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 267
            C1PdfDocument1.DrawString(TextBox172.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 292
            C1PdfDocument1.DrawString(TextBox173.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 319
            C1PdfDocument1.DrawString(TextBox174.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 344
            C1PdfDocument1.DrawString(TextBox175.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 370
            C1PdfDocument1.DrawString(TextBox176.Text, Font, Brushes.Black, TopRect, sf)

            ' A single value on its own row, left-aligned at X 135.
            TopRect.Y = hght + 110
            TopRect.X = lft + 135
            C1PdfDocument1.DrawString(TextBox54.Text, Font, Brushes.Black, TopRect, sf)

            ' Four values in one row at X 150, 176, 202 and 228, about 26 points apart, drawn the
            ' same way as the row above.
            TopRect.Y = hght + 135
            TopRect.X = lft + 150
            C1PdfDocument1.DrawString(TextBox55.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 176
            C1PdfDocument1.DrawString(TextBox177.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 202
            C1PdfDocument1.DrawString(TextBox178.Text, Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 228
            C1PdfDocument1.DrawString(TextBox179.Text, Font, Brushes.Black, TopRect, sf)

            ' g_Quarter picks one of four Y positions 18 points apart, all at X 424; for example,
            ' 3 puts the "X" box top at 136, so the mark is centred at 148.5. Any value other than
            ' 1 to 4 matches no case and draws no mark.
            Select Case g_Quarter
                Case 1
                    TopRect.Y = hght + 100
                    TopRect.X = lft + 424
                    C1PdfDocument1.DrawString("X", Font, Brushes.Black, TopRect, sf)
                Case 2
                    TopRect.Y = hght + 118
                    TopRect.X = lft + 424
                    C1PdfDocument1.DrawString("X", Font, Brushes.Black, TopRect, sf)
                Case 3
                    TopRect.Y = hght + 136
                    TopRect.X = lft + 424
                    C1PdfDocument1.DrawString("X", Font, Brushes.Black, TopRect, sf)
                Case 4
                    TopRect.Y = hght + 154
                    TopRect.X = lft + 424
                    C1PdfDocument1.DrawString("X", Font, Brushes.Black, TopRect, sf)
            End Select

            ' From here on a narrower 110 by 25 box is used for the numeric grid, and the shared
            ' StringFormat stays right-aligned for the rest of the routine, so any field added
            ' later prints right-aligned unless Alignment is set again.
            TopRect = New RectangleF(lft, hght, 110, 25)
            sf.Alignment = StringAlignment.Far
            ' First block of the grid: eight rows 18 points apart (Y 245 to 371) with four columns
            ' at X 23, 123, 223 and 323. With right alignment each value ends at X plus 110, that
            ' is at 133, 233, 333 and 433. The TextBox numbers run down each column: 56 to 63 in
            ' the first column, 64 to 71 in the second, 72 to 79 in the third, and 80 to 86 in the
            ' fourth.
            TopRect.Y = hght + 245
            TopRect.X = lft + 23
            ' Replace removes every period in the text, so "1250.00" prints as "125000", while
            ' commas and other characters are kept; an empty box prints nothing.
            C1PdfDocument1.DrawString(Replace(TextBox56.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox64.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox72.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox80.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 263
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox57.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox65.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox73.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox81.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 281
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox58.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox66.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox74.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox82.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 299
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox59.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox67.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox75.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox83.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 317
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox60.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox68.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox76.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox84.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 335
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox61.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox69.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox77.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox85.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 353
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox62.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox70.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox78.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox86.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            ' The last row of this block draws three columns, not four; the fourth column ends
            ' with TextBox86 at Y 353.
            TopRect.Y = hght + 371
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox63.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox71.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox79.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            ' Second block, laid out like the first: rows at Y 404 to 530, 18 points apart, with
            ' TextBox88 to 95, 96 to 103, 104 to 111 and 112 to 118 going down the four columns.
            TopRect.Y = hght + 404
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox88.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox96.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox104.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox112.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 422
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox89.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox97.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox105.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox113.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 440
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox90.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox98.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox106.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox114.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 458
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox91.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox99.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox107.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox115.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 476
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox92.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox100.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox108.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox116.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 494
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox93.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox101.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox109.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox117.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 512
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox94.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox102.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox110.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox118.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            ' As in the first block, the last row has three columns, because the fourth column's
            ' last value, TextBox118, sits at Y 512.
            TopRect.Y = hght + 530
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox95.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox103.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox111.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            ' Third block, laid out like the other two: rows at Y 560 to 686, with TextBox120 to
            ' 127, 128 to 135, 136 to 143 and 144 to 150 going down the four columns.
            TopRect.Y = hght + 560
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox120.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox128.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox136.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox144.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 578
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox121.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox129.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox137.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox145.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 596
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox122.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox130.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox138.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox146.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 614
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox123.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox131.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox139.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox147.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 632
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox124.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox132.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox140.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox148.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 650
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox125.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox133.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox141.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox149.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            TopRect.Y = hght + 668
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox126.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox134.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox142.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 323
            C1PdfDocument1.DrawString(Replace(TextBox150.Text, ".", ""), Font, Brushes.Black, TopRect, sf)


            ' The final grid row again has three columns, since the fourth column ends with
            ' TextBox150 at Y 668.
            TopRect.Y = hght + 686
            TopRect.X = lft + 23
            C1PdfDocument1.DrawString(Replace(TextBox127.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 123
            C1PdfDocument1.DrawString(Replace(TextBox135.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.X = lft + 223
            C1PdfDocument1.DrawString(Replace(TextBox143.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

            ' X is set once, and only Y changes for the four values below, so all of them end at
            ' the same right edge, 460 plus 110, which is 570. One value sits beside each of the
            ' three blocks (Y 270, 425 and 580) and the last one, at Y 715, is below the third
            ' block.
            TopRect.X = lft + 460
            TopRect.Y = hght + 270
            ' This is drawn with the same period-stripping and right alignment as the grid cells,
            ' so the digits line up on the right like the columns to its left.
            C1PdfDocument1.DrawString(Replace(TextBox87.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.Y = hght + 425
            C1PdfDocument1.DrawString(Replace(TextBox119.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.Y = hght + 580
            C1PdfDocument1.DrawString(Replace(TextBox151.Text, ".", ""), Font, Brushes.Black, TopRect, sf)
            TopRect.Y = hght + 715
            C1PdfDocument1.DrawString(Replace(TextBox152.Text, ".", ""), Font, Brushes.Black, TopRect, sf)

        Finally
            ' This runs whether drawing finished or failed, so the image and both fonts are always
            ' handed to m_PrintResources instead of being disposed here. If the failure happened
            ' before the resource image was loaded, img is still Nothing and that is what goes
            ' into the array.
            m_PrintResources.AddRange(New IDisposable() {img, Font, Font8})
        End Try
    End Sub
#End Region
End Class
