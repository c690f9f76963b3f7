' Fills in a PDF copy of the form by drawing the text of its controls onto the current page of
' C1PdfDocument1, each at a spot derived from that control's on-screen Location. Every position is
' the control's X scaled by aWay and its Y scaled by bWay, so the printed layout follows the
' screen layout of the form. Fields sharing a printed row are drawn one after another, and only
' the coordinate that changes is reassigned, so the rectangle rec carries state from one draw to
' the next. Left-aligned text fields are drawn first in a wide rectangle, then right-aligned
' amount fields in a narrow one, with an "X" placed for each ticked check box. The fonts and
' string format are registered in m_PrintResources whether drawing succeeds or fails.
Partial Class PR_W2c
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub Print_Overlay_W2c()

        ' Scale factors from screen pixels to page units: aWay applies to every X and bWay to
        ' every Y. For example, a control at Location (400, 200) prints at X = 400 × 0.725 = 290
        ' and Y = 200 × 0.71 = 142. Integer Location times Decimal gives a Decimal, which is then
        ' converted to Single when stored in the RectangleF.
        Dim aWay, bWay As Decimal
        ' scaleMoney is used for every text field and scaleSmall only for the check box marks.
        ' Neither is disposed here, because the Finally block hands them to m_PrintResources.
        Dim scaleMoney As Font = New System.Drawing.Font("Arial", 11)
        Dim scaleSmall As Font = New System.Drawing.Font("Arial", 8)

        Dim rec As RectangleF
        ' x and y are page offsets added to every computed position. They are zero, so positions
        ' are measured from the page origin, and changing them would shift the whole overlay
        ' together.
        Dim x As Integer = 0
        Dim y As Integer = 0

        rec = C1PdfDocument1.PageRectangle
        Dim stringFormat As New StringFormat()
        ' Changing either factor stretches or shrinks the entire overlay along that axis, so all
        ' fields move together relative to the preprinted form.
        aWay = 0.725D
        bWay = 0.71D

        Try

            ' The picture box Bounds are taken only to read its Location; a negative Y means its
            ' content has been scrolled upward inside the container.
            Dim rect As System.Drawing.Rectangle = C1PictureBox1.Bounds

            Dim scrollPos As Point = rect.Location
            ' Scrolling a WinForms panel moves the Location of the controls it holds, so the panel
            ' is returned to (0, 0) before any Location is read. Otherwise every printed field
            ' would be shifted by the scroll amount. It is reset only when it is actually
            ' scrolled, vertically via the picture box or horizontally via the panel.
            If scrollPos.Y < 0 OrElse SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)


            ' Center line alignment places each string's vertical middle at half the rectangle
            ' height below rec.Y. For the 25-high boxes used here that is 12.5 units, so a field
            ' at screen Y 200 is centred at about 142 + 12.5 = 154.5.
            stringFormat.LineAlignment = StringAlignment.Center
            stringFormat.Alignment = StringAlignment.Near

            ' A 1000-unit-wide box lets a left-aligned name or address run on without being
            ' squeezed. The height of 25 fixes the vertical centring described above.
            rec = New RectangleF(x, y, 1000, 25)
            rec.Y = y + txtEmployerName.Location.Y * bWay
            rec.X = x + txtEmployerName.Location.X * aWay
            C1PdfDocument1.DrawString(txtEmployerName.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)


            ' Only Y changes for the employer address lines, so they reuse the X computed from
            ' txtEmployerName and all print in one column even if the text boxes are not exactly
            ' aligned on screen.
            rec.Y = y + txtEmployerAddress1.Location.Y * bWay
            C1PdfDocument1.DrawString(txtEmployerAddress1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + txtEmployerAddress2.Location.Y * bWay
            C1PdfDocument1.DrawString(txtEmployerAddress2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + txtEmployerAddress3.Location.Y * bWay
            C1PdfDocument1.DrawString(txtEmployerAddress3.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' The federal ID also keeps the employer name's X; only its row is taken from its own
            ' control.
            rec.Y = y + txtFederalID.Location.Y * bWay
            C1PdfDocument1.DrawString(txtFederalID.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' From here on, a row usually starts by setting both X and Y from its first control.
            ' The following controls on that row set only X, so they inherit the first control's
            ' Y.
            rec.Y = y + txtControlNumber.Location.Y * bWay
            rec.X = x + txtControlNumber.Location.X * aWay
            C1PdfDocument1.DrawString(txtControlNumber.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' TextBox1 prints on the same line as txtControlNumber, because rec.Y is still the
            ' value computed from txtControlNumber.
            rec.X = x + TextBox1.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' An unchecked box draws nothing and leaves rec untouched. That is safe only because
            ' the next field assigns both X and Y itself.
            If CheckBox4.Checked Then
                ' Marks are raised 5 units above the scaled position, so the 8-point "X" lands
                ' inside the printed box. For example, a check box at screen Y 300 gives 300 ×
                ' 0.71 − 5 = 208.
                rec.Y = y + CheckBox4.Location.Y * bWay - 5
                rec.X = x + CheckBox4.Location.X * aWay
                C1PdfDocument1.DrawString("X", scaleSmall, System.Drawing.Brushes.Black, rec, stringFormat)
            End If

            ' Both coordinates are set again here because the preceding check box may or may not
            ' have moved rec.
            rec.Y = y + TextBox28.Location.Y * bWay
            rec.X = x + TextBox28.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox28.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox4.Location.Y * bWay
            rec.X = x + TextBox4.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox4.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox5.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox5.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' The employee's first and last names share one printed row: txtEmployeeLName sets
            ' only X and keeps this Y.
            rec.Y = y + txtEmployeeFName.Location.Y * bWay
            rec.X = x + txtEmployeeFName.Location.X * aWay
            C1PdfDocument1.DrawString(txtEmployeeFName.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtEmployeeLName.Location.X * aWay
            C1PdfDocument1.DrawString(txtEmployeeLName.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' As with the employer block, the three employee address lines share the X of
            ' txtEmployeeAddress1 and differ only in Y.
            rec.Y = y + txtEmployeeAddress1.Location.Y * bWay
            rec.X = x + txtEmployeeAddress1.Location.X * aWay
            C1PdfDocument1.DrawString(txtEmployeeAddress1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + txtEmployeeAddress2.Location.Y * bWay
            C1PdfDocument1.DrawString(txtEmployeeAddress2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + txtEmployeeAddress3.Location.Y * bWay
            C1PdfDocument1.DrawString(txtEmployeeAddress3.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' txtField11 below reuses this row's Y from TextBox15.
            rec.Y = y + TextBox15.Location.Y * bWay
            rec.X = x + TextBox15.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox15.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField11.Location.X * aWay
            C1PdfDocument1.DrawString(txtField11.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' Each check box is tested on its own, so any combination of marks can print. Every
            ' mark uses the same −5 vertical adjustment and the small font.
            If CheckBox1.Checked Then
                rec.Y = y + CheckBox1.Location.Y * bWay - 5
                rec.X = x + CheckBox1.Location.X * aWay
                C1PdfDocument1.DrawString("X", scaleSmall, System.Drawing.Brushes.Black, rec, stringFormat)
            End If
            If CheckBox2.Checked Then
                rec.Y = y + CheckBox2.Location.Y * bWay - 5
                rec.X = x + CheckBox2.Location.X * aWay
                C1PdfDocument1.DrawString("X", scaleSmall, System.Drawing.Brushes.Black, rec, stringFormat)
            End If
            If CheckBox3.Checked Then
                rec.Y = y + CheckBox3.Location.Y * bWay - 5
                rec.X = x + CheckBox3.Location.X * aWay
                C1PdfDocument1.DrawString("X", scaleSmall, System.Drawing.Brushes.Black, rec, stringFormat)
            End If
            If CheckBox5.Checked Then
                rec.Y = y + CheckBox5.Location.Y * bWay - 5
                rec.X = x + CheckBox5.Location.X * aWay
                C1PdfDocument1.DrawString("X", scaleSmall, System.Drawing.Brushes.Black, rec, stringFormat)
            End If
            If CheckBox6.Checked Then
                rec.Y = y + CheckBox6.Location.Y * bWay - 5
                rec.X = x + CheckBox6.Location.X * aWay
                C1PdfDocument1.DrawString("X", scaleSmall, System.Drawing.Brushes.Black, rec, stringFormat)
            End If
            If CheckBox7.Checked Then
                rec.Y = y + CheckBox7.Location.Y * bWay - 5
                rec.X = x + CheckBox7.Location.X * aWay
                C1PdfDocument1.DrawString("X", scaleSmall, System.Drawing.Brushes.Black, rec, stringFormat)
            End If

            ' Each row from here is four controls: two text boxes followed by a code box and a
            ' value box. Only the first control sets Y, so all four print level with it even if
            ' their screen Y values differ slightly.
            rec.Y = y + TextBox16.Location.Y * bWay
            rec.X = x + TextBox16.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox16.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox17.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox17.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' The code and its value are separate controls, and each has its own X column taken
            ' from its own Location.
            rec.X = x + txtField12_1Code.Location.X * aWay
            C1PdfDocument1.DrawString(txtField12_1Code.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField12_1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField12_1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox19.Location.Y * bWay
            rec.X = x + TextBox19.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox19.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox18.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox18.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField12_2Code.Location.X * aWay
            C1PdfDocument1.DrawString(txtField12_2Code.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField12_2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField12_2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)


            rec.Y = y + TextBox21.Location.Y * bWay
            rec.X = x + TextBox21.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox21.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox20.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox20.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField12_3Code.Location.X * aWay
            C1PdfDocument1.DrawString(txtField12_3Code.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField12_3.Location.X * aWay
            C1PdfDocument1.DrawString(txtField12_3.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox23.Location.Y * bWay
            rec.X = x + TextBox23.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox23.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox22.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox22.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField12_4Code.Location.X * aWay
            C1PdfDocument1.DrawString(txtField12_4Code.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField12_4.Location.X * aWay
            C1PdfDocument1.DrawString(txtField12_4.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox24.Location.Y * bWay
            rec.X = x + TextBox24.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox24.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox25.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox25.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' The txtField14 rows follow the same four-column pattern as the txtField12 rows, with
            ' Y taken from the leading text box.
            rec.X = x + txtField14_1Code.Location.X * aWay
            C1PdfDocument1.DrawString(txtField14_1Code.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField14_1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField14_1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox27.Location.Y * bWay
            rec.X = x + TextBox27.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox27.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox26.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox26.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField14_2Code.Location.X * aWay
            C1PdfDocument1.DrawString(txtField14_2Code.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField14_2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField14_2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)


            rec.Y = y + TextBox30.Location.Y * bWay
            rec.X = x + TextBox30.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox30.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox29.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox29.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField14_3Code.Location.X * aWay
            C1PdfDocument1.DrawString(txtField14_3Code.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField14_3.Location.X * aWay
            C1PdfDocument1.DrawString(txtField14_3.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox32.Location.Y * bWay
            rec.X = x + TextBox32.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox32.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox31.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox31.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField14_4Code.Location.X * aWay
            C1PdfDocument1.DrawString(txtField14_4Code.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField14_4.Location.X * aWay
            C1PdfDocument1.DrawString(txtField14_4.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' This row has four columns drawn from four independent controls, all at TextBox33's
            ' Y.
            rec.Y = y + TextBox33.Location.Y * bWay
            rec.X = x + TextBox33.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox33.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox2.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox45.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox45.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox3.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox3.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' The txtField15, txtField19 and txtField20 rows below keep the left-aligned wide box.
            ' Only the amount fields after them switch to right alignment.
            rec.Y = y + TextBox34.Location.Y * bWay
            rec.X = x + TextBox34.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox34.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField15_1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField15_1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox46.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox46.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField15_2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField15_2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox38.Location.Y * bWay
            rec.X = x + TextBox38.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox38.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField19_1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField19_1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox41.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox41.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField19_2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField19_2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox39.Location.Y * bWay
            rec.X = x + TextBox39.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox39.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField20_1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField20_1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox40.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox40.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField20_2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField20_2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)


            ' From here to the end, fields are drawn in an 85-wide box with right alignment, so
            ' each value's right edge sits 85 units after the scaled X and amounts line up on that
            ' edge. For example, a control at screen X 400 gives a box from 290 to 375, and the
            ' text ends at 375.
            rec = New RectangleF(x, y, 85, 25)
            ' This alignment stays in effect for every remaining draw, because stringFormat is
            ' shared and not changed again.
            stringFormat.Alignment = StringAlignment.Far

            ' Each amount row sets Y once from its first control and then steps X across its
            ' columns, the same way the text rows do.
            rec.Y = y + TextBox6.Location.Y * bWay
            rec.X = x + TextBox6.Location.X * aWay

            C1PdfDocument1.DrawString(TextBox6.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' txtField1, TextBox10 and txtField2 inherit TextBox6's Y, so the four amounts print
            ' on one line.
            rec.X = x + txtField1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox10.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox10.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox7.Location.Y * bWay
            rec.X = x + TextBox7.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox7.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField3.Location.X * aWay
            C1PdfDocument1.DrawString(txtField3.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox11.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox11.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField4.Location.X * aWay
            C1PdfDocument1.DrawString(txtField4.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox8.Location.Y * bWay
            rec.X = x + TextBox8.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox8.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField5.Location.X * aWay
            C1PdfDocument1.DrawString(txtField5.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox12.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox12.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField6.Location.X * aWay
            C1PdfDocument1.DrawString(txtField6.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox9.Location.Y * bWay
            rec.X = x + TextBox9.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox9.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField7.Location.X * aWay
            C1PdfDocument1.DrawString(txtField7.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox13.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox13.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField8.Location.X * aWay
            C1PdfDocument1.DrawString(txtField8.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' This row has only two amount columns: TextBox14 and txtField10.
            rec.Y = y + TextBox14.Location.Y * bWay
            rec.X = x + TextBox14.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox14.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField10.Location.X * aWay
            C1PdfDocument1.DrawString(txtField10.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' The txtField16, txtField17 and txtField18 rows each print four right-aligned values
            ' at the Y of their leading text box.
            rec.Y = y + TextBox35.Location.Y * bWay
            rec.X = x + TextBox35.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox35.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField16_1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField16_1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox44.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox44.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField16_2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField16_2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.Y = y + TextBox36.Location.Y * bWay
            rec.X = x + TextBox36.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox36.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField17_1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField17_1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox43.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox43.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField17_2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField17_2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            ' This is the last row drawn. Adding a field after it requires setting both X and Y,
            ' since rec still holds this row's values.
            rec.Y = y + TextBox37.Location.Y * bWay
            rec.X = x + TextBox37.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox37.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField18_1.Location.X * aWay
            C1PdfDocument1.DrawString(txtField18_1.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + TextBox42.Location.X * aWay
            C1PdfDocument1.DrawString(TextBox42.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

            rec.X = x + txtField18_2.Location.X * aWay
            C1PdfDocument1.DrawString(txtField18_2.Text, scaleMoney, System.Drawing.Brushes.Black, rec, stringFormat)

        Catch ext As Exception
            ' Any failure stops drawing at that point. Fields already placed remain on the page,
            ' and the user sees the exception message with g_MSGText as the caption.
            MsgBox("Error Printing: " & ext.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on both the success and failure paths. It adds the two fonts and the string
            ' format to m_PrintResources instead of disposing them here, so their disposal is left
            ' to whatever code processes that list.
            m_PrintResources.AddRange(New IDisposable() {scaleMoney, scaleSmall, stringFormat})
        End Try


    End Sub
End Class
