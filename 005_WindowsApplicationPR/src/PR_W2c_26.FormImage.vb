' Builds one PDF page by drawing a stored form image over the whole page and then writing the
' form's current values on top of it. A radio button picks the background image. After that, every
' text box, and every checked check box, is drawn at a point scaled from that control's on-screen
' Location, so the printed layout follows the designer layout. A single RectangleF and
' StringFormat are reused and changed step by step, so the order of the statements decides which X
' and Y each value inherits. The image, the fonts and the string format are handed to
' m_PrintResources instead of being disposed here.
Partial Friend Class PR_W2c_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Expects C1PdfDocument1 to already have a page to draw on, since no page is added and nothing
    ''' is saved here. Nothing is returned, and any exception is reported in a message box instead
    ''' of being passed to the caller.
    ''' </summary>
    Private Sub Print_Form_W2c()
        ' The 11 point font is used for every field value and the 8 point font only for check box
        ' marks. Their family names come from eHJNYN113 lookups. Both are passed to
        ' m_PrintResources in Finally, so they are still alive after this method returns.
        Dim Cur_Font As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(855928), 11), Cur_Font_Small As New Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(855954), 8)
        Dim page_left, page_top As Integer, mRect As System.Drawing.RectangleF
        Dim sf As System.Drawing.StringFormat
        Dim clm_width, row_height As Decimal
        ' Both origins stay zero, so each position is purely a scaled control coordinate. Because
        ' every X and Y below adds these values, changing one of them would shift every overlay
        ' item at once.
        page_left = 0
        page_top = 0

        mRect = C1PdfDocument1.PageRectangle
        sf = New System.Drawing.StringFormat()

        ' Screen-to-page scale factors. X is stretched far more than Y: a control at Location (80,
        ' 120) is drawn at X = 0 + 80 × 7.25 = 580 and Y = 0 + 120 × 0.71 = 85.2.
        clm_width = 7.25D
        row_height = 0.71D

        Try
            Dim img As Image = Nothing
            ' The checks run in order, so the first checked button among RadioButton2 to
            ' RadioButton5 wins (b, c, d, then fw2c_1). If none of them is checked, fw2c_2 is
            ' used, so img is always assigned one of the five resources.
            If RadioButton2.Checked Then
                img = My.Resources.fw2c_b
            Else
                If RadioButton3.Checked Then
                    img = My.Resources.fw2c_c
                Else
                    If RadioButton4.Checked Then
                        img = My.Resources.fw2c_d
                    Else
                        If RadioButton5.Checked Then
                            img = My.Resources.fw2c_1
                        Else
                            img = My.Resources.fw2c_2
                        End If
                    End If
                End If
            End If
            ' Every position below is read from a control's Location, which in WinForms moves with
            ' the scroll offset of its container. A negative picture box Y, or any horizontal
            ' scroll, shows the panel is scrolled, so it is reset to the origin before any
            ' Location is read. This keeps the output the same however far the user had scrolled.
            Dim m_img_start As Drawing.Rectangle = C1PictureBox1.Bounds
            Dim pimg = m_img_start.Location

            If pimg.Y < 0 OrElse SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then

                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)

            End If

            ' The image is stretched to the full page rectangle and drawn before any text, so
            ' every value written afterward sits on top of it. It is kept in m_PrintResources
            ' rather than disposed, like the fonts in Finally.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            m_PrintResources.Add(img)

            ' For the left-aligned block, each value is placed inside a 1000 wide, 25 high band
            ' whose top-left is the scaled control position. Center line alignment puts the text's
            ' vertical middle about 12.5 below the computed Y.
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            mRect = New RectangleF(page_left, page_top, 1000, 25)

            ' The first field sets both X and Y. The three employer address lines after it change
            ' only Y, so they keep txtEmployerName's X and stack in one column.
            mRect.Y = page_top + (txtEmployerName.Location.Y * row_height)
            mRect.X = page_left + (txtEmployerName.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtEmployerName.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (txtEmployerAddress1.Location.Y * row_height)
            C1PdfDocument1.DrawString(txtEmployerAddress1.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (txtEmployerAddress2.Location.Y * row_height)
            C1PdfDocument1.DrawString(txtEmployerAddress2.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (txtEmployerAddress3.Location.Y * row_height)
            C1PdfDocument1.DrawString(txtEmployerAddress3.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' The subtraction of 2 raises this value slightly above its scaled position. Like the
            ' -3 and -5 offsets used later, it is a per-field nudge that sits on top of the common
            ' scaling.
            mRect.Y = page_top + (txtFederalID.Location.Y * row_height) - 2
            C1PdfDocument1.DrawString(txtFederalID.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' TextBox1 below changes only X, so it inherits this Y including the -5 offset and
            ' prints on the same line as txtControlNumber.
            mRect.Y = page_top + (txtControlNumber.Location.Y * row_height) - 5
            mRect.X = page_left + (txtControlNumber.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtControlNumber.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox1.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox1.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' When checked, a short mark string from eHJNYN113 is written in the small font at the
            ' check box's scaled position, raised by 5. When unchecked, nothing is drawn and mRect
            ' keeps its previous position.
            If CheckBox4.Checked = True Then
                mRect.Y = page_top + (CheckBox4.Location.Y * row_height) - 5
                mRect.X = page_left + (CheckBox4.Location.X * clm_width)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(855980), Cur_Font_Small, Brushes.Black, mRect, sf)
            End If

            ' X and Y are both set here because the check box block above may or may not have
            ' moved mRect. The line after this therefore never depends on whether CheckBox4 was
            ' checked.
            mRect.Y = page_top + (TextBox28.Location.Y * row_height)
            mRect.X = page_left + (TextBox28.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox28.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox4.Location.Y * row_height)
            mRect.X = page_left + (TextBox4.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox4.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' Only X changes, so TextBox5 prints on TextBox4's line.
            mRect.X = page_left + (TextBox5.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox5.Text, Cur_Font, Brushes.Black, mRect, sf)


            ' The first and last name share txtEmployeeFName's Y. Only the last name's X is taken
            ' from its own control.
            mRect.Y = page_top + (txtEmployeeFName.Location.Y * row_height)
            mRect.X = page_left + (txtEmployeeFName.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtEmployeeFName.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtEmployeeLName.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtEmployeeLName.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' Employee address lines are raised by 3.
            mRect.Y = page_top + (txtEmployeeAddress1.Location.Y * row_height) - 3
            mRect.X = page_left + (txtEmployeeAddress1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtEmployeeAddress1.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (txtEmployeeAddress2.Location.Y * row_height) - 3
            ' An empty second address line is not left as a gap. The third line is drawn in its
            ' place at address 2's Y, so a two-line address prints as two consecutive lines.
            ' Otherwise both lines are drawn, each at its own Y minus 3, using the X set for
            ' address 1.
            If txtEmployeeAddress2.Text.Length = 0 Then
                C1PdfDocument1.DrawString(txtEmployeeAddress3.Text, Cur_Font, Brushes.Black, mRect, sf)
            Else
                C1PdfDocument1.DrawString(txtEmployeeAddress2.Text, Cur_Font, Brushes.Black, mRect, sf)
                mRect.Y = page_top + (txtEmployeeAddress3.Location.Y * row_height) - 3
                C1PdfDocument1.DrawString(txtEmployeeAddress3.Text, Cur_Font, Brushes.Black, mRect, sf)
            End If

            ' TextBox15 and txtField11 share one line, and txtField11 keeps TextBox15's Y.
            mRect.Y = page_top + (TextBox15.Location.Y * row_height)
            mRect.X = page_left + (TextBox15.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox15.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField11.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField11.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' Each check box sets its own X and Y, so these six blocks do not depend on each other
            ' or on their order. Whatever position they leave behind is overwritten by TextBox16
            ' below.
            If CheckBox1.Checked = True Then
                mRect.Y = page_top + (CheckBox1.Location.Y * row_height) - 5
                mRect.X = page_left + (CheckBox1.Location.X * clm_width)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(855986), Cur_Font_Small, Brushes.Black, mRect, sf)
            End If
            If CheckBox2.Checked = True Then
                mRect.Y = page_top + (CheckBox2.Location.Y * row_height) - 5
                mRect.X = page_left + (CheckBox2.Location.X * clm_width)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(855992), Cur_Font_Small, Brushes.Black, mRect, sf)
            End If
            If CheckBox3.Checked = True Then
                mRect.Y = page_top + (CheckBox3.Location.Y * row_height) - 5
                mRect.X = page_left + (CheckBox3.Location.X * clm_width)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(855998), Cur_Font_Small, Brushes.Black, mRect, sf)
            End If
            If CheckBox5.Checked = True Then
                mRect.Y = page_top + (CheckBox5.Location.Y * row_height) - 5
                mRect.X = page_left + (CheckBox5.Location.X * clm_width)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(856004), Cur_Font_Small, Brushes.Black, mRect, sf)
            End If
            If CheckBox6.Checked = True Then
                mRect.Y = page_top + (CheckBox6.Location.Y * row_height) - 5
                mRect.X = page_left + (CheckBox6.Location.X * clm_width)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(856010), Cur_Font_Small, Brushes.Black, mRect, sf)
            End If
            If CheckBox7.Checked = True Then
                mRect.Y = page_top + (CheckBox7.Location.Y * row_height) - 5
                mRect.X = page_left + (CheckBox7.Location.X * clm_width)
                C1PdfDocument1.DrawString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(856016), Cur_Font_Small, Brushes.Black, mRect, sf)
            End If

            ' From here each group starts with one control that sets both X and Y, followed by
            ' controls that change only X. Every value in a group therefore prints on that first
            ' control's line. Moving a statement to a different group changes the line it prints
            ' on.
            mRect.Y = page_top + (TextBox16.Location.Y * row_height)
            mRect.X = page_left + (TextBox16.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox16.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox17.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox17.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' The code field and its value sit on TextBox16's line at their own X positions.
            mRect.X = page_left + (txtField12_1Code.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField12_1Code.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField12_1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField12_1.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox19.Location.Y * row_height)
            mRect.X = page_left + (TextBox19.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox19.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox18.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox18.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField12_2Code.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField12_2Code.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField12_2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField12_2.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox21.Location.Y * row_height)
            mRect.X = page_left + (TextBox21.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox21.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox20.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox20.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField12_3Code.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField12_3Code.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField12_3.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField12_3.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox23.Location.Y * row_height)
            mRect.X = page_left + (TextBox23.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox23.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox22.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox22.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField12_4Code.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField12_4Code.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField12_4.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField12_4.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' The same four-value line pattern continues with TextBox24 as the line's anchor for
            ' Y.
            mRect.Y = page_top + (TextBox24.Location.Y * row_height)
            mRect.X = page_left + (TextBox24.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox24.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox25.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox25.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField14_1Code.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField14_1Code.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField14_1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField14_1.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox27.Location.Y * row_height)
            mRect.X = page_left + (TextBox27.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox27.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox26.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox26.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField14_2Code.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField14_2Code.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField14_2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField14_2.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox30.Location.Y * row_height)
            mRect.X = page_left + (TextBox30.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox30.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox29.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox29.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField14_3Code.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField14_3Code.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField14_3.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField14_3.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox32.Location.Y * row_height)
            mRect.X = page_left + (TextBox32.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox32.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox31.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox31.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField14_4Code.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField14_4Code.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField14_4.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField14_4.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' Four values print on TextBox33's line: txtField15_1, TextBox46 and txtField15_2
            ' change only X.
            mRect.Y = page_top + (TextBox33.Location.Y * row_height)
            mRect.X = page_left + (TextBox33.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox33.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField15_1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField15_1.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (TextBox46.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox46.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField15_2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField15_2.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox34.Location.Y * row_height)
            mRect.X = page_left + (TextBox34.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox34.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox2.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox2.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox45.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox45.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox3.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox3.Text, Cur_Font, Brushes.Black, mRect, sf)


            ' TextBox38's line holds three further values, all inheriting its Y.
            mRect.Y = page_top + (TextBox38.Location.Y * row_height)
            mRect.X = page_left + (TextBox38.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox38.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField19_1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField19_1.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox41.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox41.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField19_2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField19_2.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox39.Location.Y * row_height)
            mRect.X = page_left + (TextBox39.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox39.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField20_1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField20_1.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox40.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox40.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField20_2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField20_2.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' For the rest of the method, values are drawn right-aligned inside an 85 wide band.
            ' The text therefore ends near X + 85 instead of starting at X. The Far setting stays
            ' on the shared StringFormat until the method ends, so every later DrawString uses it.
            mRect = New RectangleF(page_left, page_top, 85, 25)
            sf.Alignment = StringAlignment.Far

            ' Worked example: a control at X 400 gets a band from 2900 to 2985, and its text is
            ' pushed against 2985.
            mRect.Y = page_top + (TextBox6.Location.Y * row_height)
            mRect.X = page_left + (TextBox6.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox6.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField1.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox10.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox10.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField2.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' The same line-grouping rule applies here. TextBox7 fixes the Y, and txtField3,
            ' TextBox11 and txtField4 take only their own X.
            mRect.Y = page_top + (TextBox7.Location.Y * row_height)
            mRect.X = page_left + (TextBox7.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox7.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField3.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField3.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox11.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox11.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField4.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField4.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox8.Location.Y * row_height)
            mRect.X = page_left + (TextBox8.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox8.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField5.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField5.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox12.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox12.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField6.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField6.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox9.Location.Y * row_height)
            mRect.X = page_left + (TextBox9.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox9.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField7.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField7.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox13.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox13.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField8.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField8.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' This line carries only two values: TextBox14 and txtField10.
            mRect.Y = page_top + (TextBox14.Location.Y * row_height)
            mRect.X = page_left + (TextBox14.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox14.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField10.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField10.Text, Cur_Font, Brushes.Black, mRect, sf)

            ' TextBox35's line holds four right-aligned values. Only X changes after the first.
            mRect.Y = page_top + (TextBox35.Location.Y * row_height)
            mRect.X = page_left + (TextBox35.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox35.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (txtField16_1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField16_1.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.X = page_left + (TextBox44.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox44.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField16_2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField16_2.Text, Cur_Font, Brushes.Black, mRect, sf)


            ' The last three groups follow the same pattern, each anchored by TextBox36, then
            ' TextBox37. All of them are still drawn with Far alignment.
            mRect.Y = page_top + (TextBox36.Location.Y * row_height)
            mRect.X = page_left + (TextBox36.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox36.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField17_1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField17_1.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (TextBox43.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox43.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField17_2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField17_2.Text, Cur_Font, Brushes.Black, mRect, sf)

            mRect.Y = page_top + (TextBox37.Location.Y * row_height)
            mRect.X = page_left + (TextBox37.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox37.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField18_1.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField18_1.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (TextBox42.Location.X * clm_width)
            C1PdfDocument1.DrawString(TextBox42.Text, Cur_Font, Brushes.Black, mRect, sf)
            mRect.X = page_left + (txtField18_2.Location.X * clm_width)
            C1PdfDocument1.DrawString(txtField18_2.Text, Cur_Font, Brushes.Black, mRect, sf)


        Catch ex As Exception
            ' When a draw fails, the items drawn before the failure stay on the page, so the page
            ' may be partly filled. The message joins an eHJNYN113 prefix with the exception text
            ' and uses g_MSGText as the caption.
            MsgBox(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(856022) & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' Runs on both success and failure, so the two fonts and the string format always
            ' reach m_PrintResources. The image is not in this list because it was added right
            ' after being drawn, and only if that point was reached.
            m_PrintResources.AddRange(New IDisposable() {Cur_Font, Cur_Font_Small, sf})
        End Try
    End Sub

End Class
