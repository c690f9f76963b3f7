' Renders one PDF page by drawing a background page image across C1PdfDocument1's page rectangle
' and then writing the form's text boxes, check boxes and quarter choice on top of it. Each item
' is placed by scaling its on-screen control location with fixed horizontal and vertical factors,
' so the PDF layout follows the form's layout. Plain text fields go into left-aligned cells 250
' wide. Amounts pass through ConvertPrintingAmount and go into right-aligned cells 85 or 120 wide.
' The image, fonts and string format are handed to m_PrintResources in a Finally block rather than
' disposed here.
Partial Friend Class PR_941_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' PrintPage_1 resets this panel's scroll position before reading control locations, because
    ''' those locations shift while the panel is scrolled.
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
    ''' Only the locations of these radio buttons are read here; g_Quarter, not their checked state,
    ''' picks which one anchors the printed mark.
    ''' </summary>
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Its Y position is the test for whether Panel1 is scrolled away from the top.
    ''' </summary>
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    ''' <summary>
    ''' TextBox161 through TextBox168 print on the same row as TextBox1; only their X positions are
    ''' read.
    ''' </summary>
    Friend WithEvents TextBox168 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox166 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox167 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox164 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox165 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox162 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox163 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox161 As System.Windows.Forms.TextBox

    Private Sub PrintPage_1()


        ' The 11-point font is used for every string drawn below. Both fonts are registered for
        ' disposal in the Finally block, together with the image and format.
        Dim font As System.Drawing.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598448), 11)
        Dim font1 As System.Drawing.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598474), 8)

        Dim Margin_Left As Integer = 0
        Dim Margin_Top As Integer = 0
        ' Rect is one mutable cell reused for every field: its size is replaced per section and
        ' its X and Y are rewritten before each draw.
        Dim Rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim F As New StringFormat

        ' Screen-to-page scale factors. For example, a control at X=400, Y=100 is drawn at
        ' 400*0.725=290 and 100*0.713=71.3.
        Dim X As Decimal = 725 / 1000
        Dim Y As Decimal = 713 / 1000

        ' Starts as Nothing so the Finally block can still register it if the Try fails before an
        ' image is loaded.
        Dim pic As System.Drawing.Image = Nothing
        Try

            ' A negative Y for the picture box means Panel1 is scrolled down. Scrolling back to
            ' the origin makes every Location read below relative to the unscrolled panel, which
            ' the scaling assumes.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            'Pages--------------------------------------------------------------------------------------------------------------------------------
            ' Offset from 2024: 0 selects the built-in 2024 page, 1 the 2025 page. Any other year
            ' matches no case.
            Select Case g_Year - 2024
                Case 1
                    ' For the later year, an image file under g_strPayrollImagePath is preferred
                    ' when it exists; otherwise the embedded f941_1_25 resource is used.
                    If My.Computer.FileSystem.FileExists(g_strPayrollImagePath & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598500)) = True Then
                        pic = Image.FromFile(g_strPayrollImagePath & eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598530))
                    Else
                        pic = My.Resources.f941_1_25
                    End If
                Case 0
                    pic = My.Resources.f941_1_24
            End Select
            ' The background is drawn first so that all later text lands on top of it.
            C1PdfDocument1.DrawImage(pic, C1PdfDocument1.PageRectangle)


            'Page 1----------------------------------------------------------------------------

            F.LineAlignment = StringAlignment.Center
            ' Text is vertically centred in each 25-high cell and starts at the cell's left edge.
            F.Alignment = StringAlignment.Near


            Rect = New RectangleF(Margin_Left, Margin_Top, 250, 25)

            ' This Y also serves TextBox161 to TextBox168, which follow with only X changed, so
            ' their row stays aligned with TextBox1.
            Rect.Y = Margin_Top + (TextBox1.Location.Y * Y)
            Rect.X = Margin_Left + (TextBox1.Location.X * X)
            C1PdfDocument1.DrawString(TextBox1.Text, font, Brushes.Black, Rect, F)


            Rect.X = Margin_Left + (TextBox161.Location.X * X)
            C1PdfDocument1.DrawString(TextBox161.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox162.Location.X * X)
            C1PdfDocument1.DrawString(TextBox162.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox163.Location.X * X)
            C1PdfDocument1.DrawString(TextBox163.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox164.Location.X * X)
            C1PdfDocument1.DrawString(TextBox164.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox165.Location.X * X)
            C1PdfDocument1.DrawString(TextBox165.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox166.Location.X * X)
            C1PdfDocument1.DrawString(TextBox166.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox167.Location.X * X)
            C1PdfDocument1.DrawString(TextBox167.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox168.Location.X * X)
            C1PdfDocument1.DrawString(TextBox168.Text, font, Brushes.Black, Rect, F)


            Rect.Y = Margin_Top + (TextBox2.Location.Y * Y)
            Rect.X = Margin_Left + (TextBox2.Location.X * X)
            C1PdfDocument1.DrawString(TextBox2.Text, font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox3.Location.Y * Y)
            Rect.X = Margin_Left + (TextBox3.Location.X * X)
            C1PdfDocument1.DrawString(TextBox3.Text, font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox4.Location.Y * Y)
            Rect.X = Margin_Left + (TextBox4.Location.X * X)
            C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, Rect, F)

            ' TextBox6 and TextBox7 reuse this row and only move horizontally.
            Rect.Y = Margin_Top + (TextBox5.Location.Y * Y)
            Rect.X = Margin_Left + (TextBox5.Location.X * X)
            C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox6.Location.X * X)
            C1PdfDocument1.DrawString(TextBox6.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox7.Location.X * X)
            C1PdfDocument1.DrawString(TextBox7.Text, font, Brushes.Black, Rect, F)


            ' TextBox185 and TextBox184 share TextBox186's row.
            Rect.Y = Margin_Top + (TextBox186.Location.Y * Y)
            Rect.X = Margin_Left + (TextBox186.Location.X * X)
            C1PdfDocument1.DrawString(TextBox186.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox185.Location.X * X)
            C1PdfDocument1.DrawString(TextBox185.Text, font, Brushes.Black, Rect, F)

            Rect.X = Margin_Left + (TextBox184.Location.X * X)
            C1PdfDocument1.DrawString(TextBox184.Text, font, Brushes.Black, Rect, F)

            ' Values 1 to 4 draw a looked-up mark 5 units above the matching radio button's scaled
            ' position. Any other value draws no quarter mark. The cell is still 250 wide and
            ' left-aligned.
            Select Case g_Quarter
                Case 1
                    Rect.Y = Margin_Top + (RadioButton1.Location.Y * Y) - 5
                    Rect.X = Margin_Left + (RadioButton1.Location.X * X)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598560), font, Brushes.Black, Rect, F)
                Case 2
                    Rect.Y = Margin_Top + (RadioButton2.Location.Y * Y) - 5
                    Rect.X = Margin_Left + (RadioButton2.Location.X * X)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598566), font, Brushes.Black, Rect, F)
                Case 3
                    Rect.Y = Margin_Top + (RadioButton3.Location.Y * Y) - 5
                    Rect.X = Margin_Left + (RadioButton3.Location.X * X)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598572), font, Brushes.Black, Rect, F)
                Case 4
                    Rect.Y = Margin_Top + (RadioButton4.Location.Y * Y) - 5
                    Rect.X = Margin_Left + (RadioButton4.Location.X * X)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598578), font, Brushes.Black, Rect, F)
            End Select

            ' The mark is raised by 5, the same offset used for the radio-button marks.
            If CheckBox1.Checked = True Then
                Rect.Y = Margin_Top + (CheckBox1.Location.Y * Y) - 5
                Rect.X = Margin_Left + (CheckBox1.Location.X * X)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598584), font, Brushes.Black, Rect, F)
            End If

            ' Raised 3 units relative to its scaled position.
            Rect.Y = Margin_Top + (TextBox8.Location.Y * Y) - 3
            Rect.X = Margin_Left + (TextBox8.Location.X * X)
            C1PdfDocument1.DrawString(TextBox8.Text, font, Brushes.Black, Rect, F)

            ' CheckBox3 takes precedence: if both boxes are checked, only CheckBox3's mark is
            ' printed.
            If CheckBox3.Checked = True Then
                Rect.Y = Margin_Top + (CheckBox3.Location.Y * Y)
                Rect.X = Margin_Left + (CheckBox3.Location.X * X)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598590), font, Brushes.Black, Rect, F)
            Else
                If CheckBox2.Checked = True Then
                    Rect.Y = Margin_Top + (CheckBox2.Location.Y * Y)
                    Rect.X = Margin_Left + (CheckBox2.Location.X * X)
                    C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(598596), font, Brushes.Black, Rect, F)
                End If
            End If


            ' Amount cells are 85 wide and right-aligned, so digits end at Rect.X+85. For example,
            ' a box at X=500 gives a left edge of 362.5 and a right edge of 447.5.
            Rect = New RectangleF(Margin_Left, Margin_Top, 85, 25)
            F.Alignment = StringAlignment.Far
            Rect.Y = Margin_Top + (TextBox11.Location.Y * Y)
            Rect.X = Margin_Left + (TextBox11.Location.X * X)
            ' The third argument to ConvertPrintingAmount varies by field; it is True here for
            ' TextBox13, TextBox14, TextBox20, TextBox22 to TextBox24, TextBox188 and TextBox187.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), font, Brushes.Black, Rect, F)

            ' TextBox13, TextBox15 and TextBox17 keep TextBox11's X, forming one right-aligned
            ' column.
            Rect.Y = Margin_Top + (TextBox13.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, True), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox15.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox17.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox12.Location.Y * Y)
            ' TextBox12 starts a second column. TextBox14, TextBox16 and TextBox18 reuse its X.
            Rect.X = Margin_Left + (TextBox12.Location.X * X)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox14.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, True), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox16.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox18.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), font, Brushes.Black, Rect, F)

            ' X is set before Y here, but both are rewritten, so the order makes no difference.
            Rect.X = Margin_Left + (TextBox28.Location.X * X)
            Rect.Y = Margin_Top + (TextBox28.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), font, Brushes.Black, Rect, F)

            ' These amounts get a wider 120-unit cell. Alignment stays Far, as it was already set.
            Rect = New RectangleF(Margin_Left, Margin_Top, 120, 25)
            F.Alignment = StringAlignment.Far
            ' The small upward offsets (3 here, 2 for TextBox10) are applied after scaling and are
            ' not scaled.
            Rect.Y = Margin_Top + (TextBox9.Location.Y * Y) - 3
            Rect.X = Margin_Left + (TextBox9.Location.X * X)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox10.Location.Y * Y) - 2
            Rect.X = Margin_Left + (TextBox10.Location.X * X)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), font, Brushes.Black, Rect, F)


            Rect.Y = Margin_Top + (TextBox19.Location.Y * Y)
            ' This X is shared by every field through TextBox27, so that whole block prints as one
            ' right-aligned column.
            Rect.X = Margin_Left + (TextBox19.Location.X * X)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox19.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox20.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, True), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox21.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox22.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, True), font, Brushes.Black, Rect, F)
            Rect.Y = Margin_Top + (TextBox23.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, True), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox24.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, True), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox25.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox188.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox188.Text, 2, True), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox187.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox187.Text, 2, True), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox26.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), font, Brushes.Black, Rect, F)

            Rect.Y = Margin_Top + (TextBox27.Location.Y * Y)
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), font, Brushes.Black, Rect, F)


        Finally
            ' The resources are kept in m_PrintResources instead of being disposed here, and this
            ' happens on success or failure. If no image was loaded (a year outside both cases, or
            ' an early exception), the array holds Nothing in place of pic.
            m_PrintResources.AddRange(New IDisposable() {pic, font, font1, F})
        End Try


    End Sub

End Class
