' Fills in one page of a PDF form: it adds a page to C1PdfDocument1, stretches a form image loaded
' from disk across it, and draws the contents of many text boxes over the image at fixed
' positions. The page holds a header of single-entry fields, a mark chosen by g_Quarter, three
' blocks of right-aligned amounts and four totals. Every amount goes through ConvertPrintingAmount
' before drawing. The page must be added before any drawing so the text lands on it, and the image
' is drawn first so the text sits on top. Fonts, the image and the StringFormat are not disposed
' here; they go into m_PrintResources.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports C1.C1Pdf
Imports eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv

Partial Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Draws the page in a fixed order: new page, background image, header fields, quarter mark,
    ''' amount grid, totals. Positions are hard-coded to match the form image, so moving a field
    ''' means changing its constant here. Exceptions are not caught, but the Finally block still
    ''' hands every disposable to m_PrintResources.
    ''' </summary>
    Private Sub PrintPage_3()

        ' Every string on the page, header and amounts alike, is drawn with this 11-size font. Its
        ' family name comes from eHJNYN113(616020).
        Dim textFont As Font = New Font(eHJNYN113(616020), 11)
        Dim textFont2 As Font = New Font(eHJNYN113(616046), 8)

        Dim rectF As RectangleF
        ' Each X below is leftPos plus a constant, and each Y is topPos plus a constant. Changing
        ' either origin therefore shifts the whole overlay against the background image, which is
        ' always drawn over the full page rectangle.
        Dim leftPos As Integer = 0
        Dim topPos As Integer = 0
        Dim strFormat As System.Drawing.StringFormat
        Dim imgLogo As Image = Nothing
        rectF = C1PdfDocument1.PageRectangle
        ' One StringFormat is shared by every DrawString call. Its Alignment is switched from Near
        ' to Far partway through, so that change decides how all later fields line up.
        strFormat = New StringFormat

        Try
            imgLogo = Nothing

            ' The page is added before the form image is loaded. If loading or drawing fails, the
            ' error goes to ActPrint_Click, which reports it and saves no partly drawn form.
            C1PdfDocument1.NewPage()

            ' If the picture box has been scrolled so its top is above the panel (Y below zero),
            ' the panel is scrolled back to its origin. Only the on-screen view changes; the PDF
            ' coordinates below don't depend on it.
            If C1PictureBox3.Bounds.Location.Y < 0 Then Panel3.AutoScrollPosition = New Point(0, 0)

            ' The path is g_strPayrollImagePath with the string from eHJNYN113(616072) appended,
            ' so the path value must carry its own trailing separator if one is needed. A missing
            ' or unreadable file throws here, after NewPage.
            imgLogo = Image.FromFile(g_strPayrollImagePath & eHJNYN113(616072))
            ' The image is stretched to the whole PageRectangle, so the fixed coordinates below
            ' line up only while the image keeps the proportions they were measured against.
            C1PdfDocument1.DrawImage(imgLogo, C1PdfDocument1.PageRectangle)

            ' Header text is centred vertically in its box and starts at the box's left edge. A
            ' field's X therefore marks where its first character begins.
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near

            ' Header boxes are 250 wide and 25 high. With vertical centring, a box at Y 85 puts
            ' the text midline at 97.5. Neighbouring header fields are only about 26 apart, so
            ' their boxes overlap. Because text starts at each box's left edge, a field longer
            ' than one or two characters can run into the next one.
            rectF = New RectangleF(leftPos, topPos, 250, 25)

            ' The first header row sits at Y 85 and has nine entries: TextBox53, then TextBox169
            ' to TextBox176. Their X positions are 153, 180, 215, 241, 267, 292, 319, 344 and 370.
            ' The gaps are mostly 25 or 26, except 35 between the first and second entries.
            rectF.Y = topPos + 85
            rectF.X = leftPos + 153
            C1PdfDocument1.DrawString(TextBox53.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 180
            C1PdfDocument1.DrawString(TextBox169.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 215
            C1PdfDocument1.DrawString(TextBox170.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 241
            C1PdfDocument1.DrawString(TextBox171.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 267
            C1PdfDocument1.DrawString(TextBox172.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 292
            C1PdfDocument1.DrawString(TextBox173.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 319
            C1PdfDocument1.DrawString(TextBox174.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 344
            C1PdfDocument1.DrawString(TextBox175.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 370
            C1PdfDocument1.DrawString(TextBox176.Text, textFont, Brushes.Black, rectF, strFormat)
            ' A single field, TextBox54, sits on its own row at Y 110, starting at X 135.
            rectF.Y = topPos + 110
            rectF.X = leftPos + 135
            C1PdfDocument1.DrawString(TextBox54.Text, textFont, Brushes.Black, rectF, strFormat)
            ' The third header row, at Y 135, has four entries 26 apart: TextBox55 and TextBox177
            ' to TextBox179, starting at X 150, 176, 202 and 228.
            rectF.Y = topPos + 135
            rectF.X = leftPos + 150
            C1PdfDocument1.DrawString(TextBox55.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 176
            C1PdfDocument1.DrawString(TextBox177.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 202
            C1PdfDocument1.DrawString(TextBox178.Text, textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 228
            C1PdfDocument1.DrawString(TextBox179.Text, textFont, Brushes.Black, rectF, strFormat)

            ' One mark is drawn at X 424, at a Y picked by the quarter number. Quarter 1 uses Y
            ' 100, and each later quarter is 18 lower, so quarter 3 lands at 100 + 2 × 18 = 136.
            ' Any other g_Quarter value, such as 0 or 5, matches no Case and leaves the mark off
            ' the page.
            Select Case g_Quarter
                Case 1
                    rectF.Y = topPos + 100
                    rectF.X = leftPos + 424
                    C1PdfDocument1.DrawString(eHJNYN113(616104), textFont, Brushes.Black, rectF, strFormat)

                Case 2
                    rectF.Y = topPos + 118
                    rectF.X = leftPos + 424
                    C1PdfDocument1.DrawString(eHJNYN113(616110), textFont, Brushes.Black, rectF, strFormat)

                Case 3
                    rectF.Y = topPos + 136
                    rectF.X = leftPos + 424
                    C1PdfDocument1.DrawString(eHJNYN113(616116), textFont, Brushes.Black, rectF, strFormat)

                Case 4
                    rectF.Y = topPos + 154
                    rectF.X = leftPos + 424
                    C1PdfDocument1.DrawString(eHJNYN113(616122), textFont, Brushes.Black, rectF, strFormat)
            End Select

            ' From here on, boxes are 110 wide and text is right-aligned (Far). Each amount
            ' therefore ends at X + 110: the columns at 23, 123, 223 and 323 end at 133, 233, 333
            ' and 433. The boxes are 100 apart, so each overlaps its neighbour by 10, but the
            ' right edges stay clear.
            rectF = New RectangleF(leftPos, topPos, 110, 25)
            strFormat.Alignment = StringAlignment.Far



            ' The amount grid has three blocks of rows 18 apart, each with four columns. Within a
            ' block, each column takes eight consecutive box numbers from top to bottom. For
            ' example, the first block's columns start at TextBox56, 64, 72 and 80, so the fourth
            ' column's top row (Y 245, X 323) is 56 + 3 × 8 = TextBox80.
            rectF.Y = topPos + 245
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox56.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox64.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox72.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox80.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 263
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox57.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox65.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox73.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox81.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 281
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox58.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox66.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox74.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox82.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 299
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox59.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox67.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox75.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox83.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 317
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox60.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox68.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox76.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox84.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 335
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox61.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox69.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox77.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox85.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 353
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox62.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox78.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox86.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            ' The eighth row of the first block (Y 371 = 245 + 7 × 18) has only three columns. The
            ' fourth column stops at TextBox86, so nothing is drawn at X 323 on this row.
            rectF.Y = topPos + 371
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox63.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox71.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox79.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            ' The second block begins at Y 404, 33 below the previous row rather than 18. Its
            ' columns start at TextBox88, 96, 104 and 112, following the same eight-per-column
            ' numbering.
            rectF.Y = topPos + 404
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox88.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox96.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox104.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox112.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 422
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox89.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox97.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox105.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox113.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 440
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox90.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox98.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox106.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox114.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 458
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox91.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox99.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox107.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox115.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 476
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox92.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox100.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox108.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox116.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 494
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox93.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox101.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox109.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox117.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 512
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox94.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox102.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox110.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox118.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            ' As in the first block, the last row (Y 530) has three columns, and the fourth column
            ' ends at TextBox118.
            rectF.Y = topPos + 530
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox95.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox103.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox111.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            ' The third block begins at Y 560, 30 below the previous row. Its columns start at
            ' TextBox120, 128, 136 and 144.
            rectF.Y = topPos + 560
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox120.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox128.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox136.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox144.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 578
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox121.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox129.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox137.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox145.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 596
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox122.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox130.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox138.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox146.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 614
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox123.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox131.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox139.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox147.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 632
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox124.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox132.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox140.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox148.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 650
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox125.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox133.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox141.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox149.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 668
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox126.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox134.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox142.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 323
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox150.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            ' The final grid row, at Y 686, again leaves the fourth column empty; that column ends
            ' at TextBox150.
            rectF.Y = topPos + 686
            rectF.X = leftPos + 23
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox127.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 123
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox135.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.X = leftPos + 223
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox143.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)

            ' Totals
            rectF.X = leftPos + 460
            ' Totals reuse the 110-wide, right-aligned box at X 460, so each ends at X 570.
            ' TextBox87, TextBox119 and TextBox151 are numbered right after the first, second and
            ' third blocks, and they are drawn at Y 270, 425 and 580, beside those blocks.
            ' TextBox152 goes at Y 715, below the grid.
            rectF.Y = topPos + 270
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox87.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 425
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox119.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 580
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox151.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)
            rectF.Y = topPos + 715
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox152.Text, 2, False), textFont, Brushes.Black, rectF, strFormat)

        Finally
            ' This runs on success and on failure alike, so the resources are always handed over
            ' even when drawing throws. If Image.FromFile failed, imgLogo is still Nothing and the
            ' array holds a Nothing entry. None of these objects is disposed in this method; they
            ' stay alive in m_PrintResources.
            m_PrintResources.AddRange(New IDisposable() {imgLogo, textFont, textFont2, strFormat})
        End Try

    End Sub

End Class
