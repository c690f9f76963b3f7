' Renders pages two and three of the form as PDF pages in C1PdfDocument1 by drawing the on-screen
' entries over scanned page images. Each method opens a new page and draws the scan across the
' whole page rectangle. It then places each control's text at a point computed from that control's
' Location scaled by fixed factors, so the on-screen layout over the scan also serves as the print
' layout. Plain text is left-aligned in wide boxes, while amounts pass through
' Module_StringFormat.ConvertPrintingAmount and are right-aligned in narrower boxes. Checked boxes
' print as a "v", and fonts, string formats and images go to m_PrintResources in Finally instead
' of being disposed.
Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Appends one page to C1PdfDocument1 and fills it from the page-two controls; the caller
    ''' decides where this page falls in the document. Any exception stops drawing and is reported
    ''' by ActPrint_Click, which then saves no PDF.
    ''' </summary>
    Private Sub PrintPage_2()
        ' fnt sets the 11-point size used for every string drawn on this page.
        Dim fnt As New System.Drawing.Font(TextFontName, 11)
        Dim F8 As New System.Drawing.Font(TextFontName, 8)
        Dim rect As RectangleF
        Dim S_fmt As StringFormat
        Dim y As Integer = 0
        Dim X As Integer = 0
        ' Screen-to-page scale: 72/100 evaluates as the Double 0.72 and is stored as Decimal, so a
        ' control at X = 500 lands at 360 on the page. The vertical factor below is slightly
        ' smaller, 0.71, so a control at Y = 300 lands at 213.
        Dim RectPercent As Decimal = 72 / 100
        Dim RectPercent8 As Decimal = 71 / 100

        rect = C1PdfDocument1.PageRectangle
        S_fmt = New StringFormat

        Dim img As Image = Nothing
        Try

            ' The page is appended before any drawing, so everything below lands on a fresh page
            ' after whatever the caller has already drawn.
            C1PdfDocument1.NewPage()

            Dim pxl As Drawing.Rectangle = C1PictureBox5.Bounds()

            ' A negative top for C1PictureBox5 means its container is scrolled. Panel5 is scrolled
            ' back to its origin before any control Location is read, because those Locations are
            ' turned directly into page coordinates.
            If pxl.Location.Y < 0 Then
                Panel5.AutoScrollPosition = New Point(0, 0)
            End If

            img = My.Resources.f941_2_21

            ' LineAlignment Center vertically centres each string in its 25-unit band, so the
            ' computed Y is the top of that band rather than the text baseline. Near alignment
            ' with the 250-wide rectangle left-aligns text fields from the control's scaled X.
            S_fmt.LineAlignment = StringAlignment.Center
            S_fmt.Alignment = StringAlignment.Near
            rect = New RectangleF(X, y, 250, 25)
            ' The scan is stretched over the entire PageRectangle before any text, so the entries
            ' draw on top of it rather than being covered.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Each position is X or y (both 0) plus the control's Location times its factor, and
            ' the Decimal result is implicitly converted to Single for the RectangleF.
            rect.Y = y + (TextBox203.Location.Y * RectPercent8)
            rect.X = X + (TextBox203.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox203.Text, fnt, Brushes.Black, rect, S_fmt)

            ' Only X changes here, so TextBox202 prints on the same row as TextBox203 at its own
            ' column.
            rect.X = X + (TextBox202.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox202.Text, fnt, Brushes.Black, rect, S_fmt)
            ' ElseIf makes the two boxes exclusive on paper: if both are checked, only CheckBox3
            ' gets a mark. The mark is the letter v drawn at that box's scaled position.
            If CheckBox3.Checked Then
                rect.Y = y + (CheckBox3.Location.Y * RectPercent8)
                rect.X = X + (CheckBox3.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            ElseIf CheckBox2.Checked Then
                rect.Y = y + (CheckBox2.Location.Y * RectPercent8)
                rect.X = X + (CheckBox2.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If

            ' Amounts switch to a 125-wide rectangle with Far alignment, so each value ends at the
            ' scaled X plus 125 and digits line up on the right whatever their length. For
            ' example, a control at X 600 gives a left edge of 432 and a right edge of 557.
            rect = New RectangleF(X, y, 125, 25)
            S_fmt.Alignment = StringAlignment.Far

            rect.Y = y + (TextBox195.Location.Y * RectPercent8)
            rect.X = X + (TextBox195.Location.X * RectPercent)
            ' The Boolean third argument is set row by row, True here but False for TextBox187 and
            ' TextBox27, so check it when copying a line.
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox195.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            ' From here until TextBox31 only Y is updated, so TextBox187 through TextBox27 reuse
            ' TextBox195's scaled X and print as one right-aligned column.
            rect.Y = y + (TextBox187.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox187.Text, 2, False), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox196.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox196.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox198.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox198.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox199.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox199.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox200.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox200.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox201.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox201.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox26.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox26.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)
            rect.Y = y + (TextBox27.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox27.Text, 2, False), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox31.Location.Y * RectPercent8)
            ' TextBox31 starts a second amount column. X is reset once, and TextBox32 to TextBox34
            ' then reuse it, changing only Y.
            rect.X = X + (TextBox31.Location.X * RectPercent)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox31.Text, 2, False), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox32.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox32.Text, 2, False), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox33.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox33.Text, 2, False), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox34.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox34.Text, 2, False), fnt, Brushes.Black, rect, S_fmt)

            ' The last amount box is only 90 wide, so its right edge sits 90 units after the
            ' scaled X of TextBox28 rather than 125.
            rect = New RectangleF(X, y, 90, 25)
            S_fmt.Alignment = StringAlignment.Far

            rect.Y = y + (TextBox28.Location.Y * RectPercent8)
            rect.X = X + (TextBox28.Location.X * RectPercent)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox28.Text, 2, False), fnt, Brushes.Black, rect, S_fmt)

        Finally
            ' Finally runs whether drawing finished or threw, so the image, both fonts and the
            ' StringFormat are always passed to m_PrintResources rather than disposed here. img is
            ' still Nothing if the exception came before the resource was loaded.
            m_PrintResources.AddRange(New IDisposable() {img, fnt, F8, S_fmt})
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme as PrintPage_2 for page three, using Panel2, C1PictureBox2 and the page-three
    ''' scan; an exception likewise ends the page and is reported by ActPrint_Click.
    ''' </summary>
    Private Sub PrintPage_3()
        Dim fnt As New System.Drawing.Font(TextFontName, 11)
        Dim F8 As New System.Drawing.Font(TextFontName, 8)
        Dim rect As RectangleF
        Dim S_fmt As StringFormat
        Dim y As Integer = 0
        Dim X As Integer = 0
        Dim RectPercent As Decimal = 72 / 100
        ' The vertical factor for page three is 0.712, versus 0.71 on page two, so a control at Y
        ' 500 lands at 356 here and at 355 on page two. The horizontal factor stays 0.72.
        Dim RectPercent8 As Decimal = 712 / 1000

        rect = C1PdfDocument1.PageRectangle
        S_fmt = New StringFormat

        Dim img As Image = Nothing
        Try

            C1PdfDocument1.NewPage()

            Dim pxl As Drawing.Rectangle = C1PictureBox2.Bounds()

            ' This is the same scroll reset as on page two, here checking C1PictureBox2 and
            ' resetting Panel2 before any Location is read.
            If pxl.Location.Y < 0 Then
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If

            img = My.Resources.f941_3_21

            S_fmt.LineAlignment = StringAlignment.Center
            S_fmt.Alignment = StringAlignment.Near
            rect = New RectangleF(X, y, 250, 25)
            ' The scan is drawn first across the page so the overlaid text stays visible.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            rect.Y = y + (TextBox29.Location.Y * RectPercent8)
            rect.X = X + (TextBox29.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox29.Text, fnt, Brushes.Black, rect, S_fmt)

            ' TextBox30 shares TextBox29's row; only X moves.
            rect.X = X + (TextBox30.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox30.Text, fnt, Brushes.Black, rect, S_fmt)

            ' Unlike page two, each check box here is tested on its own, so any combination of
            ' them can be marked.
            If CheckBox4.Checked Then
                rect.Y = y + (CheckBox4.Location.Y * RectPercent8)
                rect.X = X + (CheckBox4.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If
            If CheckBox5.Checked Then
                rect.Y = y + (CheckBox5.Location.Y * RectPercent8)
                rect.X = X + (CheckBox5.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If
            If CheckBox6.Checked Then
                rect.Y = y + (CheckBox6.Location.Y * RectPercent8)
                rect.X = X + (CheckBox6.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If
            If CheckBox7.Checked Then
                rect.Y = y + (CheckBox7.Location.Y * RectPercent8)
                rect.X = X + (CheckBox7.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If

            ' Text fields that follow a check box set both X and Y, since the check box branch may
            ' or may not have moved rect.
            rect.Y = y + (TextBox35.Location.Y * RectPercent8)
            rect.X = X + (TextBox35.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox35.Text, fnt, Brushes.Black, rect, S_fmt)

            If CheckBox8.Checked Then
                rect.Y = y + (CheckBox8.Location.Y * RectPercent8)
                rect.X = X + (CheckBox8.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If
            If CheckBox9.Checked Then
                rect.Y = y + (CheckBox9.Location.Y * RectPercent8)
                rect.X = X + (CheckBox9.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If


            rect.Y = y + (TextBox36.Location.Y * RectPercent8)
            rect.X = X + (TextBox36.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox36.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox37.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox37.Text, fnt, Brushes.Black, rect, S_fmt)

            ' TextBox38 and TextBox180 to TextBox183 share one row. Y is set once, then X steps
            ' across five columns, each left-aligned in a 250-wide box.
            rect.Y = y + (TextBox38.Location.Y * RectPercent8)
            rect.X = X + (TextBox38.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox38.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox180.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox180.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox181.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox181.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox182.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox182.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox183.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox183.Text, fnt, Brushes.Black, rect, S_fmt)

            If CheckBox10.Checked Then
                rect.Y = y + (CheckBox10.Location.Y * RectPercent8)
                rect.X = X + (CheckBox10.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If
            rect.Y = y + (TextBox39.Location.Y * RectPercent8)
            rect.X = X + (TextBox39.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox39.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.Y = y + (TextBox40.Location.Y * RectPercent8)
            rect.X = X + (TextBox40.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox40.Text, fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox42.Location.Y * RectPercent8)
            rect.X = X + (TextBox42.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox42.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox41.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox41.Text, fnt, Brushes.Black, rect, S_fmt)
            If CheckBox11.Checked Then
                rect.Y = y + (CheckBox11.Location.Y * RectPercent8)
                rect.X = X + (CheckBox11.Location.X * RectPercent)
                C1PdfDocument1.DrawString("v", fnt, Brushes.Black, rect, S_fmt)
            End If
            rect.Y = y + (TextBox43.Location.Y * RectPercent8)
            rect.X = X + (TextBox43.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox43.Text, fnt, Brushes.Black, rect, S_fmt)
            ' TextBox52 shares TextBox43's row, and TextBox51 then starts a new row with its own X
            ' and Y.
            rect.X = X + (TextBox52.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox52.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.Y = y + (TextBox51.Location.Y * RectPercent8)
            rect.X = X + (TextBox51.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox51.Text, fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox44.Location.Y * RectPercent8)
            rect.X = X + (TextBox44.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox44.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox50.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox50.Text, fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox45.Location.Y * RectPercent8)
            rect.X = X + (TextBox45.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox45.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox49.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox49.Text, fnt, Brushes.Black, rect, S_fmt)


            rect.Y = y + (TextBox46.Location.Y * RectPercent8)
            rect.X = X + (TextBox46.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox46.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox47.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox47.Text, fnt, Brushes.Black, rect, S_fmt)
            rect.X = X + (TextBox48.Location.X * RectPercent)
            C1PdfDocument1.DrawString(TextBox48.Text, fnt, Brushes.Black, rect, S_fmt)

            ' Amounts at the foot switch to 125-wide right-aligned boxes. TextBox205 to TextBox208
            ' reuse TextBox204's X and change only Y, forming one column.
            rect = New RectangleF(X, y, 125, 25)
            S_fmt.Alignment = StringAlignment.Far

            rect.Y = y + (TextBox204.Location.Y * RectPercent8)
            rect.X = X + (TextBox204.Location.X * RectPercent)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox204.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox205.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox205.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox206.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox206.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox207.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox207.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)

            rect.Y = y + (TextBox208.Location.Y * RectPercent8)
            C1PdfDocument1.DrawString(Module_StringFormat.ConvertPrintingAmount(TextBox208.Text, 2, True), fnt, Brushes.Black, rect, S_fmt)
        Finally
            ' As on page two, the resources go to m_PrintResources on both success and failure
            ' rather than being disposed in this method.
            m_PrintResources.AddRange(New IDisposable() {img, fnt, F8, S_fmt})
        End Try
    End Sub

End Class
