' Fills in two PDF pages by stamping a scanned form image across each page and then overlaying the
' current contents of the form's text boxes and check boxes at matching positions. Each page
' method starts a new page on C1PdfDocument1 and draws the background image to the full page
' rectangle. It then places each value by multiplying the control's on-screen Location by fixed X
' and Y scale factors, so the form's screen layout decides where text lands on paper. Plain text
' is left-aligned in a 250-wide box, amounts are right-aligned in narrower boxes after passing
' through ConvertPrintingAmount, and each checked box prints a single "X". Fonts, the string
' format and the image are not disposed here but are handed to m_PrintResources in a Finally
' block, and because each call appends a page, page 2 must be called before page 3 for them to
' appear in that order.
Partial Class PR_941_21_Q2
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PrintPage_2()

        Dim afont As New Font(vbnullstring, 11)
        Dim afont1 As New Font(vbnullstring, 8)

        ' These are the screen-to-page scale factors: a control at X=500, Y=200 on the form lands
        ' at 500*0.72=360 and 200*0.71=142 on the page. X and Y are kept separate so vertical
        ' placement can be tuned on its own, and page 3 uses 0.712 for Y.
        Dim _x2Factor As Decimal = 0.72D
        Dim _y2Factor As Decimal = 0.71D

        ' TopCenter and HdrTopLeft are both zero offsets added to every computed X and Y, so
        ' changing either one shifts the whole overlay on this page without touching the scale.
        Dim TopCenter = 0
        Dim HdrTopLeft = 0

        Dim _Rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim _StringFormat As New StringFormat

        Dim _Image As Image = Nothing
        Try
            C1PdfDocument1.NewPage()

            ' A negative Y on the picture box means its panel is scrolled down. Resetting the
            ' scroll to the top makes controls that sit in that panel report unscrolled Locations,
            ' which the position math below relies on; otherwise their values would land higher on
            ' the page by the scroll distance.
            If C1PictureBox5.Bounds.Location.Y < 0 Then
                Panel5.AutoScrollPosition = New Point(0, 0)

            End If
            _Image = My.Resources.f941_2_21_q2

            ' Vertical centring within the 25-high box puts the text's midline 12.5 below the
            ' computed Y rather than its top at Y.
            _StringFormat.LineAlignment = StringAlignment.Center
            _StringFormat.Alignment = StringAlignment.Near

            ' Width 250 serves the left-aligned text fields. Only X and Y change afterwards, so
            ' the width and height carry through until the box is replaced.
            _Rect = New RectangleF(TopCenter, HdrTopLeft, 250, 25)

            ' The image is drawn first and stretched to the full page rectangle, so every later
            ' string lands on top of the form image rather than being covered by it.
            C1PdfDocument1.DrawImage(_Image, C1PdfDocument1.PageRectangle)

            ' For example, if TextBox203 sits at Location (40, 100), the box's top-left becomes
            ' (28.8, 71) on the page.
            _Rect.Y = HdrTopLeft + (TextBox203.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox203.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox203.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' Y is not reset here, so TextBox202 prints on the same line as TextBox203, shifted
            ' only to its own X.
            _Rect.X = TopCenter + (TextBox202.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox202.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' The ElseIf makes the two boxes exclusive on paper: if both CheckBox3 and CheckBox2
            ' are checked, only CheckBox3's mark is printed.
            If CheckBox3.Checked Then
                _Rect.Y = HdrTopLeft + (CheckBox3.Location.Y * _y2Factor)
                _Rect.X = TopCenter + (CheckBox3.Location.X * _x2Factor)
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            ElseIf CheckBox2.Checked Then
                _Rect.Y = HdrTopLeft + (CheckBox2.Location.Y * _y2Factor)
                _Rect.X = TopCenter + (CheckBox2.Location.X * _x2Factor)
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            ' CheckBox4, 5 and 6 are tested independently, so any combination of them can be
            ' marked.
            If CheckBox4.Checked Then
                _Rect.Y = HdrTopLeft + (CheckBox4.Location.Y * _y2Factor)
                _Rect.X = TopCenter + (CheckBox4.Location.X * _x2Factor)
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            If CheckBox5.Checked Then
                _Rect.Y = HdrTopLeft + (CheckBox5.Location.Y * _y2Factor)
                _Rect.X = TopCenter + (CheckBox5.Location.X * _x2Factor)
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            If CheckBox6.Checked Then
                _Rect.Y = HdrTopLeft + (CheckBox6.Location.Y * _y2Factor)
                _Rect.X = TopCenter + (CheckBox6.Location.X * _x2Factor)
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            _Rect.Y = HdrTopLeft + (TextBox218.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox218.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox218.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' Right
            _Rect = New RectangleF(TopCenter, HdrTopLeft, 125, 25)
            ' Switching to Far alignment right-justifies amounts, so their right edge sits at
            ' X+125. The shared StringFormat stays Far for the rest of this page.
            _StringFormat.Alignment = StringAlignment.Far

            _Rect.Y = HdrTopLeft + (TextBox195.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox195.Location.X * _x2Factor)
            ' Each amount goes through ConvertPrintingAmount with 2 and a flag that is True for
            ' most lines and False for some. The raw text of these boxes is never printed
            ' directly.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox195.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            ' From here only Y changes, so TextBox187 through TextBox27 stack down the
            ' right-aligned column whose X came from TextBox195. Moving TextBox195 on the form
            ' moves that whole column.
            _Rect.Y = HdrTopLeft + (TextBox187.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox187.Text, 2, False), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox196.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox196.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox198.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox198.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox199.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox199.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox200.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox200.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox201.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox201.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox26.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox214.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox214.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox215.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox215.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox216.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox216.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox217.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox217.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox27.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), afont, Brushes.Black, _Rect, _StringFormat)

            ' TextBox31 starts a second column by setting X again, and TextBox32 to TextBox34
            ' below reuse that X.
            _Rect.Y = HdrTopLeft + (TextBox31.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox31.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), afont, Brushes.Black, _Rect, _StringFormat)


            _Rect.Y = HdrTopLeft + (TextBox32.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), afont, Brushes.Black, _Rect, _StringFormat)


            _Rect.Y = HdrTopLeft + (TextBox33.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), afont, Brushes.Black, _Rect, _StringFormat)


            _Rect.Y = HdrTopLeft + (TextBox34.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox34.Text, 2, False), afont, Brushes.Black, _Rect, _StringFormat)

            ' A 90-wide box narrows the field for TextBox28 while keeping its right edge at X+90.
            ' The Alignment assignment repeats the value already set.
            _Rect = New RectangleF(TopCenter, HdrTopLeft, 90, 25)
            _StringFormat.Alignment = StringAlignment.Far

            _Rect.Y = HdrTopLeft + (TextBox28.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox28.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), afont, Brushes.Black, _Rect, _StringFormat)

        Finally
            ' This runs even if a draw call throws, so the fonts, format and image always reach
            ' m_PrintResources. If the failure comes before the resource image is loaded, the
            ' entry for _Image is Nothing.
            m_PrintResources.AddRange(New IDisposable() {_Image, afont, afont1, _StringFormat})
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same layout scheme as page 2, with its own form image and panel, but several
    ''' check marks use fixed page coordinates instead of control positions.
    ''' </summary>
    Private Sub PrintPage_3()

        Dim afont As New Font(vbnullstring, 11)
        Dim afont1 As New Font(vbnullstring, 8)

        Dim _x2Factor As Decimal = 0.72D
        ' The Y scale here is 0.712 rather than page 2's 0.71. For a control at Y=600 that gives
        ' 427.2 against 426, placing it about one unit lower.
        Dim _y2Factor As Decimal = 0.712D

        Dim TopCenter = 0
        Dim HdrTopLeft = 0

        Dim _Rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim _StringFormat As New StringFormat

        Dim _Image As Image = Nothing
        Try
            C1PdfDocument1.NewPage()

            ' This is the same scroll reset as page 2, keyed to C1PictureBox2 and Panel2 for this
            ' page.
            If C1PictureBox2.Bounds.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)

            End If
            _Image = My.Resources.f941_3_21_q2

            _StringFormat.LineAlignment = StringAlignment.Center
            _StringFormat.Alignment = StringAlignment.Near

            _Rect = New RectangleF(TopCenter, HdrTopLeft, 250, 25)

            C1PdfDocument1.DrawImage(_Image, C1PdfDocument1.PageRectangle)

            _Rect.Y = HdrTopLeft + (TextBox29.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox29.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox29.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox30.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox30.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' These marks use hard-coded page coordinates, as do CheckBox7 to 11 below. Moving the
            ' check box on the form therefore does not move its printed X; for example, CheckBox12
            ' always prints at (484, 142).
            If CheckBox12.Checked Then
                _Rect.Y = HdrTopLeft + 142
                _Rect.X = TopCenter + 484
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            If CheckBox7.Checked Then
                _Rect.Y = HdrTopLeft + 82
                _Rect.X = TopCenter + 484
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If


            _Rect.Y = HdrTopLeft + (TextBox35.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox35.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox35.Text, afont, Brushes.Black, _Rect, _StringFormat)

            If CheckBox8.Checked Then
                _Rect.Y = HdrTopLeft + 124
                _Rect.X = TopCenter + 484
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            If CheckBox9.Checked Then
                _Rect.Y = HdrTopLeft + 402
                _Rect.X = TopCenter + 67
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            If CheckBox10.Checked Then
                _Rect.Y = HdrTopLeft + 443
                _Rect.X = TopCenter + 67
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            _Rect.Y = HdrTopLeft + (TextBox36.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox36.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox36.Text, afont, Brushes.Black, _Rect, _StringFormat)


            ' TextBox37 prints on TextBox36's line because Y is left unchanged.
            _Rect.X = TopCenter + (TextBox37.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox37.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox38.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox38.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox38.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' TextBox180 to TextBox183 keep TextBox38's Y, giving one printed row of five values
            ' separated only by each box's own X.
            _Rect.X = TopCenter + (TextBox180.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox180.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox181.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox181.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox182.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox182.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox183.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox183.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox39.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox39.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox39.Text, afont, Brushes.Black, _Rect, _StringFormat)


            _Rect.Y = HdrTopLeft + (TextBox40.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox40.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox40.Text, afont, Brushes.Black, _Rect, _StringFormat)


            _Rect.Y = HdrTopLeft + (TextBox42.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox42.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox42.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox41.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox41.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' CheckBox11 is the only fixed-position mark in its area, at (552, 586), regardless of
            ' where the check box sits on the form.
            If CheckBox11.Checked Then
                _Rect.Y = HdrTopLeft + 586
                _Rect.X = TopCenter + 552
                C1PdfDocument1.DrawString("X", afont, Brushes.Black, _Rect, _StringFormat)
            End If

            _Rect.Y = HdrTopLeft + (TextBox43.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox43.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox43.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' TextBox52 shares TextBox43's row. The same pairing repeats below for TextBox44 with
            ' 50 and TextBox45 with 49.
            _Rect.X = TopCenter + (TextBox52.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox52.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox51.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox51.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox51.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox44.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox44.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox44.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox50.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox50.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox45.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox45.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox45.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox49.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox49.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' TextBox46's row carries three values, with TextBox47 and TextBox48 taking only their
            ' own X positions.
            _Rect.Y = HdrTopLeft + (TextBox46.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox46.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox46.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox47.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox47.Text, afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.X = TopCenter + (TextBox48.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(TextBox48.Text, afont, Brushes.Black, _Rect, _StringFormat)

            ' The closing amount column again uses a 125-wide right-aligned box. Only TextBox204
            ' sets X, so TextBox205 to 208 line up beneath it with their right edges at the same
            ' place.
            _Rect = New RectangleF(TopCenter, HdrTopLeft, 125, 25)
            _StringFormat.Alignment = StringAlignment.Far

            _Rect.Y = HdrTopLeft + (TextBox204.Location.Y * _y2Factor)
            _Rect.X = TopCenter + (TextBox204.Location.X * _x2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox204.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)


            _Rect.Y = HdrTopLeft + (TextBox205.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox205.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox206.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox206.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox207.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox207.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)

            _Rect.Y = HdrTopLeft + (TextBox208.Location.Y * _y2Factor)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox208.Text, 2, True), afont, Brushes.Black, _Rect, _StringFormat)
        Finally
            ' This is the same hand-off as page 2: disposing of these objects is left to whatever
            ' later processes m_PrintResources.
            m_PrintResources.AddRange(New IDisposable() {_Image, afont, afont1, _StringFormat})
        End Try

    End Sub
End Class
