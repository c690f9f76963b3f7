' Renders the on-screen entry form onto the current C1PdfDocument1 page. A background bitmap,
' chosen by the checked radio button, is stretched over the whole page. Each text box's Text and a
' mark for each checked box are then drawn at a point computed from that control's on-screen
' Location. Every position uses one mapping, page = offset + Location × scale, with separate X and
' Y factors, so moving a control in the designer moves its printed text with it. One RectangleF
' and one StringFormat are reused and changed step by step, so the order of assignments matters:
' fields on the same row set only X and inherit Y from the previous draw. Fonts, the string format
' and the bitmap go to m_PrintResources instead of being disposed here, and any exception is shown
' in a message box rather than passed to the caller.
Partial Class PR_W2c
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Only draws onto C1PdfDocument1's current page; it does not start a page, save or show the
    ''' document, so that must be done around the call. It reads the live form's scroll state and
    ''' control positions, so the form must be laid out when it runs.
    ''' </summary>
    Private Sub Print_Form_W2c()


        ' Declare parameters needed to write to C1PDF

        Dim oFont1 As New System.Drawing.Font("Courier New", 11)
        ' oFont2 is used only for the "X" marks of checked boxes.
        Dim oFont2 As New System.Drawing.Font("Courier New", 8)

        Dim oRect As System.Drawing.RectangleF      ' Logical rectangle used to place text/images

        Dim oStringFormat As System.Drawing.StringFormat

#Region "Cordinate Variable for Drawing C1PDF"

        Dim w_size_varX As Decimal = 0.725      ' horizontal scale from form to page
        Dim w_size_varY As Decimal = 0.71       ' vertical scale from form to page

        ' Both offsets are added to every computed position, so they shift all text uniformly:
        ' setting w_ver_Top to 10 moves every field 10 units down without touching the background
        ' image.
        Dim w_ver_left As Integer = 0
        Dim w_ver_Top As Integer = 0

#End Region

        oRect = C1PdfDocument1.PageRectangle
        oStringFormat = New System.Drawing.StringFormat

        Dim oBMP As System.Drawing.Image

        Try
            ' In the chain below, the first checked button in the order RadioButton2, 3, 4, 5
            ' decides the background.
            oBMP = Nothing
            'Find bitmap to draw
            If RadioButton2.Checked = True Then
                oBMP = My.Resources.fw2c_b_14
            ElseIf RadioButton3.Checked = True Then
                oBMP = My.Resources.fw2c_c_14
            ElseIf RadioButton4.Checked = True Then
                oBMP = My.Resources.fw2c_d_14
            ElseIf RadioButton5.Checked = True Then
                oBMP = My.Resources.fw2c_1_14
            Else
                ' The Else branch covers every case where none of RadioButton2 to RadioButton5 is
                ' checked, so a background is always chosen.
                oBMP = My.Resources.fw2c_2_14
            End If

            ' In an auto-scrolled panel, the Locations of child controls are shifted by the scroll
            ' offset. Resetting the scroll to the origin before any Location is read keeps the
            ' printed positions independent of how far the user had scrolled. Without it, every
            ' field would land displaced by the scroll amount.
            If C1PictureBox1.Bounds.Location.Y < 0 OrElse SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' The bitmap is stretched to the full page rectangle and drawn first, so every string
            ' drawn afterwards lies on top of it. The fixed scale factors above only line text up
            ' with the image at this stretched size.
            C1PdfDocument1.DrawImage(oBMP, C1PdfDocument1.PageRectangle)
            ' The bitmap is not disposed here; it joins the same m_PrintResources list that
            ' receives the fonts and format in Finally, so its lifetime is managed there. If an
            ' exception occurs before this line, the bitmap is never added.
            m_PrintResources.Add(oBMP)

            'define string Alignment
            oStringFormat.LineAlignment = StringAlignment.Center
            ' With Near alignment and vertical Center, each string starts at the rectangle's left
            ' edge and is centred in its 25-unit height, so a field whose scaled Y is 71 has its
            ' text centred at about 83.5.
            oStringFormat.Alignment = StringAlignment.Near

            ' The wide 1000-unit box lets left-aligned text run on one line well past the original
            ' control's width. Its initial position is overwritten before the first draw.
            oRect = New System.Drawing.RectangleF(w_ver_left, w_ver_Top, 1000, 25)


            ' Worked example: a control at Location (200, 100) maps to X = 0 + 200 × 0.725 = 145
            ' and Y = 0 + 100 × 0.71 = 71 on the page.
            oRect.Y = w_ver_Top + (txtEmployerName.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (txtEmployerName.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtEmployerName.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' The address lines set only Y and keep the X of txtEmployerName, so they print in the
            ' same column as the name, each at its own scaled row.
            oRect.Y = w_ver_Top + (txtEmployerAddress1.Location.Y * w_size_varY)
            C1PdfDocument1.DrawString(txtEmployerAddress1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (txtEmployerAddress2.Location.Y * w_size_varY)
            C1PdfDocument1.DrawString(txtEmployerAddress2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (txtEmployerAddress3.Location.Y * w_size_varY)
            C1PdfDocument1.DrawString(txtEmployerAddress3.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' txtFederalID also reuses the name's X, so only its vertical position follows its own
            ' control.
            oRect.Y = w_ver_Top + (txtFederalID.Location.Y * w_size_varY)
            C1PdfDocument1.DrawString(txtFederalID.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (txtControlNumber.Location.Y * w_size_varY)
            ' The control number starts a new column; both coordinates are taken from its own
            ' control.
            oRect.X = w_ver_left + (txtControlNumber.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtControlNumber.Text, oFont1, Brushes.Black, oRect, oStringFormat)


            ' TextBox1 sets only X, so it prints on the same row as txtControlNumber, at
            ' TextBox1's own Y only if the two controls share a row on screen.
            oRect.X = w_ver_left + (TextBox1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            If CheckBox4.Checked = True Then
                ' Check marks use the checkbox's scaled position raised by 5 units, e.g. a
                ' checkbox at Y 300 gives 300 × 0.71 − 5 = 208. When the box is unchecked, nothing
                ' is drawn and oRect is left unchanged.
                oRect.Y = w_ver_Top + (CheckBox4.Location.Y * w_size_varY) - 5
                oRect.X = w_ver_left + (CheckBox4.Location.X * w_size_varX)
                C1PdfDocument1.DrawString("X", oFont2, Brushes.Black, oRect, oStringFormat)
            End If


            ' Because the checkbox block above may or may not have moved oRect, the next field
            ' must set both X and Y rather than rely on the previous row.
            oRect.Y = w_ver_Top + (TextBox28.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox28.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox28.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox4.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox4.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox4.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' TextBox5 shares TextBox4's row and only moves right to its own column.
            oRect.X = w_ver_left + (TextBox5.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox5.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (txtEmployeeFName.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (txtEmployeeFName.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtEmployeeFName.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' The last name prints on the first name's row, at the last name control's X.
            oRect.X = w_ver_left + (txtEmployeeLName.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtEmployeeLName.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (txtEmployeeAddress1.Location.Y * w_size_varY)
            ' A new X is set here, so the employee address lines below stack under this column
            ' rather than under the name columns.
            oRect.X = w_ver_left + (txtEmployeeAddress1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtEmployeeAddress1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (txtEmployeeAddress2.Location.Y * w_size_varY)
            C1PdfDocument1.DrawString(txtEmployeeAddress2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (txtEmployeeAddress3.Location.Y * w_size_varY)
            C1PdfDocument1.DrawString(txtEmployeeAddress3.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox15.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox15.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox15.Text, oFont1, Brushes.Black, oRect, oStringFormat)
            ' txtField11 inherits TextBox15's Y, so the two print side by side on one row.
            oRect.X = w_ver_left + (txtField11.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField11.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' The six checkbox blocks are independent: each draws its own "X" only when checked,
            ' so any combination, including none, is possible. Each block sets both coordinates,
            ' so their order does not affect placement.
            If CheckBox1.Checked = True Then
                oRect.Y = w_ver_Top + (CheckBox1.Location.Y * w_size_varY) - 5
                oRect.X = w_ver_left + (CheckBox1.Location.X * w_size_varX)
                C1PdfDocument1.DrawString("X", oFont2, Brushes.Black, oRect, oStringFormat)
            End If

            If CheckBox2.Checked = True Then
                oRect.Y = w_ver_Top + (CheckBox2.Location.Y * w_size_varY) - 5
                oRect.X = w_ver_left + (CheckBox2.Location.X * w_size_varX)
                C1PdfDocument1.DrawString("X", oFont2, Brushes.Black, oRect, oStringFormat)
            End If

            If CheckBox3.Checked = True Then
                oRect.Y = w_ver_Top + (CheckBox3.Location.Y * w_size_varY) - 5
                oRect.X = w_ver_left + (CheckBox3.Location.X * w_size_varX)
                C1PdfDocument1.DrawString("X", oFont2, Brushes.Black, oRect, oStringFormat)
            End If

            If CheckBox5.Checked = True Then
                oRect.Y = w_ver_Top + (CheckBox5.Location.Y * w_size_varY) - 5
                oRect.X = w_ver_left + (CheckBox5.Location.X * w_size_varX)
                C1PdfDocument1.DrawString("X", oFont2, Brushes.Black, oRect, oStringFormat)
            End If

            If CheckBox6.Checked = True Then
                oRect.Y = w_ver_Top + (CheckBox6.Location.Y * w_size_varY) - 5
                oRect.X = w_ver_left + (CheckBox6.Location.X * w_size_varX)
                C1PdfDocument1.DrawString("X", oFont2, Brushes.Black, oRect, oStringFormat)
            End If

            If CheckBox7.Checked = True Then
                oRect.Y = w_ver_Top + (CheckBox7.Location.Y * w_size_varY) - 5
                oRect.X = w_ver_left + (CheckBox7.Location.X * w_size_varX)
                C1PdfDocument1.DrawString("X", oFont2, Brushes.Black, oRect, oStringFormat)
            End If

            ' From here, the rows follow one pattern: the first control of a row sets Y and X, and
            ' the following controls set only X. A control moved vertically on screen therefore
            ' prints on its row's Y unless it is the row's first control.
            oRect.Y = w_ver_Top + (TextBox16.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox16.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox16.Text, oFont1, Brushes.Black, oRect, oStringFormat)


            oRect.X = w_ver_left + (TextBox17.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox17.Text, oFont1, Brushes.Black, oRect, oStringFormat)


            ' Code and value pairs such as txtField12_1Code and txtField12_1 print as separate
            ' strings, each at its own control's X on the shared row.
            oRect.X = w_ver_left + (txtField12_1Code.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField12_1Code.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField12_1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField12_1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' TextBox19 starts the next row; TextBox18, txtField12_2Code and txtField12_2 after it
            ' inherit its Y.
            oRect.Y = w_ver_Top + (TextBox19.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox19.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox19.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox18.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox18.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField12_2Code.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField12_2Code.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField12_2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField12_2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox21.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox21.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox21.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox20.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox20.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField12_3Code.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField12_3Code.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField12_3.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField12_3.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox23.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox23.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox23.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox22.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox22.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField12_4Code.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField12_4Code.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField12_4.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField12_4.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' The same four-column pattern continues for the txtField14 pairs, with TextBox24, 27,
            ' 30 and 32 each opening a row.
            oRect.Y = w_ver_Top + (TextBox24.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox24.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox24.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox25.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox25.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField14_1Code.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField14_1Code.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField14_1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField14_1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox27.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox27.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox27.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox26.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox26.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField14_2Code.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField14_2Code.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField14_2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField14_2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox30.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox30.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox30.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox29.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox29.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField14_3Code.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField14_3Code.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField14_3.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField14_3.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox32.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox32.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox32.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox31.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox31.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField14_4Code.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField14_4Code.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField14_4.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField14_4.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' TextBox33 opens a row of four, and TextBox2, TextBox45 and TextBox3 take its Y.
            oRect.Y = w_ver_Top + (TextBox33.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox33.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox33.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox45.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox45.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox3.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox3.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' Each remaining left-aligned row has four strings: TextBox34, 38 and 39 open their
            ' rows, and the txtField15, 19 and 20 pairs, with their companion text boxes, inherit
            ' the row's Y.
            oRect.Y = w_ver_Top + (TextBox34.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox34.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox34.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField15_1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField15_1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox46.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox46.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField15_2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField15_2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox38.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox38.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox38.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField19_1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField19_1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox41.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox41.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField19_2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField19_2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox39.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox39.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox39.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField20_1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField20_1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox40.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox40.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField20_2.Location.X * w_size_varX)
            ' This is the last left-aligned draw. The rectangle and alignment are replaced next,
            ' and vertical Center carries over from the earlier setting.
            C1PdfDocument1.DrawString(txtField20_2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            'change location and size 
            oRect = New System.Drawing.RectangleF(w_ver_left, w_ver_Top, 85, 25)
            'define string Alignment
            oStringFormat.Alignment = StringAlignment.Far


            ' From here, each box is 85 units wide and right-aligned (Far). The text ends at X +
            ' 85, with its right edge near where the control sits, so digits in a column line up
            ' on the right.
            oRect.Y = w_ver_Top + (TextBox6.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox6.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox6.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' Worked example: a control at X 400 gives a box from 290 to 375, so the string's last
            ' character ends at 375 whatever its length. Text longer than 85 units no longer fits
            ' on a single line.
            oRect.X = w_ver_left + (txtField1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox10.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox10.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox7.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox7.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox7.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField3.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField3.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox11.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox11.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField4.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField4.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox8.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox8.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox8.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField5.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField5.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox12.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox12.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField6.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField6.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox9.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox9.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox9.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField7.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField7.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox13.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox13.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField8.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField8.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' This row has only two entries, TextBox14 and txtField10, both at TextBox14's Y.
            oRect.Y = w_ver_Top + (TextBox14.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox14.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox14.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField10.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField10.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            ' The last three rows, opened by TextBox35, 36 and 37, each hold four right-aligned
            ' strings that share the row's Y.
            oRect.Y = w_ver_Top + (TextBox35.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox35.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox35.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField16_1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField16_1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox44.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox44.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField16_2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField16_2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox36.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox36.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox36.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField17_1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField17_1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox43.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox43.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField17_2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField17_2.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.Y = w_ver_Top + (TextBox37.Location.Y * w_size_varY)
            oRect.X = w_ver_left + (TextBox37.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox37.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField18_1.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField18_1.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (TextBox42.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(TextBox42.Text, oFont1, Brushes.Black, oRect, oStringFormat)

            oRect.X = w_ver_left + (txtField18_2.Location.X * w_size_varX)
            C1PdfDocument1.DrawString(txtField18_2.Text, oFont1, Brushes.Black, oRect, oStringFormat)


        Catch ex As Exception
            ' Any failure, such as a missing resource or a drawing error, is reported with its
            ' message under the g_MSGText title, and the method returns normally. Strings already
            ' drawn stay on the page, so the page may be only partly filled.
            MsgBox("Can't Print. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' This runs on success and failure alike. The fonts and format are handed to
            ' m_PrintResources instead of being disposed here, so they stay available to whatever
            ' manages that list after drawing.
            m_PrintResources.AddRange(New IDisposable() {oFont1, oFont2, oStringFormat})
        End Try
    End Sub

End Class
