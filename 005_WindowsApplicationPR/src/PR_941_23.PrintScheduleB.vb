' Fills one page of C1PdfDocument1 by drawing an embedded form image across the whole page, then
' writing the text of many text boxes at fixed coordinates on top of it. PrintPage_ScheduleB first
' adds the page and draws the image. It then writes the header fields left-aligned and marks the
' quarter chosen by g_Quarter. Last, it writes a grid of three row blocks and four totals
' right-aligned, after removing a looked-up string from each of those values. The method reads
' control text and g_Quarter, and it writes to C1PdfDocument1, the panel's scroll position and
' m_PrintResources, which receives the image and both fonts instead of them being disposed here.
Partial Friend Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Draws one page onto C1PdfDocument1 with the form image and every field at a fixed position.
    ''' CurrentX and CurrentY stay 0, so each offset below is an absolute page position. Any
    ''' exception ends the method and goes to ActPrint_Click, which reports it and saves no form.
    ''' </summary>
    Private Sub PrintPage_ScheduleB()

        ' The font family names come from eHJNYN113 lookups, and with the Font(String, Single)
        ' constructor the size 11 is in points. Both fonts are created before the Try. If either
        ' constructor throws, the Finally never runs and nothing is added to m_PrintResources.
        Dim fontText As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579536), 11)
        ' This font uses a different eHJNYN113 number and is 8 points. It reaches m_PrintResources
        ' in the Finally together with fontText and the image.
        Dim fontSmallText As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579562), 8)
        ' One rectangle is reused for every field. Each draw sets r.Y, r.X or both first, and any
        ' coordinate left unset carries over from the previous field. The totals at the end rely
        ' on this by changing only Y.
        Dim r As RectangleF
        Dim oFormat As StringFormat

        ' These are Integer offsets, and each CurrentX + n is widened to Single when stored into
        ' r. Changing them would move every text field together but not the form image, which is
        ' always drawn over PageRectangle.
        Dim CurrentX As Integer = 0
        Dim CurrentY As Integer = 0

        r = C1PdfDocument1.PageRectangle

        ' The same StringFormat serves every DrawString call. LineAlignment stays Center for the
        ' whole page, while Alignment changes once, from Near for the header to Far for the grid
        ' and totals.
        oFormat = New StringFormat()
        ' Starting as Nothing lets the Finally refer to the image even when NewPage throws before
        ' the resource is read. In that case the array passed to AddRange holds Nothing in the
        ' image's slot.
        Dim WatermarkImage As Image = Nothing

        ' There is no Catch, so any exception from NewPage, the resource read or a DrawString goes
        ' up to the caller. The Finally still hands the image and fonts to m_PrintResources on
        ' both success and failure.
        Try

            ' A new page is added before anything is drawn, so the image and all fields land on
            ' this page and not on an earlier one.
            C1PdfDocument1.NewPage()

            'Set the first panel to the top in case the user scrolled before printing.
            If C1PictureBox3.Bounds.Location.Y < 0 Then
                ' Only the on-screen panel scrolls. Nothing drawn below reads a control's
                ' position, so the page coordinates stay the same either way.
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            'DRAW TRANSPARENT WATERMARK IMAGE
            WatermarkImage = My.Resources.Resources.f941sb_17
            ' The form image is stretched over the whole page rectangle and drawn before any text,
            ' so the text lands on top of it. Drawing it later would cover the values, and every
            ' offset below assumes the image fills the page.
            C1PdfDocument1.DrawImage(WatermarkImage, C1PdfDocument1.PageRectangle)

            'DRAW DATA ON THE PAGE
            oFormat.LineAlignment = StringAlignment.Center
            ' With Near alignment, header text starts at r.X. For the single-character EIN and
            ' date boxes, each X is where that character begins.
            oFormat.Alignment = StringAlignment.Near
            ' Each Y below is the top of a 250 by 25 box with vertical centring, so text is
            ' centred 12.5 below that Y. The EIN at 85 is centred near 97.5.
            r = New RectangleF(CurrentX, CurrentY, 250, 25)

            'EIN
            r.Y = CurrentY + 85
            ' Each EIN character is drawn at its own X from nine text boxes in order. The steps
            ' between positions are uneven (27, then 35, then 25 to 27), so each X is listed
            ' instead of computed from one spacing.
            r.X = CurrentX + 153
            ' The EIN text boxes are drawn as typed, with no Replace, unlike the grid. Each
            ' rectangle is 250 wide while the next X is only about 26 further, so the rectangles
            ' overlap and the start X alone keeps the characters apart.
            C1PdfDocument1.DrawString(TextBox53.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 180
            C1PdfDocument1.DrawString(TextBox169.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 215
            C1PdfDocument1.DrawString(TextBox170.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 241
            C1PdfDocument1.DrawString(TextBox171.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 267
            C1PdfDocument1.DrawString(TextBox172.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 292
            C1PdfDocument1.DrawString(TextBox173.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 319
            C1PdfDocument1.DrawString(TextBox174.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 344
            C1PdfDocument1.DrawString(TextBox175.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 370
            ' This is the last of the nine EIN boxes. From 153 to 370 the characters span 217
            ' units of X.
            C1PdfDocument1.DrawString(TextBox176.Text, fontText, Brushes.Black, r, oFormat)

            'ENTITY NAME
            r.Y = CurrentY + 110
            r.X = CurrentX + 135
            ' The name is one left-aligned string taken unchanged from TextBox54. It starts at X
            ' 135 in a 250-wide box, so the box ends at X 385, and it sits 25 below the EIN row.
            C1PdfDocument1.DrawString(TextBox54.Text, fontText, Brushes.Black, r, oFormat)

            'DATE
            r.Y = CurrentY + 135
            r.X = CurrentX + 150
            ' The date is split over four boxes 26 apart, starting at X 150, taken from TextBox55
            ' and then TextBox177 to TextBox179.
            C1PdfDocument1.DrawString(TextBox55.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 176
            C1PdfDocument1.DrawString(TextBox177.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 202
            C1PdfDocument1.DrawString(TextBox178.Text, fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 228
            ' The fourth date box is at 228, which is 150 + 3 * 26. Like the EIN boxes, the date
            ' boxes are not passed through Replace.
            C1PdfDocument1.DrawString(TextBox179.Text, fontText, Brushes.Black, r, oFormat)

            'QUARTER
            Select Case g_Quarter
                ' Only quarters 1 to 4 draw a mark; any other g_Quarter leaves the quarter area
                ' blank. The mark stays at X 424 and its Y is 100 + 18 * (quarter - 1), so quarter
                ' 3 lands at 136.
                Case 1
                    ' At this point r is still 250 wide and Near-aligned, because the 110-wide
                    ' grid rectangle and Far alignment are set after this Select. Each quarter
                    ' mark therefore begins at X 424.
                    r.Y = CurrentY + 100
                    r.X = CurrentX + 424
                    ' Each case draws the eHJNYN113 result for its own number, not one shared
                    ' string, so each mark's text can be changed separately.
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579588), fontText, Brushes.Black, r, oFormat)
                Case 2
                    ' Quarter 2 sits at 118, 18 below quarter 1, the same step the grid rows use.
                    r.Y = CurrentY + 118
                    r.X = CurrentX + 424
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579594), fontText, Brushes.Black, r, oFormat)
                Case 3
                    r.Y = CurrentY + 136
                    r.X = CurrentX + 424
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579600), fontText, Brushes.Black, r, oFormat)
                Case 4
                    r.Y = CurrentY + 154
                    r.X = CurrentX + 424
                    ' Quarter 4 at 154 is the lowest mark, still above the first grid row at 245.
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579606), fontText, Brushes.Black, r, oFormat)
            End Select

            ' Grid cells are 110 wide and right-aligned, so X is the cell's left edge and digits
            ' end at X+110. For example, column 23 ends at 133 and column 323 ends at 433. The
            ' columns are 100 apart, so neighbouring boxes overlap by 10.
            r = New RectangleF(CurrentX, CurrentY, 110, 25)
            ' Far alignment stays set for the rest of the page, including the totals. A
            ' left-aligned field added below must set Alignment back first.
            oFormat.Alignment = StringAlignment.Far

            '1
            r.Y = CurrentY + 245
            ' Text boxes are numbered down each column, not across rows. This block uses
            ' TextBox56–63 for the first column, 64–71 for the second, 72–79 for the third, 80–86
            ' for the fourth, and TextBox87 for its total. The next two blocks follow the same
            ' pattern starting at TextBox88 and TextBox120.
            r.X = CurrentX + 23
            ' Every occurrence of the string returned by eHJNYN113 for this number is removed from
            ' the text before drawing. Each field passes its own number, so a number must stay
            ' paired with its text box.
            C1PdfDocument1.DrawString(Replace(TextBox56.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579612), ""), fontText, Brushes.Black, r, oFormat)
            ' The second column's box runs from 123 to 233, so its digits end at X 233.
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox64.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579618), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            ' The third column ends at 333. Within block 1, row n and column c read TextBox 56 + 8
            ' * (c - 1) + (n - 1), so row 1 column 3 gives 56 + 16 = 72.
            C1PdfDocument1.DrawString(Replace(TextBox72.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579624), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' The fourth column ends at 433, the rightmost grid edge, and stays left of the totals
            ' column, which starts at 460.
            C1PdfDocument1.DrawString(Replace(TextBox80.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579630), ""), fontText, Brushes.Black, r, oFormat)

            '2
            r.Y = CurrentY + 263
            ' Row 2 is at 263, which is 245 + 18. Only Y changes from row 1, and X is set again
            ' for each column in the same order: 23, 123, 223, 323.
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox57.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579636), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox65.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579642), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox73.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579648), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Using the block 1 formula, row 2 column 4 gives 56 + 24 + 1 = 81.
            C1PdfDocument1.DrawString(Replace(TextBox81.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579654), ""), fontText, Brushes.Black, r, oFormat)

            '3
            r.Y = CurrentY + 281
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox58.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579660), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox66.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579666), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox74.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579672), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            C1PdfDocument1.DrawString(Replace(TextBox82.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579678), ""), fontText, Brushes.Black, r, oFormat)

            '4
            r.Y = CurrentY + 299
            r.X = CurrentX + 23
            ' Row 4 at 299 is 245 + 3 * 18. Its first column reads TextBox59, which is 56 + 3.
            C1PdfDocument1.DrawString(Replace(TextBox59.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579684), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox67.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579690), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox75.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579696), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            C1PdfDocument1.DrawString(Replace(TextBox83.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579702), ""), fontText, Brushes.Black, r, oFormat)

            '5
            r.Y = CurrentY + 317
            ' Rows inside a block are 18 apart, so row n of the first block sits at 245 + 18 * (n
            ' - 1). Row 5 gives 245 + 72 = 317.
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox60.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579708), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox68.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579714), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox76.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579720), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 5 column 4 gives 56 + 24 + 4 = 84.
            C1PdfDocument1.DrawString(Replace(TextBox84.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579726), ""), fontText, Brushes.Black, r, oFormat)

            '6
            r.Y = CurrentY + 335
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox61.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579732), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox69.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579738), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox77.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579744), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 6 column 4 gives 56 + 24 + 5 = 85.
            C1PdfDocument1.DrawString(Replace(TextBox85.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579750), ""), fontText, Brushes.Black, r, oFormat)

            '7
            r.Y = CurrentY + 353
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox62.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579756), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox70.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579762), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox78.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579768), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' TextBox86 is the seventh and last field of column 4 in block 1. The next number,
            ' TextBox87, is drawn as the first total.
            C1PdfDocument1.DrawString(Replace(TextBox86.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579774), ""), fontText, Brushes.Black, r, oFormat)

            '8
            r.Y = CurrentY + 371
            r.X = CurrentX + 23
            ' Row 8 has only three columns, so with rows 1–7 holding four each the block takes 31
            ' fields. Rows 16 and 24 are cut short the same way.
            C1PdfDocument1.DrawString(Replace(TextBox63.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579780), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            ' Row 8 column 2 gives 56 + 8 + 7 = 71, the last box of column 2.
            C1PdfDocument1.DrawString(Replace(TextBox71.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579786), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            ' TextBox79 ends block 1's grid fields. Block 1 therefore uses TextBox56 to TextBox86
            ' for its 31 cells, plus TextBox87 for its total.
            C1PdfDocument1.DrawString(Replace(TextBox79.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579792), ""), fontText, Brushes.Black, r, oFormat)

            '9
            r.Y = CurrentY + 404
            r.X = CurrentX + 23
            ' The second block starts 33 below row 8 instead of 18, leaving a gap between blocks.
            ' Its rows then step by 18 again.
            C1PdfDocument1.DrawString(Replace(TextBox88.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579798), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            ' In block 2, row n and column c read TextBox 88 + 8 * (c - 1) + (n - 9), so row 9
            ' column 2 gives 96.
            C1PdfDocument1.DrawString(Replace(TextBox96.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579804), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox104.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579810), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 9 column 4 gives 88 + 24 = 112.
            C1PdfDocument1.DrawString(Replace(TextBox112.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579816), ""), fontText, Brushes.Black, r, oFormat)

            '10
            r.Y = CurrentY + 422
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox89.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579822), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox97.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579828), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox105.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579834), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 10 column 4 gives 88 + 24 + 1 = 113.
            C1PdfDocument1.DrawString(Replace(TextBox113.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579840), ""), fontText, Brushes.Black, r, oFormat)

            '11
            r.Y = CurrentY + 440
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox90.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579846), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox98.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579852), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox106.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579858), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            C1PdfDocument1.DrawString(Replace(TextBox114.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579864), ""), fontText, Brushes.Black, r, oFormat)

            '12
            r.Y = CurrentY + 458
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox91.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579870), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox99.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579876), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox107.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579882), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 12 is at 404 + 3 * 18 = 458.
            C1PdfDocument1.DrawString(Replace(TextBox115.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579888), ""), fontText, Brushes.Black, r, oFormat)

            '13
            r.Y = CurrentY + 476
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox92.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579894), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox100.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579900), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox108.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579906), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            C1PdfDocument1.DrawString(Replace(TextBox116.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579912), ""), fontText, Brushes.Black, r, oFormat)

            '14
            r.Y = CurrentY + 494
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox93.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579918), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox101.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579924), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox109.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579930), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 14 column 4 gives 88 + 24 + 5 = 117.
            C1PdfDocument1.DrawString(Replace(TextBox117.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579936), ""), fontText, Brushes.Black, r, oFormat)

            '15
            r.Y = CurrentY + 512
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox94.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579942), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox102.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579948), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox110.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579954), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' TextBox118 is the last column 4 cell of block 2. Row 16 stops after column 3, and
            ' the next number, TextBox119, is drawn as the second total.
            C1PdfDocument1.DrawString(Replace(TextBox118.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579960), ""), fontText, Brushes.Black, r, oFormat)

            '16
            r.Y = CurrentY + 530
            r.X = CurrentX + 23
            ' Row 16 at 530 is 404 + 7 * 18, the last row of block 2.
            C1PdfDocument1.DrawString(Replace(TextBox95.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579966), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox103.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579972), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            ' Row 16 column 3 gives 88 + 16 + 7 = 111, the last grid cell of block 2.
            C1PdfDocument1.DrawString(Replace(TextBox111.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579978), ""), fontText, Brushes.Black, r, oFormat)

            '17
            r.Y = CurrentY + 560
            r.X = CurrentX + 23
            ' The third block starts at 560, 30 below row 16, and then steps by 18 like the
            ' others.
            C1PdfDocument1.DrawString(Replace(TextBox120.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579984), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            ' In block 3, row n and column c read TextBox 120 + 8 * (c - 1) + (n - 17), so row 17
            ' column 2 gives 128.
            C1PdfDocument1.DrawString(Replace(TextBox128.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579990), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox136.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(579996), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 17 column 4 gives 120 + 24 = 144.
            C1PdfDocument1.DrawString(Replace(TextBox144.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580002), ""), fontText, Brushes.Black, r, oFormat)

            '18
            r.Y = CurrentY + 578
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox121.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580008), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox129.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580014), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox137.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580020), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 18 column 4 gives 120 + 24 + 1 = 145.
            C1PdfDocument1.DrawString(Replace(TextBox145.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580026), ""), fontText, Brushes.Black, r, oFormat)

            '19
            r.Y = CurrentY + 596
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox122.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580032), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox130.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580038), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox138.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580044), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            C1PdfDocument1.DrawString(Replace(TextBox146.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580050), ""), fontText, Brushes.Black, r, oFormat)

            '20
            r.Y = CurrentY + 614
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox123.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580056), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox131.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580062), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox139.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580068), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 20 at 614 is 560 + 3 * 18. Its fourth column gives 120 + 24 + 3 = 147.
            C1PdfDocument1.DrawString(Replace(TextBox147.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580074), ""), fontText, Brushes.Black, r, oFormat)

            '21
            r.Y = CurrentY + 632
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox124.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580080), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox132.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580086), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox140.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580092), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' Row 21 is at 560 + 4 * 18 = 632.
            C1PdfDocument1.DrawString(Replace(TextBox148.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580098), ""), fontText, Brushes.Black, r, oFormat)

            '22
            r.Y = CurrentY + 650
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox125.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580104), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox133.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580110), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox141.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580116), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            C1PdfDocument1.DrawString(Replace(TextBox149.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580122), ""), fontText, Brushes.Black, r, oFormat)

            '23
            r.Y = CurrentY + 668
            r.X = CurrentX + 23
            C1PdfDocument1.DrawString(Replace(TextBox126.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580128), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox134.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580134), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            C1PdfDocument1.DrawString(Replace(TextBox142.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580140), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 323
            ' TextBox150 is the last column 4 cell of block 3. It is followed by TextBox151, which
            ' is drawn as the third total.
            C1PdfDocument1.DrawString(Replace(TextBox150.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580146), ""), fontText, Brushes.Black, r, oFormat)

            '24
            r.Y = CurrentY + 686
            r.X = CurrentX + 23
            ' Row 24 at 686 is 560 + 7 * 18, the lowest grid row.
            C1PdfDocument1.DrawString(Replace(TextBox127.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580152), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 123
            C1PdfDocument1.DrawString(Replace(TextBox135.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580158), ""), fontText, Brushes.Black, r, oFormat)
            r.X = CurrentX + 223
            ' TextBox143 is the last grid field drawn, at Y 686 and X 223, with its right edge at
            ' 333.
            C1PdfDocument1.DrawString(Replace(TextBox143.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580164), ""), fontText, Brushes.Black, r, oFormat)

            'TOTALS1
            r.Y = CurrentY + 270
            ' Totals use the same 110-wide, Far-aligned rectangle, so at X 460 their digits end at
            ' 570. The 270 here lies between row 2 at 263 and row 3 at 281.
            r.X = CurrentX + 460
            C1PdfDocument1.DrawString(Replace(TextBox87.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580170), ""), fontText, Brushes.Black, r, oFormat)

            'TOTALS2
            r.Y = CurrentY + 425
            ' r.X is not set again, so this total and the two after it reuse X 460 from the first
            ' total. The Y of 425 lies between row 10 at 422 and row 11 at 440.
            C1PdfDocument1.DrawString(Replace(TextBox119.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580176), ""), fontText, Brushes.Black, r, oFormat)

            'TOTALS3
            r.Y = CurrentY + 580
            ' The Y of 580 is two below row 18 at 578, so this total is centred near 592.5.
            C1PdfDocument1.DrawString(Replace(TextBox151.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580182), ""), fontText, Brushes.Black, r, oFormat)

            'TOTALS4
            r.Y = CurrentY + 715
            ' TextBox152 falls outside the three block numbering ranges. Its Y of 715 is 29 below
            ' row 24 at 686.
            C1PdfDocument1.DrawString(Replace(TextBox152.Text, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(580188), ""), fontText, Brushes.Black, r, oFormat)

        Finally
            ' This runs on success and on exception. It moves the image and both fonts into
            ' m_PrintResources instead of disposing them here, so whatever processes that
            ' collection decides when they are released.
            m_PrintResources.AddRange(New IDisposable() {WatermarkImage, fontText, fontSmallText})
        End Try

    End Sub


End Class
