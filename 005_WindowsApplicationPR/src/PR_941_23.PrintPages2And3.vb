' Renders pages 2 and 3 of a form into C1PdfDocument1. Each page starts by drawing an image from
' the project resources over the whole PDF page, then writes the on-screen values on top of it.
' Most text positions come from the matching control's Location, scaled by x1Pitch and y1Pitch, so
' the PDF layout follows the screen layout of the form's image panels. Amount fields go through
' ConvertPrintingAmount and are right-aligned in fixed-width boxes, and checked boxes print a
' ChrW(4) mark. Each method begins with NewPage, so the order of pages in the PDF is the order in
' which the methods are called. Both methods hand their image and fonts to m_PrintResources
' instead of disposing them.
Partial Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' In this file these fields are read only by PrintPage_3, which uses their Text and their
    ''' Location; moving one of them on the form moves where its text lands on page 3.
    ''' </summary>
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox183 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox182 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox181 As System.Windows.Forms.TextBox

    Private Sub PrintPage_2()
        ' oFont is the only font passed to DrawString on this page, so every value and check mark
        ' prints at size 11.
        Dim oFont As Font = New Font("", 11)
        Dim oFont1 As Font = New Font("", 8)
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim xPitch As Decimal = 0.2
        Dim yPitch As Decimal = 0.1
        ' Converts a control's screen Location to page coordinates. A text box at (500, 100) lands
        ' at X = 500 * 0.72 = 360 and Y = 100 * 0.71 = 71.
        Dim x1Pitch As Decimal = 0.72
        Dim y1Pitch As Decimal = 0.71
        ' This starting value is replaced at the New RectangleF below before any text is drawn.
        ' DrawImage reads C1PdfDocument1.PageRectangle directly instead.
        Dim PageRectangle As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf1 As StringFormat = New StringFormat()

        ' Any exception ends the rest of this page and goes to ActPrint_Click, which reports it and
        ' saves no form.
        Dim bmp1 As Image = Nothing
        ' There is no Catch, so a failure skips straight to the Finally block and then leaves the
        ' method.
        Try

            '================================= begin of printing page 2 =================================
            C1PdfDocument1.NewPage()

            'Printing Image of Form on page 2 as a paper
            If C1PictureBox5.Bounds.Location.Y < 0 Then
                ' A negative Y on C1PictureBox5 means Panel5 is scrolled. An AutoScroll panel
                ' shifts its child controls by the scroll offset, so scrolling back to (0, 0)
                ' restores the Location values of the controls inside it before they are read
                ' below.
                Panel5.AutoScrollPosition = New Point(0, 0)
            End If
            ' Each read of a My.Resources image property returns a new Image object. This one is
            ' kept in bmp1 so the Finally block can pass that same object to m_PrintResources.
            bmp1 = My.Resources.f941_2_23

            ' Centers every string vertically in its 25-high box, so a value's middle sits 12.5
            ' below the computed Y.
            sf1.LineAlignment = StringAlignment.Center

            sf1.Alignment = StringAlignment.Near
            ' Plain text fields use a left-aligned box 250 wide and 25 high. Its position is
            ' overwritten for each field, but its size is kept.
            PageRectangle = New RectangleF(x, y, 250, 25)
            ' The form image is stretched over the full page and drawn first, so all the text
            ' drawn afterwards lies on top of it.
            C1PdfDocument1.DrawImage(bmp1, C1PdfDocument1.PageRectangle)

            ' The Y set from TextBox203 is reused for TextBox202, which only changes X, so both
            ' print on the same row.
            PageRectangle.Y = (CDec(y + (TextBox203.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox203.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox203.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.X = (CDec(x + (TextBox202.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox202.Text, oFont, Brushes.Black, PageRectangle, sf1)

            ' Because of the ElseIf, at most one of CheckBox3 and CheckBox2 prints a mark; if both
            ' are checked, only CheckBox3's mark appears.
            If Me.CheckBox3.Checked = True Then
                PageRectangle.Y = y + (CheckBox3.Location.Y * y1Pitch)
                PageRectangle.X = x + (CheckBox3.Location.X * x1Pitch)
                ' The mark's left edge is the check box's own scaled location, since the box is
                ' still left-aligned.
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            ElseIf Me.CheckBox2.Checked = True Then
                PageRectangle.Y = y + (CheckBox2.Location.Y * y1Pitch)
                PageRectangle.X = x + (CheckBox2.Location.X * x1Pitch)
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            End If

            ' CheckBox4, CheckBox5 and CheckBox6 are tested independently, so any number of them
            ' can print a mark.
            If Me.CheckBox4.Checked = True Then
                PageRectangle.Y = y + (CheckBox4.Location.Y * y1Pitch)
                PageRectangle.X = x + (CheckBox4.Location.X * x1Pitch)
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            End If
            If Me.CheckBox5.Checked = True Then
                PageRectangle.Y = y + (CheckBox5.Location.Y * y1Pitch)
                PageRectangle.X = x + (CheckBox5.Location.X * x1Pitch)
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            End If

            If Me.CheckBox6.Checked = True Then
                PageRectangle.Y = y + (CheckBox6.Location.Y * y1Pitch)
                PageRectangle.X = x + (CheckBox6.Location.X * x1Pitch)
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            End If

            PageRectangle.Y = (CDec(y + (TextBox218.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox218.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox218.Text, oFont, Brushes.Black, PageRectangle, sf1)

            ' Amounts switch to a right-aligned box 125 wide, so the digits end at X + 125. For
            ' example, TextBox195 at screen X 600 gives X = 432, and its text ends at 557.
            PageRectangle = New RectangleF(x, y, 125, 25)
            sf1.Alignment = StringAlignment.Far

            PageRectangle.Y = (CDec(y + (TextBox195.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox195.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox195.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            ' X is not reassigned here. TextBox187 through TextBox27 therefore print in the column
            ' set by TextBox195, and only their own Y is read.
            PageRectangle.Y = (CDec(y + (TextBox187.Location.Y * y1Pitch)))
            ' The rows differ in the third argument passed to ConvertPrintingAmount (True or
            ' False), which is passed exactly as it stands for each field.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox187.Text, 2, False), oFont, Brushes.Black, PageRectangle, sf1) ' line 2

            PageRectangle.Y = (CDec(y + (TextBox196.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox196.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox198.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox198.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox199.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox199.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox200.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox200.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox26.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox26.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox214.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox214.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox215.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox215.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox27.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox27.Text, 2, False), oFont, Brushes.Black, PageRectangle, sf1)

            ' TextBox31 starts a second amount column. TextBox32, TextBox33 and TextBox34 keep its
            ' X and change only Y.
            PageRectangle.Y = (CDec(y + (TextBox31.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox31.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox31.Text, 2, False), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox32.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox32.Text, 2, False), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox33.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox33.Text, 2, False), oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox34.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox34.Text, 2, False), oFont, Brushes.Black, PageRectangle, sf1)

            ' TextBox28 gets a narrower right-aligned box, so its text ends at X + 90 instead of X
            ' + 125.
            PageRectangle = New RectangleF(x, y, 90, 25)
            sf1.Alignment = StringAlignment.Far
            PageRectangle.Y = (CDec(y + (TextBox28.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox28.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox28.Text, 2, False), oFont, Brushes.Black, PageRectangle, sf1)

        Finally
            ' The image and both fonts go to m_PrintResources even when the page stopped early, so
            ' disposing them is left to whoever empties that list. If the failure came before the
            ' resource was loaded, bmp1 is still Nothing here.
            m_PrintResources.AddRange(New IDisposable() {bmp1, oFont, oFont1})
        End Try
    End Sub

    Private Sub PrintPage_3()
        Dim oFont As Font = New Font("", 11)
        Dim oFont1 As Font = New Font("", 8)
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim xPitch As Decimal = 0.2
        ' Page 3 uses y1Pitch 0.712 where page 2 uses 0.71. A control at screen Y 500 lands at 356
        ' here and at 355 on page 2.
        Dim yPitch As Decimal = 0.18
        Dim x1Pitch As Decimal = 0.72
        Dim y1Pitch As Decimal = 0.712
        Dim PageRectangle As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf1 As StringFormat = New StringFormat()

        ' Any exception ends the rest of this page and goes to ActPrint_Click, as on page 2.
        Dim bmp1 As Image = Nothing
        ' As on page 2, this Try has only a Finally, so a failure ends the page without catching
        ' the exception.
        Try

            '================================= begin of printing page 3 =================================
            C1PdfDocument1.NewPage()

            'Printing Image of Form on page 3 as a paper
            If C1PictureBox2.Bounds.Location.Y < 0 Then
                ' Same scroll reset as on page 2, for Panel2 and C1PictureBox2. It must happen
                ' before any Location below is read.
                Panel2.AutoScrollPosition = New Point(0, 0)
            End If
            ' A new Image is created from the resources on each call and is released through
            ' m_PrintResources in the Finally block.
            bmp1 = My.Resources.f941_3_23

            sf1.LineAlignment = StringAlignment.Center

            sf1.Alignment = StringAlignment.Near
            PageRectangle = New RectangleF(x, y, 250, 25)
            ' The image fills the whole page and is drawn first; PageRectangle already holds the
            ' 250 by 25 text box used for the fields that follow.
            C1PdfDocument1.DrawImage(bmp1, C1PdfDocument1.PageRectangle)
            PageRectangle.Y = (CDec(y + (TextBox29.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox29.Location.X * x1Pitch)))
            ' TextBox30 below reuses this Y and changes only X, so both values share one row.
            C1PdfDocument1.DrawString(Me.TextBox29.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.X = (CDec(x + (TextBox30.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox30.Text, oFont, Brushes.Black, PageRectangle, sf1)

            ' Unlike page 2, the marks for CheckBox7 through CheckBox11 use fixed page
            ' coordinates, not the check box's Location. Moving one of these check boxes on the
            ' form does not move its printed mark.
            If Me.CheckBox7.Checked = True Then
                PageRectangle.Y = y + 82
                PageRectangle.X = x + 484
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            End If
            ' Both Y and X are set again here, so the fixed coordinates of a check mark never
            ' carry over to the next field.
            PageRectangle.Y = (CDec(y + (TextBox35.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox35.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox35.Text, oFont, Brushes.Black, PageRectangle, sf1)

            If Me.CheckBox8.Checked = True Then
                PageRectangle.Y = y + 124
                PageRectangle.X = x + 484
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            End If
            If Me.CheckBox9.Checked = True Then
                PageRectangle.Y = y + 385
                PageRectangle.X = x + 67
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            End If
            If Me.CheckBox10.Checked = True Then
                PageRectangle.Y = y + 425
                PageRectangle.X = x + 67
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here, to the left
            End If
            ' This row follows the CheckBox9 and CheckBox10 marks at X 67; setting both
            ' coordinates keeps those values from leaking into TextBox36 and TextBox37.
            PageRectangle.Y = (CDec(y + (TextBox36.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox36.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox36.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.X = (CDec(x + (TextBox37.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox37.Text, oFont, Brushes.Black, PageRectangle, sf1)

            ' TextBox38, TextBox180, TextBox181, TextBox182 and TextBox183 share this Y. Each
            ' later one changes only X, so all five print on one row.
            PageRectangle.Y = (CDec(y + (TextBox38.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox38.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox38.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.X = (CDec(x + (TextBox180.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox180.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.X = (CDec(x + (TextBox181.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox181.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.X = (CDec(x + (TextBox182.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox182.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.X = (CDec(x + (TextBox183.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox183.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox39.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox39.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox39.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox40.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox40.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox40.Text, oFont, Brushes.Black, PageRectangle, sf1)

            ' TextBox41 below shares TextBox42's row, with only X taken from its own Location.
            PageRectangle.Y = (CDec(y + (TextBox42.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox42.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox42.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.X = (CDec(x + (TextBox41.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox41.Text, oFont, Brushes.Black, PageRectangle, sf1)
            ' When CheckBox11 is checked, its mark is placed at fixed page coordinates (552, 570);
            ' the next field sets both coordinates again.
            If Me.CheckBox11.Checked = True Then
                PageRectangle.Y = y + 570
                PageRectangle.X = x + 552
                C1PdfDocument1.DrawString(ChrW(4), oFont, Brushes.Black, PageRectangle, sf1) ' for check here to the left
            End If

            PageRectangle.Y = (CDec(y + (TextBox43.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox43.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox43.Text, oFont, Brushes.Black, PageRectangle, sf1)

            ' TextBox52 prints on TextBox43's row at its own scaled X.
            PageRectangle.X = (CDec(x + (TextBox52.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox52.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox51.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox51.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox51.Text, oFont, Brushes.Black, PageRectangle, sf1)

            ' Each of the following groups (TextBox44 with TextBox50, TextBox45 with TextBox49,
            ' and TextBox46 with TextBox47 and TextBox48) takes Y from its first box and only X
            ' from the others.
            PageRectangle.Y = (CDec(y + (TextBox44.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox44.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox44.Text, oFont, Brushes.Black, PageRectangle, sf1)
            PageRectangle.X = (CDec(x + (TextBox50.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox50.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox45.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox45.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox45.Text, oFont, Brushes.Black, PageRectangle, sf1)
            PageRectangle.X = (CDec(x + (TextBox49.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox49.Text, oFont, Brushes.Black, PageRectangle, sf1)

            PageRectangle.Y = (CDec(y + (TextBox46.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox46.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox46.Text, oFont, Brushes.Black, PageRectangle, sf1)
            PageRectangle.X = (CDec(x + (TextBox47.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox47.Text, oFont, Brushes.Black, PageRectangle, sf1)
            PageRectangle.X = (CDec(x + (TextBox48.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(Me.TextBox48.Text, oFont, Brushes.Black, PageRectangle, sf1)

            'last lines of column b
            PageRectangle = New RectangleF(x, y, 125, 25)
            ' The last amounts on this page are right-aligned in a box 125 wide, so their text
            ' ends at the scaled X of TextBox204 plus 125.
            sf1.Alignment = StringAlignment.Far

            PageRectangle.Y = (CDec(y + (TextBox204.Location.Y * y1Pitch)))
            PageRectangle.X = (CDec(x + (TextBox204.Location.X * x1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox204.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

            ' TextBox205 and TextBox208 keep TextBox204's X, so the three amounts line up in one
            ' right-aligned column and differ only in row.
            PageRectangle.Y = (CDec(y + (TextBox205.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox205.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)
            PageRectangle.Y = (CDec(y + (TextBox208.Location.Y * y1Pitch)))
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox208.Text, 2, True), oFont, Brushes.Black, PageRectangle, sf1)

        Finally
            ' As on page 2, the image and fonts are handed over here whether or not the drawing
            ' finished.
            m_PrintResources.AddRange(New IDisposable() {bmp1, oFont, oFont1})
        End Try

    End Sub

End Class
