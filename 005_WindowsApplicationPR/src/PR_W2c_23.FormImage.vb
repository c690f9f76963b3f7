' Paints one page of C1PdfDocument1 by drawing a full-page background bitmap and then writing the
' form's text box values and check box marks on top of it. The bitmap is picked by which radio
' button is checked. Each value's position comes from its control's on-screen Location, scaled by
' fixed X and Y factors, so the PDF layout follows the layout of the controls. One shared
' StringFormat and a rectangle that is reused and moved draw everything: first a left-aligned
' block, then a right-aligned block. The bitmap, both fonts and the StringFormat are added to
' m_PrintResources rather than disposed here.
Imports C1.C1Report
Imports C1.C1Pdf
Imports System.Drawing.Imaging
Partial Class PR_W2c_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Expects C1PdfDocument1 to already have a current page; everything is drawn onto that page
    ''' and no new page is started. The order is fixed: scroll reset, then background image, then
    ''' text, because control positions must be read unscrolled and later drawing covers earlier
    ''' drawing. Any exception stops the drawing at that point and is shown in a message box, not
    ''' rethrown. Whatever was already drawn stays on the page, and the caller gets no signal that
    ''' the page is incomplete.
    ''' </summary>
    Private Sub Print_Form_W2c()
        ' 11-point font used for every text box value. Its family name comes from
        ' eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113 with index 848610.
        Dim Font_11 As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848610), 11)
        ' 8-point font used only for the short marks drawn at checked check boxes. Its family name
        ' comes from the same lookup with index 848636.
        Dim Font_8 As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848636), 8)
        ' X and Y stay 0 for the whole method. Every position below is written as X or Y plus a
        ' scaled control coordinate, so changing these two values shifts the entire text overlay
        ' at once.
        Dim X As Integer = 0
        Dim Y As Integer = 0
        ''Draw the Text box
        Dim RectF1 As RectangleF = Me.C1PdfDocument1.PageRectangle
        ' One StringFormat serves every DrawString call. Its Alignment is changed partway through
        ' the method, so moving a draw call from one block to the other changes how that value is
        ' aligned.
        Dim drawFormat As New StringFormat
        ' Horizontal scale from a control's X location to a PDF X coordinate, 0.725. A control at
        ' X = 400 is placed at 400 × 0.725 = 290.
        Dim nXLocationMultiplier As Decimal = 725 / 1000
        ' Vertical scale from a control's Y location to a PDF Y coordinate, 0.71. A control at Y =
        ' 500 is placed at 500 × 0.71 = 355.
        Dim nYLocationMultiplier As Decimal = 71 / 100

        ' Covers image selection, scrolling, and all drawing. The fonts and format were created
        ' before this block, so the Finally block can always hand them off.
        Try

            ' The first checked button among RadioButton2 to RadioButton5 chooses the background
            ' image. If none of those four is checked, the Else branch uses fw2c_2.
            Dim bitMapImage As Image = Nothing
            If Me.RadioButton2.Checked = True Then
                bitMapImage = My.Resources.fw2c_b
            ElseIf Me.RadioButton3.Checked = True Then
                bitMapImage = My.Resources.fw2c_c
            ElseIf Me.RadioButton4.Checked = True Then
                bitMapImage = My.Resources.fw2c_d
            ElseIf Me.RadioButton5.Checked = True Then
                bitMapImage = My.Resources.fw2c_1
            Else
                bitMapImage = My.Resources.fw2c_2
            End If

            ' In an auto-scrolling WinForms panel, child controls' Location values move as the
            ' panel scrolls. A negative picture box Y, or any horizontal scroll, would shift every
            ' position computed below. Resetting the scroll to (0, 0) first makes all Location
            ' reads relative to the unscrolled layout.
            If Me.C1PictureBox1.Bounds.Location.Y < 0 OrElse Me.SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then
                Me.SplitContainer1.Panel1.AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If

            ' The bitmap is stretched to fill the whole page rectangle. It is drawn before any
            ' text so that the text lands on top of it.
            Me.C1PdfDocument1.DrawImage(bitMapImage, Me.C1PdfDocument1.PageRectangle)
            ' The bitmap is kept in m_PrintResources together with the fonts and format instead of
            ' being disposed in this method. If an exception occurs before this line, the bitmap
            ' is not added.
            m_PrintResources.Add(bitMapImage)
            ' Left-aligned text, centered vertically in a 25-unit-high band, is used for the name,
            ' address, code and other text fields drawn before the Alignment change.
            drawFormat.LineAlignment = StringAlignment.Center
            drawFormat.Alignment = StringAlignment.Near
            ' The 1000-unit width leaves room for long names on one line. The 25-unit height, with
            ' the centering above, places each value's midline 12.5 units below its scaled Y.
            RectF1 = New RectangleF(X, Y, 1000, 25)
            ' Worked example: if txtEmployerName is at (120, 80), the value is drawn in a band
            ' starting at X = 87 and Y = 56.8.
            RectF1.Y = Y + Me.txtEmployerName.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.txtEmployerName.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtEmployerName.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            ' The three employer address lines keep the employer name's X. Only Y is recalculated,
            ' so these controls' own X locations are ignored.
            RectF1.Y = Y + Me.txtEmployerAddress1.Location.Y * nYLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtEmployerAddress1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.Y = Y + Me.txtEmployerAddress2.Location.Y * nYLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtEmployerAddress2.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.Y = Y + Me.txtEmployerAddress3.Location.Y * nYLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtEmployerAddress3.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            ' The -2 and the later -3 and -5 offsets nudge individual values upward from their
            ' scaled positions. They are fixed amounts, not scaled.
            RectF1.Y = Y + Me.txtFederalID.Location.Y * nYLocationMultiplier - 2
            Me.C1PdfDocument1.DrawString(Me.txtFederalID.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            ' The control number row sets both coordinates. TextBox1 then reuses this Y, including
            ' the -5 offset, and changes only X.
            RectF1.Y = Y + Me.txtControlNumber.Location.Y * nYLocationMultiplier - 5
            RectF1.X = X + Me.txtControlNumber.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtControlNumber.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            ' A check box contributes nothing unless it is checked. When checked, a short string
            ' from the same lookup is drawn at the check box's own scaled position, 5 units
            ' higher, in the 8-point font. Every check box below follows this pattern, each with
            ' its own lookup index.
            If Me.CheckBox4.Checked = True Then
                RectF1.Y = Y + Me.CheckBox4.Location.Y * nYLocationMultiplier - 5
                RectF1.X = X + Me.CheckBox4.Location.X * nXLocationMultiplier
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848662), Font_8, Brushes.Black, RectF1, drawFormat)
            End If
            ' Both coordinates are set again here, so the position a checked CheckBox4 left in
            ' RectF1 cannot carry over into this value.
            RectF1.Y = Y + Me.TextBox28.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox28.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox28.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            ' TextBox4 and TextBox5 share TextBox4's Y. Only X changes for TextBox5.
            RectF1.Y = Y + Me.TextBox4.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox4.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox4.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox5.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            ' First and last name are drawn on one row taken from txtEmployeeFName's Y.
            ' txtEmployeeLName contributes only its X.
            RectF1.Y = Y + Me.txtEmployeeFName.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.txtEmployeeFName.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtEmployeeFName.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtEmployeeLName.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtEmployeeLName.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            ' The employee address lines keep txtEmployeeAddress1's X for all following lines.
            RectF1.Y = Y + Me.txtEmployeeAddress1.Location.Y * nYLocationMultiplier - 3
            RectF1.X = X + Me.txtEmployeeAddress1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtEmployeeAddress1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.Y = Y + Me.txtEmployeeAddress2.Location.Y * nYLocationMultiplier - 3
            ' When the second address line is empty, the third line is drawn in the second line's
            ' slot so the printed address has no gap. Example: with lines "A", "" and "C", "C"
            ' prints directly under "A" and the third slot stays blank. When the second line has
            ' text, both lines print in their own slots.
            If Me.txtEmployeeAddress2.Text.Length = 0 Then
                Me.C1PdfDocument1.DrawString(Me.txtEmployeeAddress3.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            Else
                Me.C1PdfDocument1.DrawString(Me.txtEmployeeAddress2.Text, Font_11, Brushes.Black, RectF1, drawFormat)
                RectF1.Y = Y + Me.txtEmployeeAddress3.Location.Y * nYLocationMultiplier - 3
                Me.C1PdfDocument1.DrawString(Me.txtEmployeeAddress3.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            End If

            ' TextBox15 and txtField11 share one row, taken from TextBox15's Y.
            RectF1.Y = Y + Me.TextBox15.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox15.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox15.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField11.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField11.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            ' Each check box below is tested on its own, so any number of marks can be printed.
            ' They all use the same -5 offset and the 8-point font, and each moves RectF1 only
            ' when checked.
            If Me.CheckBox1.Checked = True Then
                RectF1.Y = Y + Me.CheckBox1.Location.Y * nYLocationMultiplier - 5
                RectF1.X = X + Me.CheckBox1.Location.X * nXLocationMultiplier
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848668), Font_8, Brushes.Black, RectF1, drawFormat)
            End If
            If Me.CheckBox2.Checked = True Then
                RectF1.Y = Y + Me.CheckBox2.Location.Y * nYLocationMultiplier - 5
                RectF1.X = X + Me.CheckBox2.Location.X * nXLocationMultiplier
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848674), Font_8, Brushes.Black, RectF1, drawFormat)
            End If
            If Me.CheckBox3.Checked = True Then
                RectF1.Y = Y + Me.CheckBox3.Location.Y * nYLocationMultiplier - 5
                RectF1.X = X + Me.CheckBox3.Location.X * nXLocationMultiplier
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848680), Font_8, Brushes.Black, RectF1, drawFormat)
            End If

            If Me.CheckBox5.Checked = True Then
                RectF1.Y = Y + Me.CheckBox5.Location.Y * nYLocationMultiplier - 5
                RectF1.X = X + Me.CheckBox5.Location.X * nXLocationMultiplier
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848686), Font_8, Brushes.Black, RectF1, drawFormat)
            End If

            If Me.CheckBox6.Checked = True Then
                RectF1.Y = Y + Me.CheckBox6.Location.Y * nYLocationMultiplier - 5
                RectF1.X = X + Me.CheckBox6.Location.X * nXLocationMultiplier
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848692), Font_8, Brushes.Black, RectF1, drawFormat)
            End If
            If Me.CheckBox7.Checked = True Then
                RectF1.Y = Y + Me.CheckBox7.Location.Y * nYLocationMultiplier - 5
                RectF1.X = X + Me.CheckBox7.Location.X * nXLocationMultiplier
                Me.C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848698), Font_8, Brushes.Black, RectF1, drawFormat)
            End If

            ' The following rows each hold four values. The row's Y comes from its first control,
            ' and each control supplies only its own X. If a later control in a row is moved
            ' vertically on screen, the PDF ignores that move. This row also resets both
            ' coordinates after the check box block.
            RectF1.Y = Y + Me.TextBox16.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox16.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox16.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox17.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox17.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField12_1Code.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField12_1Code.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField12_1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField12_1.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ' This row follows the same pattern, with TextBox19's Y shared by TextBox18 and the
            ' txtField12_2 code and value pair.
            RectF1.Y = Y + Me.TextBox19.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox19.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox19.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox18.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox18.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField12_2Code.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField12_2Code.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField12_2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField12_2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ' TextBox21's Y is shared by TextBox20 and the txtField12_3 code and value pair.
            RectF1.Y = Y + Me.TextBox21.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox21.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox21.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox20.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox20.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField12_3Code.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField12_3Code.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField12_3.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField12_3.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ' TextBox23's Y is shared by TextBox22 and the txtField12_4 code and value pair.
            RectF1.Y = Y + Me.TextBox23.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox23.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox23.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox22.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox22.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField12_4Code.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField12_4Code.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField12_4.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField12_4.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ' The txtField14 rows start here and use the same four-value layout: two text boxes,
            ' then a code and a value.
            RectF1.Y = Y + Me.TextBox24.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox24.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox24.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox25.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox25.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField14_1Code.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField14_1Code.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField14_1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField14_1.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox27.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox27.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox27.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox26.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox26.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField14_2Code.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField14_2Code.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField14_2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField14_2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox30.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox30.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox30.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox29.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox29.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField14_3Code.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField14_3Code.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField14_3.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField14_3.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox32.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox32.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox32.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox31.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox31.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField14_4Code.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField14_4Code.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField14_4.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField14_4.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ' In this row and the next three, TextBox33, TextBox34, TextBox38 and TextBox39 each
            ' set the Y for the three controls drawn after them on the same row.
            RectF1.Y = Y + Me.TextBox33.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox33.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox33.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField15_1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField15_1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox46.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox46.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField15_2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField15_2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox34.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox34.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox34.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox45.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox45.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox3.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox38.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox38.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox38.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField19_1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField19_1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox41.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox41.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField19_2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField19_2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox39.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox39.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox39.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField20_1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField20_1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox40.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox40.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField20_2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField20_2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ''Draw the Text box
            RectF1 = New RectangleF(X, Y, 85, 25)
            ' RectF1 was just reset to an 85-unit-wide band. With Far alignment, each value's
            ' right edge sits 85 units to the right of its control's scaled X, so numbers in a
            ' column line up on the right. Example: a control at X = 400 gives a band from 290 to
            ' 375, and the value ends at 375. Everything drawn from here to the end uses this
            ' right alignment.
            drawFormat.Alignment = StringAlignment.Far

            ' TextBox6's Y sets the row for TextBox6, txtField1, TextBox10 and txtField2. Only the
            ' X values below change until TextBox7.
            RectF1.Y = Y + Me.TextBox6.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox6.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField1.Text, Font_11, Brushes.Black, RectF1, drawFormat)


            RectF1.X = X + Me.TextBox10.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox10.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ' This row, and the ones through TextBox9, take Y from their first text box and X from
            ' each of the four controls.
            RectF1.Y = Y + Me.TextBox7.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox7.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField3.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField3.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox11.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox11.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField4.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField4.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox8.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox8.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox8.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField5.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField5.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox12.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox12.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField6.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField6.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox9.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox9.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox9.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField7.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField7.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox13.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox13.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField8.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField8.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ' This row has only two values, TextBox14 and txtField10, both at TextBox14's Y.
            RectF1.Y = Y + Me.TextBox14.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox14.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox14.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField10.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField10.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            ' The three final rows, starting at TextBox35, TextBox36 and TextBox37, each pair two
            ' text boxes with the _1 and _2 members of one txtField group, all right-aligned.
            RectF1.Y = Y + Me.TextBox35.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox35.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox35.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField16_1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField16_1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox44.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox44.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField16_2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField16_2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox36.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox36.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox36.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField17_1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField17_1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox43.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox43.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField17_2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField17_2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

            RectF1.Y = Y + Me.TextBox37.Location.Y * nYLocationMultiplier
            RectF1.X = X + Me.TextBox37.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox37.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField18_1.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField18_1.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.TextBox42.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.TextBox42.Text, Font_11, Brushes.Black, RectF1, drawFormat)
            RectF1.X = X + Me.txtField18_2.Location.X * nXLocationMultiplier
            Me.C1PdfDocument1.DrawString(Me.txtField18_2.Text, Font_11, Brushes.Black, RectF1, drawFormat)

        Catch ex As Exception
            ' The message is a looked-up prefix followed by the exception's own message, with
            ' g_MSGText as the title. Nothing is rethrown, so execution continues into Finally and
            ' then returns normally.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(848704) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs whether drawing succeeded or failed, so both fonts and the StringFormat always
            ' reach m_PrintResources. They are not disposed in this method and stay alive after it
            ' returns.
            m_PrintResources.AddRange(New IDisposable() {Font_11, Font_8, drawFormat})
        End Try
    End Sub
End Class
