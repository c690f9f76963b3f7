' Renders one PDF page for the form by stretching a stored page image over the whole page and then
' drawing the current Text of many TextBox controls on top at fixed coordinates, so each value
' lands in its place on that image. PrintPage_ScheduleB reads only the on-screen controls and
' g_Quarter, so those must hold their final values before it runs. It does no arithmetic and
' prints every value exactly as the text box shows it, with only "$" stripped from amounts. It
' appends a page to C1PdfDocument1 without clearing or saving the document. It hands its fonts,
' string format and image to m_PrintResources rather than disposing them.
Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Draws in three phases that share one RectangleF and one StringFormat: left-aligned header
    ''' fields, a quarter mark, then right-aligned amount columns. Each phase mostly moves only
    ''' rec.X and rec.Y, so every draw call uses whatever size and alignment the earlier steps left
    ''' behind.
    ''' </summary>
    Private Sub PrintPage_ScheduleB()

        ' Every string on the page is drawn with fontL, so changing its size affects all fields at
        ' once while the coordinates stay fixed.
        Dim fontL As New Font("Arial", 11)
        Dim fontS As New Font("Arial", 8)
        Dim rec As RectangleF
        Dim sf As StringFormat
        ' x and y stay 0 throughout, so each position below is an absolute offset from the page's
        ' top-left; giving them other values would shift every field by the same amount.
        Dim x As Integer = 0
        Dim y As Integer = 0

        rec = C1PdfDocument1.PageRectangle
        sf = New StringFormat

        Dim img As Image
        Try
            ' img gets a value first so the Finally block can read it even if NewPage or the
            ' scroll reset throws before the resource is loaded.
            img = Nothing

            ' Adds a page to whatever C1PdfDocument1 already holds; all later draw calls go to
            ' this new page.
            C1PdfDocument1.NewPage()
            ' When the picture box's top is above the visible area (negative Y), the panel is
            ' scrolled back to its origin; this changes only the on-screen view, since the PDF is
            ' built from TextBox text and fixed numbers, not control positions.
            If C1PictureBox3.Bounds.Location.Y < 0 Then
                Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            img = My.Resources.f941sb_17
            ' Stretching the image to PageRectangle makes it fill the page exactly, so every
            ' coordinate below is tied to the image as scaled to this page; a different page size
            ' would move the image but not the text.
            Me.C1PdfDocument1.DrawImage(img, Me.C1PdfDocument1.PageRectangle)

            ' Header fields are left-aligned and vertically centred in their rectangle;
            ' LineAlignment is never changed afterwards, so every later field is centred
            ' vertically too.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Header rectangles are 250 wide and 25 high, and with Near alignment text starts at
            ' rec.X, so only the hand-set X values keep neighbouring cells apart; along the row at
            ' y 85 the gaps are 27, 35, 26, 26, 25, 27, 25 and 26.
            rec = New RectangleF(x, y, 250, 25)
            rec.Y = y + 85
            rec.X = x + 153
            Me.C1PdfDocument1.DrawString(Me.TextBox53.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 180
            Me.C1PdfDocument1.DrawString(Me.TextBox169.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 215
            Me.C1PdfDocument1.DrawString(Me.TextBox170.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 241
            Me.C1PdfDocument1.DrawString(Me.TextBox171.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 267
            Me.C1PdfDocument1.DrawString(Me.TextBox172.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 292
            Me.C1PdfDocument1.DrawString(Me.TextBox173.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 319
            Me.C1PdfDocument1.DrawString(Me.TextBox174.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 344
            Me.C1PdfDocument1.DrawString(Me.TextBox175.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 370
            Me.C1PdfDocument1.DrawString(Me.TextBox176.Text, fontL, Brushes.Black, rec, sf)

            ' A single field on its own row at y 110, starting at x 135.
            rec.Y = y + 110
            rec.X = x + 135
            Me.C1PdfDocument1.DrawString(Me.TextBox54.Text, fontL, Brushes.Black, rec, sf)
            ' The row at y 135 holds four cells 26 apart, at x 150, 176, 202 and 228.
            rec.Y = y + 135
            rec.X = x + 150
            Me.C1PdfDocument1.DrawString(Me.TextBox55.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 176
            Me.C1PdfDocument1.DrawString(Me.TextBox177.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 202
            Me.C1PdfDocument1.DrawString(Me.TextBox178.Text, fontL, Brushes.Black, rec, sf)
            rec.X = x + 228
            Me.C1PdfDocument1.DrawString(Me.TextBox179.Text, fontL, Brushes.Black, rec, sf)

            ' Only g_Quarter values 1 to 4 draw a mark: the X stays at x 424 and moves down 18 per
            ' quarter, so y = 82 + 18 * g_Quarter, and quarter 3 gives 136. Any other value leaves
            ' the page without a mark and raises no error.
            Select Case g_Quarter
                Case 1
                    rec.Y = y + 100
                    rec.X = x + 424
                    Me.C1PdfDocument1.DrawString("X", fontL, Brushes.Black, rec, sf)
                Case 2
                    rec.Y = y + 118
                    rec.X = x + 424
                    Me.C1PdfDocument1.DrawString("X", fontL, Brushes.Black, rec, sf)
                Case 3
                    rec.Y = y + 136
                    rec.X = x + 424
                    Me.C1PdfDocument1.DrawString("X", fontL, Brushes.Black, rec, sf)
                Case 4
                    rec.Y = y + 154
                    rec.X = x + 424
                    Me.C1PdfDocument1.DrawString("X", fontL, Brushes.Black, rec, sf)
            End Select

            ' Amount cells get a fresh 110 by 25 rectangle; keeping the header width of 250 would
            ' push right-aligned text 140 past its column, for example ending at 373 instead of
            ' 233 for the cell at x 123.
            rec = New RectangleF(x, y, 110, 25)
            ' From here on text is right-aligned, so a cell at x 23 ends at 133, and cells at 123,
            ' 223 and 323 end at 233, 333 and 433. The header draws must stay above this line
            ' because sf is shared.
            sf.Alignment = StringAlignment.Far
            ' Three blocks of eight rows follow, each row 18 below the last: 245 to 371, 404 to
            ' 530 and 560 to 686. Within a block each column reads consecutive TextBox numbers top
            ' to bottom; the first block uses 56-63, 64-71, 72-79 and 80-86.
            rec.Y = y + 245
            rec.X = x + 23
            ' Replace removes every "$" and nothing else, so "$1,250.00" prints as "1,250.00";
            ' commas, spaces and minus signs pass through unchanged.
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox56.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox64.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox72.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox80.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            ' Each row repeats the same four X positions; only Y grows by 18, and each column's
            ' TextBox number grows by one.
            rec.Y = y + 263
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox57.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox65.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox73.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox81.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 281
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox58.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox66.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox74.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox82.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 299
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox59.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox67.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox75.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox83.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 317
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox60.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox68.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox76.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox84.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 335
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox61.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox69.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox77.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox85.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 353
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox62.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox70.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox78.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox86.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            ' The eighth row of each block fills only the first three columns, so the column at x
            ' 323 has seven cells per block: 80-86, 112-118 and 144-150.
            rec.Y = y + 371
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox63.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox71.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox79.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            ' The second block starts 33 below the first block's last row (371 + 33 = 404) rather
            ' than the usual 18, and reads TextBox88 to TextBox118.
            rec.Y = y + 404
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox88.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox96.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox104.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox112.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 422
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox89.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox97.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox105.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox113.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 440
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox90.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox98.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox106.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox114.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 458
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox91.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox99.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox107.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox115.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 476
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox92.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox100.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox108.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox116.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 494
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox93.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox101.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox109.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox117.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 512
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox94.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox102.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox110.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox118.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            ' Last row of the second block, again with three cells, ending at TextBox111.
            rec.Y = y + 530
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox95.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox103.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox111.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            ' The third block starts 30 below the second (530 + 30 = 560) and reads TextBox120 to
            ' TextBox150.
            rec.Y = y + 560
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox120.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox128.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox136.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox144.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 578
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox121.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox129.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox137.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox145.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 596
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox122.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox130.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox138.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox146.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 614
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox123.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox131.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox139.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox147.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 632
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox124.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox132.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox140.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox148.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 650
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox125.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox133.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox141.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox149.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            rec.Y = y + 668
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox126.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox134.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox142.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 323
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox150.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            ' Last row of the third block and its three cells, TextBox127, TextBox135 and
            ' TextBox143.
            rec.Y = y + 686
            rec.X = x + 23
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox127.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 123
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox135.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.X = x + 223
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox143.Text, "$", ""), fontL, Brushes.Black, rec, sf)

            ' The four remaining values share one column at x 460, right-aligned so they end at
            ' 570, and only Y changes between them. TextBox87, TextBox119 and TextBox151 are the
            ' numbers just after each block's range, and sit at y 270, 425 and 580, inside the
            ' span of their own block.
            rec.X = x + 460
            rec.Y = y + 270
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox87.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.Y = y + 425
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox119.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            rec.Y = y + 580
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox151.Text, "$", ""), fontL, Brushes.Black, rec, sf)
            ' At y 715, 29 below the third block's last row at 686, this is the lowest string
            ' drawn on the page.
            rec.Y = y + 715
            Me.C1PdfDocument1.DrawString(Replace(Me.TextBox152.Text, "$", ""), fontL, Brushes.Black, rec, sf)
        Finally
            ' Nothing is disposed here: the image, both fonts and the string format are added to
            ' m_PrintResources, so they outlive this method, and whoever owns that list decides
            ' when they are released. Because this is a Finally block, the hand-over also happens
            ' when a draw call throws.
            m_PrintResources.AddRange(New IDisposable() {img, fontL, fontS, sf})
        End Try

    End Sub


End Class
