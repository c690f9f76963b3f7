' Adds one page to C1PdfDocument1 and fills it in as a printed form. It first draws the f941sb_17
' resource image across the whole page, then writes the text of the form's TextBox controls on top
' at fixed page coordinates. Header fields are drawn left-aligned and the quarter mark is chosen
' from g_Quarter. The amounts form three blocks of right-aligned columns, with one total per block
' at the right. The image, fonts and StringFormat are added to m_PrintResources in a Finally block
' rather than disposed here, so the caller must have the document ready before calling and owns
' cleanup afterwards.
Imports System.Drawing.Printing
Imports System.Math
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports C1.Win.C1Command
Imports C1.Win.C1Report
Imports C1.Win.C1Input
Imports C1.Win.C1Ribbon
Imports System.Data.SqlClient
Imports C1.C1Pdf
Imports System.Drawing.Imaging
Imports System.Resources



Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' There is no Catch, so any exception from loading the image or drawing reaches the caller,
    ''' but only after the Finally block has registered the resources. Each call appends exactly one
    ''' new page, so calling it twice yields two copies of the page.
    ''' </summary>
    Private Sub PrintPage_ScheduleB()
        ' Courier New is fixed-width, so every digit takes the same space and right-aligned
        ' amounts in one column line up digit for digit.
        Dim f1 As New Font("Courier New", 11)
        Dim f2 As New Font("Courier New", 8)
        Dim iX As Integer
        Dim iY As Integer
        Dim r As RectangleF
        Dim sf As StringFormat
        ' iX and iY are the origin that every field position is added to. Both are zero, so the
        ' offsets below are absolute page coordinates, and changing either one would shift every
        ' field together while the background image stays put.
        iX = 0
        iY = 0
        r = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        ' Starts as Nothing so the Finally block can still name the variable if an exception
        ' occurs before the resource is loaded.
        Dim img As Image = Nothing
        Try
            'Draw Cover
            C1PdfDocument1.NewPage()
            ' A negative top for the picture box means Panel3 has been scrolled down. Setting
            ' AutoScrollPosition to (0,0) scrolls the panel back to its top. This touches only the
            ' on-screen panel, not the PDF.
            If C1PictureBox3.Bounds.Location.Y < 0 Then
                Panel3.AutoScrollPosition = New Point(0, 0)
            End If
            ' The image is drawn before any text and is stretched to the full PageRectangle, so
            ' all strings drawn later appear on top of it. Moving this after the DrawString calls
            ' would cover the text.
            img = My.Resources.f941sb_17
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle())

            ' Each string is centred vertically inside its 25-unit-high rectangle and starts at
            ' the left edge, so the Y values below are the tops of boxes whose text sits about
            ' 12.5 units lower.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' Only X and Y are changed from here on, so every header field keeps this 250 by 25
            ' size. For example, TextBox53 is drawn in the box from X 153 to 403 with top at Y 85,
            ' so its text is centred at about Y 97.5.
            r = New RectangleF(iX, iY, 250, 25)
            r.Y = iY + 85
            r.X = iX + 153
            ' Nine fields share the row at Y 85, placed left to right at X 153, 180, 215, 241,
            ' 267, 292, 319, 344 and 370. The gaps run from about 25 to 35 units, so each position
            ' is set by hand rather than computed.
            C1PdfDocument1.DrawString(TextBox53.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 180
            C1PdfDocument1.DrawString(TextBox169.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 215
            C1PdfDocument1.DrawString(TextBox170.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 241
            C1PdfDocument1.DrawString(TextBox171.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 267
            C1PdfDocument1.DrawString(TextBox172.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 292
            C1PdfDocument1.DrawString(TextBox173.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 319
            C1PdfDocument1.DrawString(TextBox174.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 344
            C1PdfDocument1.DrawString(TextBox175.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 370
            C1PdfDocument1.DrawString(TextBox176.Text, f1, Brushes.Black, r, sf)

            ' TextBox54 is the only field at Y 110 and is placed slightly left of the row above.
            r.Y = iY + 110
            r.X = iX + 135
            C1PdfDocument1.DrawString(TextBox54.Text, f1, Brushes.Black, r, sf)
            ' The four fields at Y 135 are spaced 26 units apart, starting at X 150.
            r.Y = iY + 135
            r.X = iX + 150
            C1PdfDocument1.DrawString(TextBox55.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 176
            C1PdfDocument1.DrawString(TextBox177.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 202
            C1PdfDocument1.DrawString(TextBox178.Text, f1, Brushes.Black, r, sf)
            r.X = iX + 228
            C1PdfDocument1.DrawString(TextBox179.Text, f1, Brushes.Black, r, sf)

            ' Only one mark is drawn. All four share X 424, and the Y is 100 + 18 × (quarter − 1);
            ' for example, g_Quarter = 3 gives 100 + 36 = 136. Any value outside 1 to 4 matches no
            ' Case, so no quarter mark is drawn.
            Select Case g_Quarter
                Case 1
                    r.Y = iY + 100
                    r.X = iX + 424
                    C1PdfDocument1.DrawString("1.", f1, Brushes.Black, r, sf)
                Case 2
                    r.Y = iY + 118
                    r.X = iX + 424
                    C1PdfDocument1.DrawString("2.", f1, Brushes.Black, r, sf)
                Case 3
                    r.Y = iY + 136
                    r.X = iX + 424
                    C1PdfDocument1.DrawString("3.", f1, Brushes.Black, r, sf)
                Case 4
                    r.Y = iY + 154
                    r.X = iX + 424
                    C1PdfDocument1.DrawString("4.", f1, Brushes.Black, r, sf)
            End Select

            ' A fresh 110-unit-wide rectangle replaces the 250-wide header box. With Far
            ' alignment, each amount ends at X + 110, so the columns at X 23, 123, 223 and 323 end
            ' at 133, 233, 333 and 433. Their rectangles overlap by 10 units, but the right
            ' alignment keeps each amount against its own right edge.
            r = New RectangleF(iX, iY, 110, 25)
            sf.Alignment = StringAlignment.Far
            r.Y = iY + 245
            r.X = iX + 23
            ' Replace removes every comma before drawing, so "1,234.56" prints as "1234.56"; all
            ' other characters, such as a minus sign or a period, are kept. An empty box draws
            ' nothing visible.
            C1PdfDocument1.DrawString(Replace(TextBox56.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox64.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox72.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox80.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' Rows in this block are 18 units apart, from Y 245 to 371. The TextBox numbers run
            ' down each column: column 1 is TextBox56 to 63, column 2 is 64 to 71, column 3 is 72
            ' to 79 and column 4 is 80 to 86. For example, the row at Y 299 (fourth row) in column
            ' 3 is 72 + 3 = TextBox75.
            r.Y = iY + 263
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox57.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox65.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox73.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox81.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 281
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox58.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox66.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox74.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox82.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 299
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox59.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox67.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox75.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox83.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 317
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox60.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox68.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox76.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox84.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 335
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox61.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox69.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox77.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox85.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 353
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox62.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox70.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox78.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox86.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' The last row of this block fills only the first three columns, so column 4 has seven
            ' entries, TextBox80 to 86.
            r.Y = iY + 371
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox63.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox71.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox79.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' The second block repeats the same layout from Y 404 to 530 in 18-unit steps. The
            ' columns are TextBox88 to 95, 96 to 103 and 104 to 111, and column 4 is TextBox112 to
            ' 118 with no entry on the last row.
            r.Y = iY + 404
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox88.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox96.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox104.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox112.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 422
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox89.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox97.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox105.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox113.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 440
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox90.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox98.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox106.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox114.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 458
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox91.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox99.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox107.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox115.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 476
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox92.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox100.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox108.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox116.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 494
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox93.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox101.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox109.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox117.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 512
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox94.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox102.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox110.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox118.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' As in the first block, the row at Y 530 has no fourth-column field.
            r.Y = iY + 530
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox95.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox103.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox111.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' The third block starts at Y 560, a 30-unit gap after the previous block rather than
            ' 18. The columns are TextBox120 to 127, 128 to 135 and 136 to 143, and column 4 is
            ' TextBox144 to 150, again with nothing in column 4 on the final row at Y 686.
            r.Y = iY + 560
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox120.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox128.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox136.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox144.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 578
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox121.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox129.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox137.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox145.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 596
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox122.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox130.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox138.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox146.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 614
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox123.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox131.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox139.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox147.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 632
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox124.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox132.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox140.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox148.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 650
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox125.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox133.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox141.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox149.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 668
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox126.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox134.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox142.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 323
            C1PdfDocument1.DrawString(Replace(TextBox150.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.Y = iY + 686
            r.X = iX + 23
            C1PdfDocument1.DrawString(Replace(TextBox127.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 123
            C1PdfDocument1.DrawString(Replace(TextBox135.Text, ",", ""), f1, Brushes.Black, r, sf)

            r.X = iX + 223
            C1PdfDocument1.DrawString(Replace(TextBox143.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' The totals use a fifth column at X 460, with right edges at 570 and the same 110 by
            ' 25 box and Far alignment. X is set once here and only Y changes for the four totals
            ' below.
            r.X = iX + 460
            ' This total, TextBox87, numbers straight after the first block's last field,
            ' TextBox86, and sits beside that block.
            r.Y = iY + 270
            C1PdfDocument1.DrawString(Replace(TextBox87.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' TextBox119 follows the second block's last field, TextBox118, and is placed at Y 425
            ' alongside that block.
            r.Y = iY + 425
            C1PdfDocument1.DrawString(Replace(TextBox119.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' TextBox151 follows the third block's last field, TextBox150, and is placed at Y 580
            ' alongside that block.
            r.Y = iY + 580
            C1PdfDocument1.DrawString(Replace(TextBox151.Text, ",", ""), f1, Brushes.Black, r, sf)

            ' The last total, TextBox152, sits at Y 715, below the third block's final row at Y
            ' 686.
            r.Y = iY + 715
            C1PdfDocument1.DrawString(Replace(TextBox152.Text, ",", ""), f1, Brushes.Black, r, sf)

        Finally
            ' This runs whether drawing succeeds or throws. The image, both fonts and the
            ' StringFormat are handed to m_PrintResources rather than disposed here, so none of
            ' them is released while this method runs. Because img may still be Nothing if loading
            ' failed, the array can contain a Nothing element.
            m_PrintResources.AddRange(New IDisposable() {img, f1, f2, sf})
        End Try

    End Sub

End Class
