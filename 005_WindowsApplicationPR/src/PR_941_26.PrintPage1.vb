' Renders one PDF page by stretching a year-specific background image across the page and writing
' the form's current control values on top of it. Each value's position comes from the on-screen
' location of the control that holds it, scaled by 0.725 horizontally and 0.713 vertically, so the
' form's layout drives the printed layout. Text fields are drawn left-aligned, and checked options
' become an "x". Amounts pass through ConvertPrintingAmount and are right-aligned in fixed-width
' boxes. The image, fonts and string format are handed to m_PrintResources rather than disposed
' here.
Imports System.Data.SqlServerCe
Imports C1.Win.C1Command
Imports C1.Win.C1FlexGrid

Partial Friend Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Scroll container for the on-screen form; its scroll offset is reset before printing because
    ''' it shifts the Location of every control inside it.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The checked state of these radio buttons is not read here; only the one matching g_Quarter
    ''' supplies a position for the printed mark.
    ''' </summary>
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' When its Y location is negative, Panel1 is taken to be scrolled down.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    ''' <summary>
    ''' TextBox161 to TextBox168 print on the same line as TextBox1, each at its own scaled X.
    ''' </summary>
    Friend WithEvents TextBox168 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox166 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox167 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox164 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox165 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox162 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox163 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox161 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Draws onto C1PdfDocument1's current page. Every coordinate is intX or intY plus a control
    ''' location times a factor; intX and intY stay 0, so they add no offset.
    ''' </summary>
    Private Sub PrintPage_1()
        ' The 11-point font is used for every value, and its fixed-pitch face keeps digits the
        ' same width.
        Dim sFont As New Font("Courier New", 11)
        Dim newFont As New Font("Courier New", 8)
        Dim mRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sFormat As New StringFormat
        Dim lnX, lnY As Decimal
        Dim strValue As String = String.Empty
        Dim intX As Integer = 0
        Dim intY As Integer = 0
        ' Factors from form pixels to page units: a control at (100, 200) prints at X = 100 *
        ' 0.725 = 72.5 and Y = 200 * 0.713 = 142.6.
        lnX = 0.725D
        lnY = 0.713D
        Dim oImage As Image = Nothing
        Try
            ' Child controls of a scrolled panel report locations shifted by the scroll offset, so
            ' scrolling back to the origin makes every Location below match the unscrolled layout
            ' the factors assume.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If
            ' Only 2026 and 2027 select an image file, each named after its year, from the folder
            ' in g_strPayrollImagePath.
            Select Case g_Year
                Case 2026
                    oImage = Image.FromFile((g_strPayrollImagePath & "PR_941_26.jpg"))
                Case 2027
                    oImage = Image.FromFile((g_strPayrollImagePath & "PR_941_27.jpg"))
            End Select


            ' The image is drawn first, at full page size, so all later text lands on top of it.
            C1PdfDocument1.DrawImage(oImage, C1PdfDocument1.PageRectangle)

            ' Text fields share a 250 by 25 box, centered vertically on the scaled Y and
            ' left-aligned at the scaled X.
            sFormat.LineAlignment = StringAlignment.Center
            sFormat.Alignment = StringAlignment.Near
            mRect = New RectangleF(intX, intY, 250, 25)
            mRect.Y = intY + TextBox1.Location.Y * lnY
            mRect.X = intX + TextBox1.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox1.Text, sFont, Brushes.Black, mRect, sFormat)
            ' Y is left unchanged, so TextBox161 to TextBox168 print on TextBox1's line.
            mRect.X = intX + TextBox161.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox161.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox162.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox162.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox163.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox163.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox164.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox164.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox165.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox165.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox166.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox166.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox167.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox167.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox168.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox168.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox2.Location.Y * lnY
            mRect.X = intX + TextBox2.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox2.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox3.Location.Y * lnY
            mRect.X = intX + TextBox3.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox3.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox4.Location.Y * lnY
            mRect.X = intX + TextBox4.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox4.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox5.Location.Y * lnY
            mRect.X = intX + TextBox5.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox5.Text, sFont, Brushes.Black, mRect, sFormat)
            ' TextBox6 and TextBox7 reuse TextBox5's Y.
            mRect.X = intX + TextBox6.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox6.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox7.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox7.Text, sFont, Brushes.Black, mRect, sFormat)
            ' TextBox186, TextBox185 and TextBox184 share one line, keyed on TextBox186's Y.
            mRect.Y = intY + TextBox186.Location.Y * lnY
            mRect.X = intX + TextBox186.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox186.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox185.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox185.Text, sFont, Brushes.Black, mRect, sFormat)
            mRect.X = intX + TextBox184.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox184.Text, sFont, Brushes.Black, mRect, sFormat)
            ' For quarters 1 to 4, one mark is drawn at the matching radio button, raised 5 units.
            ' Any other g_Quarter value draws none.
            Select Case g_Quarter
                Case 1
                    mRect.Y = intY + RadioButton1.Location.Y * lnY - 5
                    mRect.X = intX + RadioButton1.Location.X * lnX
                    C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
                Case 2
                    mRect.Y = intY + RadioButton2.Location.Y * lnY - 5
                    mRect.X = intX + RadioButton2.Location.X * lnX
                    C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
                Case 3
                    mRect.Y = intY + RadioButton3.Location.Y * lnY - 5
                    mRect.X = intX + RadioButton3.Location.X * lnX
                    C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
                Case 4
                    mRect.Y = intY + RadioButton4.Location.Y * lnY - 5
                    mRect.X = intX + RadioButton4.Location.X * lnX
                    C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
            End Select


            ' Each checked box prints an x at its own scaled position. Offsets of -5 or -3 place a
            ' mark slightly above the plain scaled Y.
            If CheckBox1.Checked = True Then
                mRect.Y = intY + CheckBox1.Location.Y * lnY - 5
                mRect.X = intX + CheckBox1.Location.X * lnX
                C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
            End If
            mRect.Y = intY + TextBox8.Location.Y * lnY - 3
            mRect.X = intX + TextBox8.Location.X * lnX
            C1PdfDocument1.DrawString(TextBox8.Text, sFont, Brushes.Black, mRect, sFormat)
            ' CheckBox3 takes precedence: CheckBox2's mark is drawn only when CheckBox3 is
            ' unchecked, so at most one of the two appears.
            If CheckBox3.Checked = True Then
                mRect.Y = intY + CheckBox3.Location.Y * lnY
                mRect.X = intX + CheckBox3.Location.X * lnX
                C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
            ElseIf CheckBox2.Checked = True Then
                mRect.Y = intY + CheckBox2.Location.Y * lnY
                mRect.X = intX + CheckBox2.Location.X * lnX
                C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
            End If
            If CheckBox13.Checked = True Then
                mRect.Y = intY + CheckBox13.Location.Y * lnY - 5
                mRect.X = intX + CheckBox13.Location.X * lnX
                C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
            End If
            If CheckBox12.Checked = True Then
                mRect.Y = intY + CheckBox12.Location.Y * lnY - 5
                mRect.X = intX + CheckBox12.Location.X * lnX
                C1PdfDocument1.DrawString("x", sFont, Brushes.Black, mRect, sFormat)
            End If
            ' This text is placed at fixed page coordinates, not at a control location, one
            ' character per cell. Character n goes at X = 135 + 14n on Y = 706, so for "ABC" the C
            ' lands at 163. Empty text skips the block.
            If TextBox248.Text.Length > 0 Then
                mRect.Y = intY + 706
                mRect.X = intX + 135
                For lnCount As Long = 0 To TextBox248.Text.LongCount - 1
                    strValue = TextBox248.Text.Substring(CInt(lnCount), 1)
                    mRect.X = intX + 135 + 14 * lnCount
                    C1PdfDocument1.DrawString(strValue, sFont, Brushes.Black, mRect, sFormat)
                Next
                mRect.X = intX + 135
            End If
            ' Same per-character layout as the block above, one row lower at Y = 723.
            If TextBox249.Text.Length > 0 Then
                mRect.Y = intY + 723
                mRect.X = intX + 135
                For lnCount As Long = 0 To TextBox249.Text.LongCount - 1
                    strValue = TextBox249.Text.Substring(CInt(lnCount), 1)
                    mRect.X = intX + 135 + 14 * lnCount
                    C1PdfDocument1.DrawString(strValue, sFont, Brushes.Black, mRect, sFormat)
                Next
                mRect.X = intX + 135
            End If

            ' Amounts switch to an 85-wide, right-aligned box, so each value ends at its scaled X
            ' plus 85 regardless of its length.
            mRect = New RectangleF(intX, intY, 85, 25)
            sFormat.Alignment = StringAlignment.Far
            mRect.Y = intY + TextBox11.Location.Y * lnY
            mRect.X = intX + TextBox11.Location.X * lnX
            ' ConvertPrintingAmount receives the text, 2 and a flag. The flag is True only for
            ' TextBox13, 14, 20, 22, 23, 24, 188 and 187.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            ' Only Y changes for TextBox13, 15 and 17, so they stack in TextBox11's column.
            mRect.Y = intY + TextBox13.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, True), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox15.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox17.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)

            ' TextBox12 starts a second column, and TextBox14, 16 and 18 follow under it.
            mRect.Y = intY + TextBox12.Location.Y * lnY
            mRect.X = intX + TextBox12.Location.X * lnX
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)

            mRect.Y = intY + TextBox14.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, True), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox16.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox18.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            ' TextBox28 sets both coordinates, so it prints independently of the two columns
            ' above.
            mRect.X = intX + TextBox28.Location.X * lnX
            mRect.Y = intY + TextBox28.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            ' A wider 120-unit box is used for the remaining amounts. TextBox9 and TextBox10 are
            ' nudged up by 3 and 2 units.
            mRect = New RectangleF(intX, intY, 120, 25)
            sFormat.Alignment = StringAlignment.Far
            mRect.Y = intY + TextBox9.Location.Y * lnY - 3
            mRect.X = intX + TextBox9.Location.X * lnX
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox10.Location.Y * lnY - 2
            mRect.X = intX + TextBox10.Location.X * lnX
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)

            ' TextBox19 fixes the X for the rest of the page. TextBox20 to TextBox27, TextBox188
            ' and TextBox187 all print in its column, each at its own Y.
            mRect.Y = intY + TextBox19.Location.Y * lnY
            mRect.X = intX + TextBox19.Location.X * lnX
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)

            mRect.Y = intY + TextBox20.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, True), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox21.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox22.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, True), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox23.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, True), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox24.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, True), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox25.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox188.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox188.Text, 2, True), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox187.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox187.Text, 2, True), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox26.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
            mRect.Y = intY + TextBox27.Location.Y * lnY
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), sFont, Brushes.Black, mRect, sFormat)
        Finally
            ' This runs even if drawing throws, so the image, both fonts and the format are added
            ' to m_PrintResources whatever happens above. oImage is Nothing when g_Year matched
            ' neither case.
            m_PrintResources.AddRange(New IDisposable() {oImage, sFont, newFont, sFormat})
        End Try

    End Sub
End Class
