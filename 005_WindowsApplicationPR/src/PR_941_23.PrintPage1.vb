' Renders page 1 of the printed form into C1PdfDocument1 by drawing a full-page background image
' from the resources and then overlaying the text of the form's controls. The controls declared
' here serve as both the data source and the layout source: each drawn value comes from a
' control's Text, and its page position comes from that control's designer Location. The image is
' drawn first so that all text lands on top of it. The image and fonts are not released here; they
' are passed to m_PrintResources at the end, so they outlive this call.
Imports System.Drawing.Printing
Imports C1.C1Pdf
Partial Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Each of these TextBoxes is read by name in PrintPage_1 for both its Text and its Location.
    ''' Renaming or removing one therefore also requires changing the matching drawing line.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Only this control's vertical Location is used during printing, to detect whether Panel1 is
    ''' scrolled before any positions are read.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox168 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox166 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox167 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox164 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox165 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox162 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox163 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox161 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Draws page 1 onto C1PdfDocument1. Each value is placed by scaling its on-screen control
    ''' location, so moving a control in the designer also moves it on the printed page. Any
    ''' exception ends drawing at that point and goes to ActPrint_Click, which reports it and saves
    ''' no form.
    ''' </summary>
    Private Sub PrintPage_1()

        ' These factors convert screen pixel positions into PDF page units. For example, a control
        ' at (400, 200) is drawn at X = 400 * 0.725 = 290 and Y = 200 * 0.713 = 142.6.
        Dim CharacterSpacing As Decimal = 0.725D
        Dim LineSpacing As Decimal = 0.713D

        ' The typeface named by fontPrint is used at 11 points for every drawn value.
        Dim font As New Font(fontPrint, 11)
        Dim font8 As New Font(fontPrint, 8)
        Dim RectF As RectangleF
        Dim numCopy As Integer
        ' X and Y stay 0 and are added to every computed position, so changing either one shifts
        ' all printed text on the page together.
        Dim X As Integer = 0
        Dim Y As Integer = 0
        RectF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()
        Dim img As Image = Nothing

        Try
            ' A negative Y for the picture box means the panel is scrolled, which shifts every
            ' control Location by the same amount. Resetting the scroll before reading any
            ' position keeps the printed layout aligned with the background image.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            img = My.Resources.f941_1_23
            ' The image is stretched over the whole PageRectangle, so the scaling factors above
            ' assume it fills the page exactly.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)


            ' Text is centred vertically within each 25-unit-high box and starts at the box's left
            ' edge, so a value prints level with the middle of the box that begins at its
            ' control's scaled top.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Only X and Y change from here on, so every left-aligned field that follows draws
            ' into a 250 by 25 box.
            RectF = New RectangleF(X, Y, 250, 25)

            RectF.Y = Y + TextBox1.Location.Y * LineSpacing
            RectF.X = X + TextBox1.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox1.Text, font, Brushes.Black, RectF, sf)

            ' TextBox161 through TextBox168 keep the Y set from TextBox1 and recompute only X, so
            ' they print on TextBox1's row even if they are moved vertically on screen.
            RectF.X = X + TextBox161.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox161.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox162.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox162.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox163.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox163.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox164.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox164.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox165.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox165.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox166.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox166.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox167.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox167.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox168.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox168.Text, font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox2.Location.Y * LineSpacing
            RectF.X = X + TextBox2.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox2.Text, font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox3.Location.Y * LineSpacing
            RectF.X = X + TextBox3.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox3.Text, font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox4.Location.Y * LineSpacing
            RectF.X = X + TextBox4.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox5.Location.Y * LineSpacing
            RectF.X = X + TextBox5.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, RectF, sf)

            ' TextBox6 and TextBox7 reuse TextBox5's row; only their horizontal positions come
            ' from their own controls.
            RectF.X = X + TextBox6.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox6.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox7.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox7.Text, font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox186.Location.Y * LineSpacing
            RectF.X = X + TextBox186.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox186.Text, font, Brushes.Black, RectF, sf)

            ' TextBox185 and TextBox184 print on TextBox186's row.
            RectF.X = X + TextBox185.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox185.Text, font, Brushes.Black, RectF, sf)

            RectF.X = X + TextBox184.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox184.Text, font, Brushes.Black, RectF, sf)


            ' Only the radio button matching g_Quarter receives a mark, using the string held in
            ' the matching CheckBox1_n member. If g_Quarter is outside 1 to 4, no quarter mark is
            ' drawn. The mark is raised 5 units above the scaled position.
            Select Case g_Quarter
                Case 1
                    RectF.Y = Y + RadioButton1.Location.Y * LineSpacing - 5
                    RectF.X = X + RadioButton1.Location.X * CharacterSpacing
                    C1PdfDocument1.DrawString(CheckBox1_1, font, Brushes.Black, RectF, sf)
                Case 2
                    RectF.Y = Y + RadioButton2.Location.Y * LineSpacing - 5
                    RectF.X = X + RadioButton2.Location.X * CharacterSpacing
                    C1PdfDocument1.DrawString(CheckBox1_2, font, Brushes.Black, RectF, sf)
                Case 3
                    RectF.Y = Y + RadioButton3.Location.Y * LineSpacing - 5
                    RectF.X = X + RadioButton3.Location.X * CharacterSpacing
                    C1PdfDocument1.DrawString(CheckBox1_3, font, Brushes.Black, RectF, sf)
                Case 4
                    RectF.Y = Y + RadioButton4.Location.Y * LineSpacing - 5
                    RectF.X = X + RadioButton4.Location.X * CharacterSpacing
                    C1PdfDocument1.DrawString(CheckBox1_4, font, Brushes.Black, RectF, sf)
            End Select

            ' The mark is drawn only when the box is checked; an unchecked box leaves that spot
            ' blank.
            If CheckBox1.Checked Then
                RectF.Y = Y + CheckBox1.Location.Y * LineSpacing - 5
                RectF.X = X + CheckBox1.Location.X * CharacterSpacing
                C1PdfDocument1.DrawString("X", font, Brushes.Black, RectF, sf)
            End If


            RectF.Y = Y + TextBox8.Location.Y * LineSpacing
            RectF.X = X + TextBox8.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(TextBox8.Text, font, Brushes.Black, RectF, sf)

            ' Amounts switch to an 85-wide, right-aligned box, so each figure ends at the box's
            ' right edge. For example, TextBox11 at screen X 600 gives a left edge of 435 and a
            ' right edge of 520.
            RectF = New RectangleF(X, Y, 85, 25)
            sf.Alignment = StringAlignment.Far


            RectF.Y = Y + TextBox11.Location.Y * LineSpacing
            RectF.X = X + TextBox11.Location.X * CharacterSpacing
            ' Every amount passes through ConvertPrintingAmount with 2 as the second argument.
            ' Only the third argument differs from row to row.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), font, Brushes.Black, RectF, sf)

            ' Rows through TextBox17 reuse TextBox11's X. If one of them is moved sideways on
            ' screen, its printed figure will not follow.
            RectF.Y = Y + TextBox189.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox189.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox190.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox190.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox13.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox15.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox17.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), font, Brushes.Black, RectF, sf)

            ' TextBox12 starts a second amount column, and the rows down to TextBox18 inherit its
            ' X.
            RectF.Y = Y + TextBox12.Location.Y * LineSpacing
            RectF.X = X + TextBox12.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox191.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox191.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox192.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox192.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox14.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox16.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox18.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), font, Brushes.Black, RectF, sf)

            ' The widest amounts use a 125-unit box, still right-aligned. A new RectangleF is
            ' needed because only position, not size, is updated per field.
            RectF = New RectangleF(X, Y, 125, 25)
            sf.Alignment = StringAlignment.Far

            RectF.Y = Y + TextBox9.Location.Y * LineSpacing
            RectF.X = X + TextBox9.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox10.Location.Y * LineSpacing
            RectF.X = X + TextBox10.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), font, Brushes.Black, RectF, sf)

            ' TextBox19 sets the column X shared by every remaining row down to TextBox193;
            ' TextBox9 and TextBox10 above it each set their own X.
            RectF.Y = Y + TextBox19.Location.Y * LineSpacing
            RectF.X = X + TextBox19.Location.X * CharacterSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox20.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox21.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox22.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox23.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox24.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox25.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox188.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox188.Text, 2, True), font, Brushes.Black, RectF, sf)

            RectF.Y = Y + TextBox193.Location.Y * LineSpacing
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox193.Text, 2, True), font, Brushes.Black, RectF, sf)

        Finally
            ' This step runs whether drawing succeeds or fails partway. If the resource load threw
            ' an exception, img is still Nothing when it is added.
            m_PrintResources.AddRange(New IDisposable() {img, font, font8})
        End Try
    End Sub

End Class
