' Fills page one of a return PDF by laying the text of the form's controls over a background form
' image. PrintPage_1 chooses the background from g_Year and g_Quarter. It then maps each control's
' on-screen Location to page coordinates with fixed scale factors, so the printed layout follows
' the designer layout. Text fields print left-aligned in wide boxes. Amounts pass through
' ConvertPrintingAmount and print right-aligned in narrower boxes that share columns. The image
' and fonts go to the shared m_PrintResources list instead of being disposed here.
Imports System.Data.SqlClient
Imports System.Math

Partial Friend Class PR_941_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' These control fields drive printing: each one's Location becomes its PDF position and its
    ''' Text is what gets drawn, so moving a control in the designer moves its output on the page.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox168 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox166 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox167 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox164 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox165 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox162 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox163 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox161 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox184 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox185 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox186 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox190 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox189 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Draws page one of the return into C1PdfDocument1. It puts down the form image first, then
    ''' writes each control's text at that control's on-screen location, scaled to page units. If
    ''' any step throws, drawing stops there and the error goes to ActPrint_Click, which reports it
    ''' and saves no form.
    ''' </summary>
    Private Sub PrintPage_1()
        ' Both fonts take their family name from eHJNYN113; NewF at 11 points is the font for
        ' every string drawn below.
        Dim NewF As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(559252), 11)
        Dim NewF1 As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(559278), 8)
        Dim Rectf As RectangleF
        Dim sf As StringFormat
        Dim x As Integer = 0
        Dim y As Integer = 0
        Rectf = C1PdfDocument1.PageRectangle
        sf = New StringFormat
        ' These factors scale control pixels to page units. For example, a control at X=40, Y=20
        ' lands at 40*7.25=290 and 20*7.13=142.6. The x and y values stay 0 and add no offset;
        ' changing them would shift every field at once.
        Dim vcontrolX As Decimal = 7.25D
        Dim vcontrolY As Decimal = 7.13D
        Dim img1 As Image = Nothing

        Try

            ' Controls in an auto-scrolling panel report Location relative to the visible area, so
            ' a scrolled panel would give shifted positions. Scrolling back to the origin first
            ' keeps the mapped positions matching the unscrolled layout. Only a vertical scroll is
            ' detected here.
            If Me.C1PictureBox1.Bounds.Location.Y < 0 Then Me.Panel1.AutoScrollPosition = New System.Drawing.Point(0, 0)

            ' Year 2022 with quarter 1 uses f941_1_22. Every other 2022 quarter value, including
            ' values outside 1 to 4, uses f941_1_22_q2, and any year other than 2022 uses
            ' f941_1_23.
            If g_Year = 2022 Then
                Select Case g_Quarter
                    Case 1 : img1 = My.Resources.f941_1_22
                    Case Else : img1 = My.Resources.f941_1_22_q2
                End Select
            Else
                img1 = My.Resources.f941_1_23
            End If
            ' The background is stretched to the full page rectangle, and the fixed scale factors
            ' assume that mapping.
            C1PdfDocument1.DrawImage(img1, C1PdfDocument1.PageRectangle)

            ' Each 25-unit-high box centres its text vertically, and Near keeps the text flush
            ' with the box's left edge, which is the control's mapped X.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' One 250-wide box is reused. Y is set once per row and only X changes for controls on
            ' that row, so TextBox161 through TextBox168 print on TextBox1's row whatever their
            ' own Y is.
            Rectf = New RectangleF(x, y, 250, 25)
            Rectf.Y = y + (Me.TextBox1.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox1.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox1.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox161.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox161.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox162.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox162.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox163.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox163.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox164.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox164.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox165.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox165.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox166.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox166.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox167.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox167.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox168.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox168.Text, NewF, Brushes.Black, Rectf, sf)

            ' From here, a control that starts a row sets both Y and X, and later controls on the
            ' same row set only X.
            Rectf.Y = y + (Me.TextBox2.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox2.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox2.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox3.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox3.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox3.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox4.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox4.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox4.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox5.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox5.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox5.Text, NewF, Brushes.Black, Rectf, sf)

            ' TextBox6 and TextBox7 keep TextBox5's Y.
            Rectf.X = x + (Me.TextBox6.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox6.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox7.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox7.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox186.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox186.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox186.Text, NewF, Brushes.Black, Rectf, sf)

            ' TextBox185 and TextBox184 keep TextBox186's Y.
            Rectf.X = x + (Me.TextBox185.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox185.Text, NewF, Brushes.Black, Rectf, sf)

            Rectf.X = x + (Me.TextBox184.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox184.Text, NewF, Brushes.Black, Rectf, sf)

            ' Only the current quarter's mark is drawn, at its radio button's position raised 5
            ' units. A g_Quarter outside 1 to 4 draws no mark, and the mark text comes from
            ' eHJNYN113.
            Select Case g_Quarter
                Case 1
                    Rectf.Y = y + (Me.RadioButton1.Location.Y * vcontrolY) - 5
                    Rectf.X = x + (Me.RadioButton1.Location.X * vcontrolX)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(559304), NewF, Brushes.Black, Rectf, sf)
                Case 2
                    Rectf.Y = y + (Me.RadioButton2.Location.Y * vcontrolY) - 5
                    Rectf.X = x + (Me.RadioButton2.Location.X * vcontrolX)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(559310), NewF, Brushes.Black, Rectf, sf)
                Case 3
                    Rectf.Y = y + (Me.RadioButton3.Location.Y * vcontrolY) - 5
                    Rectf.X = x + (Me.RadioButton3.Location.X * vcontrolX)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(559316), NewF, Brushes.Black, Rectf, sf)
                Case 4
                    Rectf.Y = y + (Me.RadioButton4.Location.Y * vcontrolY) - 5
                    Rectf.X = x + (Me.RadioButton4.Location.X * vcontrolX)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(559322), NewF, Brushes.Black, Rectf, sf)
            End Select

            ' Nothing is drawn for an unchecked box.
            If Me.CheckBox1.Checked = True Then
                Rectf.Y = y + (Me.CheckBox1.Location.Y * vcontrolY)
                Rectf.X = x + (Me.CheckBox1.Location.X * vcontrolX)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(559328), NewF, Brushes.Black, Rectf, sf)
            End If

            Rectf.Y = y + (Me.TextBox8.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox8.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(Me.TextBox8.Text, NewF, Brushes.Black, Rectf, sf)


            ' In the first amount column, Far alignment right-aligns text inside an 85-wide box,
            ' so a figure ends at the mapped X plus 85. For example, X=60 maps to 435 and the text
            ' ends at 520. X is set only from TextBox11, so TextBox189, 190, 13, 15 and 17 print
            ' in that column regardless of their own X.
            Rectf = New RectangleF(x, y, 85, 25)
            sf.Alignment = StringAlignment.Far

            Rectf.Y = y + (Me.TextBox11.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox11.Location.X * vcontrolX)
            ' ConvertPrintingAmount formats each amount before drawing. The flag passed third
            ' differs from field to field, so keep each field's own value when moving or copying
            ' these lines.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox11.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox189.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox189.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox190.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox190.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox13.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox13.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox15.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox15.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox17.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox17.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            ' The second amount column is anchored at TextBox12's X, and TextBox191, 192, 14, 16
            ' and 18 follow it.
            Rectf.Y = y + (Me.TextBox12.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox12.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox12.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox191.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox191.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox192.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox192.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox14.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox14.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox16.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox16.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox18.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox18.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            ' These boxes are wider, at 125 units. TextBox9 and TextBox10 set their own X, while
            ' TextBox19's X is reused by TextBox20 through TextBox25 and by TextBox188 and
            ' TextBox193. Far alignment is restated although it is already in effect.
            Rectf = New RectangleF(x, y, 125, 25)
            sf.Alignment = StringAlignment.Far
            Rectf.Y = y + (Me.TextBox9.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox9.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox9.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox10.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox10.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox10.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox19.Location.Y * vcontrolY)
            Rectf.X = x + (Me.TextBox19.Location.X * vcontrolX)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox19.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox20.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox20.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox21.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox21.Text, 2, False), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox22.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox22.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox23.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox23.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox24.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox24.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox25.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox25.Text, 2, False), NewF, Brushes.Black, Rectf, sf)


            Rectf.Y = y + (Me.TextBox188.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox188.Text, 2, True), NewF, Brushes.Black, Rectf, sf)

            Rectf.Y = y + (Me.TextBox193.Location.Y * vcontrolY)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox193.Text, 2, True), NewF, Brushes.Black, Rectf, sf)


        Finally
            ' This runs on success and on failure alike: the image and both fonts are queued on
            ' m_PrintResources rather than disposed here. If the failure comes before a background
            ' is chosen, img1 is still Nothing in this array.
            m_PrintResources.AddRange(New IDisposable() {img1, NewF, NewF1})
        End Try
    End Sub

End Class
