' Draws the first page of a form into C1PdfDocument1: a full-page background image, then the
' form's text boxes and checked check boxes placed at positions scaled from their on-screen
' locations. Each position is the control's Location times 0.74 horizontally or 0.712 vertically,
' plus an offset of zero. Amounts are passed through ConvertPrintingAmount and right-aligned in
' fixed-width boxes. Two text boxes are drawn character by character at fixed page coordinates.
' The image, fonts and string format go to m_PrintResources in a Finally block and are not
' disposed in this method.
Imports C1.C1Pdf

Imports WELSANOR

Imports WindowsApplication_PR.Namclass
Partial Class PR_944_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_1 reads elements 0 through 8 of this array, so it must hold at least nine text
    ''' boxes before printing, or indexing throws.
    ''' </summary>
    Dim myTextBoxArray1() As TextBox

    ''' <summary>
    ''' All drawing in PrintPage_1 goes onto the current page of this document, in call order.
    ''' </summary>
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Every placed item follows one rule: X = xposi + Location.X × 0.74 and Y = yposi + Location.Y
    ''' × 0.712, computed in Decimal and cast to Single. For example, a control at (400, 300) lands
    ''' at (296, 213.6). Where only X or only Y is reassigned, the other coordinate is kept from the
    ''' previous item, which puts several controls on one row or in one column.
    ''' </summary>
    Private Sub PrintPage_1()

        Dim fontaa As New Font("Arial", 11)
        Dim fontsmall As New Font("Arial", 8)
        ' Scale factors from form pixels to PDF page units, horizontal then vertical.
        Dim xxx, yyy As Decimal
        ' Page offsets added to every computed position. They are zero here, so changing them
        ' shifts all control-based items together. The character-by-character fields add them too.
        Dim xposi As Integer = 0
        Dim yposi As Integer = 0

        ' This initial value is replaced at the first drawing step, before any use.
        Dim rngePos As New RectangleF
        rngePos = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()
        xxx = 0.74D
        yyy = 0.712D
        Dim singlechar As String = String.Empty
        ' Declared outside the Try so the Finally block can reach it. It is still Nothing if a
        ' failure happens before the resource loads.
        Dim img As Image = Nothing
        Try
            Dim myhhh As Rectangle = C1PictureBox1.Bounds
            ' A negative top for the picture box means the panel is scrolled down. Scrolling back
            ' to the origin returns child Locations to the unscrolled layout that the scale
            ' factors assume.
            If myhhh.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            img = My.Resources._25_f944_1
            ' Drawn first so that all later text lands on top of the form image.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            ' Text is centred vertically and left-aligned in a 250 by 25 box until the amount
            ' sections switch alignment.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            rngePos = New RectangleF(xposi, yposi, 250, 25)

            ' Only element 0 sets the row height, so elements 1 to 8 print on the same row
            ' whatever their own Y values are.
            rngePos.Y = CType(CType(yposi, Decimal) + CType(myTextBoxArray1(0).Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(0).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(0).Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(1).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(1).Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(2).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(2).Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(3).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(3).Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(4).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(4).Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(5).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(5).Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(6).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(6).Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(7).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(7).Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(myTextBoxArray1(8).Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(myTextBoxArray1(8).Text, fontaa, Brushes.Black, rngePos, sf)

            ' TextBox2 to TextBox5 each set their own row. TextBox6 and TextBox7 then reuse
            ' TextBox5's Y.
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox2.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox2.Location.X * xxx, Decimal), Single)

            C1PdfDocument1.DrawString(TextBox2.Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox3.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox3.Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(TextBox3.Text, fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox4.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox4.Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(TextBox4.Text, fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox5.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox5.Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(TextBox5.Text, fontaa, Brushes.Black, rngePos, sf)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox6.Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(TextBox6.Text, fontaa, Brushes.Black, rngePos, sf)

            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox7.Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(TextBox7.Text, fontaa, Brushes.Black, rngePos, sf)

            ' Chr(88) is the letter X, drawn at the box's scaled position as a tick mark.
            If CheckBox1.Checked Then
                rngePos.Y = CType(CType(yposi, Decimal) + CType(CheckBox1.Location.Y * yyy, Decimal), Single)
                rngePos.X = CType(CType(xposi, Decimal) + CType(CheckBox1.Location.X * xxx, Decimal), Single)
                C1PdfDocument1.DrawString(Chr(88), fontaa, Brushes.Black, rngePos, sf)
            End If

            ' Only one of these two prints. If both are checked, CheckBox2 wins and CheckBox3 is
            ' ignored.
            If CheckBox2.Checked Then
                rngePos.Y = CType(CType(yposi, Decimal) + CType(CheckBox2.Location.Y * yyy, Decimal), Single)
                rngePos.X = CType(CType(xposi, Decimal) + CType(CheckBox2.Location.X * xxx, Decimal), Single)
                C1PdfDocument1.DrawString(Chr(88), fontaa, Brushes.Black, rngePos, sf)
            ElseIf CheckBox3.Checked Then
                rngePos.Y = CType(CType(yposi, Decimal) + CType(CheckBox3.Location.Y * yyy, Decimal), Single)
                rngePos.X = CType(CType(xposi, Decimal) + CType(CheckBox3.Location.X * xxx, Decimal), Single)
                C1PdfDocument1.DrawString(Chr(88), fontaa, Brushes.Black, rngePos, sf)
            End If

            ' The minus 5 lifts this mark five page units above the scaled position. The same lift
            ' is applied to CheckBox12.
            If CheckBox13.Checked Then
                rngePos.Y = CType(CType(yposi, Decimal) + CType(CheckBox13.Location.Y * yyy, Decimal) - 5, Single)
                rngePos.X = CType(CType(xposi, Decimal) + CType(CheckBox13.Location.X * xxx, Decimal), Single)
                C1PdfDocument1.DrawString(Chr(88), fontaa, Brushes.Black, rngePos, sf)
            End If

            If CheckBox12.Checked Then
                rngePos.Y = CType(CType(yposi, Decimal) + CType(CheckBox12.Location.Y * yyy, Decimal) - 5, Single)
                rngePos.X = CType(CType(xposi, Decimal) + CType(CheckBox12.Location.X * xxx, Decimal), Single)
                C1PdfDocument1.DrawString(Chr(88), fontaa, Brushes.Black, rngePos, sf)
            End If


            ' Fields that are empty are skipped. Otherwise each character is drawn separately from
            ' a fixed page position (135, 706), 14 units apart, regardless of where the control
            ' sits. For example, "AB" puts A at X 135 and B at X 149.
            If TextBox458.Text.Length > 0 Then
                rngePos.Y = yposi + 706
                rngePos.X = xposi + 135

                ' The Long counter is used directly as the Substring start. Each step takes
                ' exactly one character, so the loop ends on the last one.
                For xx As Long = 0 To TextBox458.Text.LongCount - 1
                    singlechar = TextBox458.Text.Substring(xx, 1)
                    rngePos.X = xposi + 135 + (14 * xx)
                    C1PdfDocument1.DrawString(singlechar, fontaa, Brushes.Black, rngePos, sf)
                Next
                rngePos.X = xposi + 135
            End If

            ' Same layout as the field above, one row lower at Y 723, with the same 14-unit
            ' character spacing.
            If TextBox457.Text.Length > 0 Then
                rngePos.Y = yposi + 723
                rngePos.X = xposi + 135

                For xx As Long = 0 To TextBox457.Text.LongCount - 1
                    singlechar = TextBox457.Text.Substring(xx, 1)
                    rngePos.X = xposi + 135 + (14 * xx)
                    C1PdfDocument1.DrawString(singlechar, fontaa, Brushes.Black, rngePos, sf)
                Next
                rngePos.X = xposi + 135
            End If

            ' The amount column uses a 110-wide box with right alignment, so digits end at X +
            ' 110. For example, TextBox9 at X 600 gives a box from 444 with a right edge at 554.
            rngePos = New RectangleF(xposi, yposi, 110, 25)
            sf.Alignment = StringAlignment.Far  'Right
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox9.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox9.Location.X * xxx, Decimal), Single)

            ' The printed value is the result of ConvertPrintingAmount with arguments 2 and False,
            ' not the raw text.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            ' TextBox10 reuses TextBox9's X, so the two amounts align in one column.
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox10.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            ' TextBox19 starts a new column. TextBox21, 22, 25, 70, 71, 89 and 27 reuse its X and
            ' change only Y.
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox19.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox19.Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox21.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox22.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox25.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox70.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox70.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox71.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox71.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox89.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox89.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox27.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            ' TextBox28 sets its own X as well as its own Y.
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox28.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox28.Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            ' A narrower 85-wide box is used for the next two columns. Right alignment carries
            ' over from the earlier section.
            rngePos = New RectangleF(xposi, yposi, 85, 25)
            sf.Alignment = StringAlignment.Far   'Right
            ' TextBox11 fixes the X shared by TextBox13, 15 and 17.
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox11.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox11.Location.X * xxx, Decimal), Single)

            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox13.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox15.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox17.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            ' TextBox12 fixes the X shared by TextBox14, 16 and 18.
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox12.Location.Y * yyy, Decimal), Single)
            rngePos.X = CType(CType(xposi, Decimal) + CType(TextBox12.Location.X * xxx, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox14.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox16.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)
            rngePos.Y = CType(CType(yposi, Decimal) + CType(TextBox18.Location.Y * yyy, Decimal), Single)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), fontaa, Brushes.Black, rngePos, sf)

        Finally
            ' This runs whether or not drawing succeeded. The objects are added to
            ' m_PrintResources here instead of being disposed, and img may be Nothing if loading
            ' never happened.
            m_PrintResources.AddRange(New IDisposable() {img, fontaa, fontsmall, sf})
        End Try

    End Sub

End Class
