' Draws one PDF page of a form: a background image that fills the page, then the text of this
' window's text boxes placed at fixed coordinates over it. PrintPage_3 appends a page to
' C1PdfDocument1, takes the background from a file under g_strPayrollImagePath or falls back to an
' embedded resource, and then writes three kinds of text. Identifying fields go in left-aligned at
' the top, a single mark is placed according to g_Quarter, and money amounts go in right-aligned
' in three blocks of four columns with a separate totals column. Every amount passes through
' ConvertPrintingAmount before it is drawn. The fonts, string format and image created here are
' not disposed in this method but added to m_PrintResources, so they stay alive after it returns.
Imports C1.Win.C1FlexGrid

Partial Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Each call adds exactly one page to C1PdfDocument1 and draws everything onto it. Every
    ''' position is a constant offset from xpos and ypos, so the layout only matches the background
    ''' if that image keeps its expected proportions.
    ''' </summary>
    Private Sub PrintPage_3()
        ' Every string drawn on this page uses this 11-size font. Its family name comes from the
        ' eHJNYN113 lookup.
        Dim MyFont As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598774), 11)
        ' This 8-size font is created here and passed to m_PrintResources together with the other
        ' objects when the method ends.
        Dim myFont1 As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598800), 8)
        Dim bounds As New RectangleF()
        Dim fm As StringFormat
        ' Both offsets stay 0. Because every X and Y below is computed as xpos or ypos plus a
        ' constant, changing them would shift the whole overlay as a unit while keeping the
        ' relative spacing.
        Dim xpos, ypos As Integer
        xpos = 0
        ypos = 0

        bounds = C1PdfDocument1.PageRectangle
        fm = New StringFormat
        ' Starting with Nothing lets the Finally block refer to img even when loading fails. In
        ' that case Nothing is what goes into the resource list.
        Dim img As Image = Nothing
        Try
            ' The page is added before any drawing, so the background and all text land on a fresh
            ' page after any pages already in the document.
            C1PdfDocument1.NewPage()
            ' A negative Y means the picture box's top lies above the panel's visible origin.
            ' Setting AutoScrollPosition to (0,0) scrolls the panel back to its top. When Y is
            ' zero or positive, the scroll position is left alone.
            If C1PictureBox3.Bounds.Location.Y < 0 Then
                Panel3.AutoScrollPosition = New Point(0, 0)
            End If

            ' A file under g_strPayrollImagePath takes precedence over the built-in image. The
            ' existence check and the load each build their path from a separate eHJNYN113 call.
            If My.Computer.FileSystem.FileExists(g_strPayrollImagePath & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598826)) Then
                ' Image.FromFile keeps the file open until the image is disposed. Releasing it
                ' therefore depends on how m_PrintResources is handled later.
                img = Image.FromFile(g_strPayrollImagePath & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598858))
            Else
                ' The embedded resource is used only when the file check fails, so the page always
                ' gets a background unless loading throws.
                img = My.Resources.f941_sb_24
            End If
            ' The image is scaled to PageRectangle so that it covers the whole page. All text
            ' coordinates that follow are positions on this scaled image.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Center line alignment places the text halfway down each 25-tall box. For example, a
            ' box at Y 85 puts the text's vertical centre at 97.5.
            fm.LineAlignment = StringAlignment.Center
            fm.Alignment = StringAlignment.Near

            ' The header boxes are 250 wide with Near alignment, so each text starts at its box's
            ' left X and extends rightward.
            bounds = New RectangleF(xpos, ypos, 250, 25)

            ' Nine single fields share the row at Y 85. Their X values step by about 26 (153, 180,
            ' 215 … 370), so the 250-wide boxes overlap and each text begins at its own X.
            bounds.Y = ypos + 85
            bounds.X = xpos + 153
            C1PdfDocument1.DrawString(TextBox53.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 180
            C1PdfDocument1.DrawString(TextBox169.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 215
            C1PdfDocument1.DrawString(TextBox170.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 241
            C1PdfDocument1.DrawString(TextBox171.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 267
            C1PdfDocument1.DrawString(TextBox172.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 292
            C1PdfDocument1.DrawString(TextBox173.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 319
            C1PdfDocument1.DrawString(TextBox174.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 344
            C1PdfDocument1.DrawString(TextBox175.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 370
            C1PdfDocument1.DrawString(TextBox176.Text, MyFont, Brushes.Black, bounds, fm)

            ' TextBox54 gets a row of its own at Y 110, starting a little further left at X 135.
            bounds.Y = ypos + 110
            bounds.X = xpos + 135
            C1PdfDocument1.DrawString(TextBox54.Text, MyFont, Brushes.Black, bounds, fm)
            ' Four more fields share Y 135, spaced 26 apart at X 150, 176, 202 and 228.
            bounds.Y = ypos + 135
            bounds.X = xpos + 150
            C1PdfDocument1.DrawString(TextBox55.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 176
            C1PdfDocument1.DrawString(TextBox177.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 202
            C1PdfDocument1.DrawString(TextBox178.Text, MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 228
            C1PdfDocument1.DrawString(TextBox179.Text, MyFont, Brushes.Black, bounds, fm)

            ' The mark's Y is 100 + 18 × (quarter − 1) at a fixed X of 424. For example, g_Quarter
            ' = 3 gives 100 + 36 = 136. A value outside 1–4 matches no Case, so no mark is drawn
            ' and no error is raised.
            Select Case g_Quarter
                Case 1
                    bounds.Y = ypos + 100
                    bounds.X = xpos + 424
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598890), MyFont, Brushes.Black, bounds, fm)
                Case 2
                    bounds.Y = ypos + 118
                    bounds.X = xpos + 424
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598896), MyFont, Brushes.Black, bounds, fm)
                Case 3
                    bounds.Y = ypos + 136
                    bounds.X = xpos + 424
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598902), MyFont, Brushes.Black, bounds, fm)
                Case 4
                    bounds.Y = ypos + 154
                    bounds.X = xpos + 424
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598908), MyFont, Brushes.Black, bounds, fm)
            End Select
            ' Amount boxes are 110 wide. Their left edges at X 23, 123, 223 and 323 put the right
            ' edges at 133, 233, 333 and 433. Since columns are 100 apart, neighbouring boxes
            ' overlap by 10.
            bounds = New RectangleF(xpos, ypos, 110, 25)
            ' Far alignment right-justifies each amount against its box's right edge, so values of
            ' different lengths line up on the digits. This setting stays in force for every
            ' remaining string, including the totals column.
            fm.Alignment = StringAlignment.Far

            ' The first block has eight rows 18 apart, from Y 245 to 371. Text box numbers run
            ' down the columns: the first column uses TextBox56–63, the second 64–71, the third
            ' 72–79 and the fourth 80–86.
            bounds.Y = ypos + 245
            bounds.X = xpos + 23
            ' Every amount is passed through ConvertPrintingAmount with 2 and False, and the
            ' string it returns is what gets printed. The raw text box content never reaches the
            ' page directly.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox56.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox64.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox72.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox80.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 263
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox57.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox65.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox73.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox81.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 281
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox58.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox66.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox74.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox82.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 299
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox59.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox67.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox75.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox83.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 317
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox60.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox68.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox76.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox84.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 335
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox61.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox69.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox77.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox85.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 353
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox62.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox78.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox86.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            ' The block's last row at Y 371 has only three columns, so the fourth column holds
            ' seven entries instead of eight.
            bounds.Y = ypos + 371
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox63.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox71.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox79.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            ' The second block starts 33 below the first block's last row, rather than the usual
            ' 18. It runs from Y 404 to 530 and uses TextBox88–95, 96–103, 104–111 and 112–118 by
            ' column.
            bounds.Y = ypos + 404
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox88.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox96.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox104.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox112.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 422
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox89.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox97.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox105.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox113.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 440
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox90.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox98.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox106.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox114.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 458
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox91.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox99.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox107.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox115.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 476
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox92.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox100.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox108.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox116.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 494
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox93.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox101.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox109.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox117.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 512
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox94.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox102.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox110.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox118.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            ' As in the first block, the final row at Y 530 fills only the first three columns.
            bounds.Y = ypos + 530
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox95.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox103.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox111.Text, 2, False), MyFont, Brushes.Black, bounds, fm)


            ' The third block begins at Y 560, 30 below the previous row, and runs to 686. Its
            ' columns use TextBox120–127, 128–135, 136–143 and 144–150.
            bounds.Y = ypos + 560
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox120.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox128.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox136.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox144.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 578
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox121.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox129.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox137.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox145.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 596
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox122.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox130.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox138.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox146.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 614
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox123.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox131.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox139.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox147.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 632
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox124.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox132.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox140.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox148.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 650
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox125.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox133.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox141.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox149.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            bounds.Y = ypos + 668
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox126.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox134.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox142.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox150.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            ' The final row at Y 686 again has three entries, which leaves the fourth column with
            ' seven.
            bounds.Y = ypos + 686
            bounds.X = xpos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox127.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox135.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.X = xpos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox143.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

            ' The totals column reuses the 110×25 right-aligned box at X 460, which puts its right
            ' edge at 570. It holds four values at Y 270, 425, 580 and 715: one beside each block,
            ' then TextBox152 below them all.
            bounds.X = xpos + 460
            bounds.Y = ypos + 270
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox87.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.Y = ypos + 425
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox119.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.Y = ypos + 580
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox151.Text, 2, False), MyFont, Brushes.Black, bounds, fm)
            bounds.Y = ypos + 715
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox152.Text, 2, False), MyFont, Brushes.Black, bounds, fm)

        Finally
            ' Finally runs whether drawing completes or throws partway through. All four objects,
            ' including an img that may still be Nothing, are handed to m_PrintResources instead
            ' of being disposed here, so they remain usable after this method returns.
            m_PrintResources.AddRange(New IDisposable() {img, MyFont, myFont1, fm})
        End Try


    End Sub

End Class
