' Draws the values currently entered on this form onto C1PdfDocument1 as plain text, placing each
' value where its control sits on screen. Each position is the control's Location scaled by fixed
' X and Y factors, plus a page offset read from the print-adjustment settings for PR_W2c_Print.
' The method first resets the scroll position of the panel that holds the controls, because the
' coordinates are read from the controls' current positions. Text fields are drawn left-aligned in
' wide boxes, amount fields right-aligned in narrow boxes, and check boxes appear as a small
' symbol only when ticked. Fonts and the StringFormat are handed to m_PrintResources at the end,
' whether drawing succeeded or failed.
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports C1.Win.C1Input
Imports System.Windows.Forms
Imports C1.C1PDF
Imports C1.C1Report
Imports System.Drawing

Partial Friend Class PR_W2c_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    ''' <summary>
    ''' Draws every field at the same scale and offset, with no page size or layout data of its own,
    ''' so each field's position on the page depends only on where its control sits in the designer.
    ''' Moving a control on the form moves its printed value too. The caller must have a page open
    ''' on C1PdfDocument1, because this method only adds strings to it.
    ''' </summary>
    Private Sub Print_Overlay_W2c()
        ' Form pixels are scaled down to page units, with X and Y scaled separately. For example,
        ' a control at Location (400, 300) prints at (posX + 290, posY + 213). Changing either
        ' factor moves every field on the overlay at once.
        Dim mX_Factor As Decimal = 725 / 1000
        Dim mY_Factor As Decimal = 710 / 1000
        ' The 11-point font is used for all typed values. The 8-point font is used only for the
        ' check symbol, so the mark fits inside the printed tick box.
        Dim newFont As Font = New Font(CONSTANTS.LETTER_FONT_TYPE, 11)
        Dim newFont8 As Font = New Font(CONSTANTS.LETTER_FONT_TYPE, 8)
        ' Both offsets start at zero. Whatever values they hold after the adjustment call below
        ' are added to every X and Y coordinate, which shifts the whole overlay together.
        Dim posX As Integer = 0
        Dim posY As Integer = 0
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim ctlRect As Rectangle
        Dim ctlPos As Point
        ' One StringFormat instance is reused for every DrawString call. Its Alignment is changed
        ' partway through the method, and that change applies to every draw that follows it.
        Dim strFormat As StringFormat = New StringFormat()

        ' This call must run before any coordinates are computed. Every draw adds posX and posY
        ' exactly as they stand after this call returns.
        Call GetAdjustFormInformation(PR_W2c_Print, posX, posY)

        Try
            'Get the Img rect for the size
            ctlRect = C1PictureBox1.Bounds
            ' A child control's Location moves when its auto-scrolling panel is scrolled. A
            ' negative Y or a non-zero horizontal scroll means the view is not at its origin, so
            ' it is reset first; otherwise every printed field would shift by the scroll amount.
            ctlPos = ctlRect.Location
            If ctlPos.Y < 0 OrElse SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' Text is centred vertically within the 25-unit box height, so the baseline sits about
            ' mid-box. Near alignment left-aligns the text fields that come before the amounts
            ' section.
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near

            'For Employer Info
            rect = New Drawing.RectangleF(posX, posY, 1000, 25)
            ' The employer block sets X once, from the name field. The address lines and the
            ' federal ID change only Y, so they print in the name's column whatever their own X on
            ' the form.
            rect.Y = posY + txtEmployerName.Location.Y * mY_Factor
            rect.X = posX + txtEmployerName.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtEmployerName.Text, newFont, Brushes.Black, rect, strFormat)
            rect.Y = posY + txtEmployerAddress1.Location.Y * mY_Factor
            C1PdfDocument1.DrawString(txtEmployerAddress1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.Y = posY + txtEmployerAddress2.Location.Y * mY_Factor
            C1PdfDocument1.DrawString(txtEmployerAddress2.Text, newFont, Brushes.Black, rect, strFormat)
            rect.Y = posY + txtEmployerAddress3.Location.Y * mY_Factor
            C1PdfDocument1.DrawString(txtEmployerAddress3.Text, newFont, Brushes.Black, rect, strFormat)
            rect.Y = posY + txtFederalID.Location.Y * mY_Factor
            C1PdfDocument1.DrawString(txtFederalID.Text, newFont, Brushes.Black, rect, strFormat)

            ' The control number sets both coordinates, which starts a new column. Its Y is then
            ' reused by the following TextBox1 draw.
            rect.Y = posY + txtControlNumber.Location.Y * mY_Factor
            rect.X = posX + txtControlNumber.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtControlNumber.Text, newFont, Brushes.Black, rect, strFormat)


            'Correct or Void
            rect.X = posX + TextBox1.Location.X * mX_Factor
            ' TextBox1 prints on the control-number row: only X is changed here, so its own Y on
            ' the form is ignored.
            C1PdfDocument1.DrawString(TextBox1.Text, newFont, Brushes.Black, rect, strFormat)
            ' A check box draws nothing when it is unticked. When it is ticked, the symbol is
            ' placed at the box's own location rather than in any text column.
            If CheckBox4.Checked = True Then
                ' The 5-unit lift raises the smaller symbol into the printed box. For example, Y =
                ' 300 gives posY + 213 − 5 = posY + 208.
                rect.Y = posY + CheckBox4.Location.Y * mY_Factor - 5
                rect.X = posX + CheckBox4.Location.X * mX_Factor
                C1PdfDocument1.DrawString(CONSTANTS.CHECKED_SYMBOL, newFont8, Brushes.Black, rect, strFormat)
            End If

            'Address Recipient Information
            rect.Y = posY + TextBox28.Location.Y * mY_Factor
            ' Each labelled group below starts by setting both Y and X from its first control. Any
            ' earlier check-box draw therefore cannot leak its coordinates into these fields.
            rect.X = posX + TextBox28.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox28.Text, newFont, Brushes.Black, rect, strFormat)
            ' TextBox4 and TextBox5 share one row: TextBox5 changes only X, so it prints at
            ' TextBox4's height.
            rect.Y = posY + TextBox4.Location.Y * mY_Factor
            rect.X = posX + TextBox4.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox4.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox5.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox5.Text, newFont, Brushes.Black, rect, strFormat)
            ' The first-name and last-name fields print on one row, using the first-name field's
            ' Y.
            rect.Y = posY + txtEmployeeFName.Location.Y * mY_Factor
            rect.X = posX + txtEmployeeFName.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtEmployeeFName.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtEmployeeLName.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtEmployeeLName.Text, newFont, Brushes.Black, rect, strFormat)
            ' The three address lines print in one column aligned to the first line's X, with only
            ' Y advancing.
            rect.Y = posY + txtEmployeeAddress1.Location.Y * mY_Factor
            rect.X = posX + txtEmployeeAddress1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtEmployeeAddress1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.Y = posY + txtEmployeeAddress2.Location.Y * mY_Factor
            C1PdfDocument1.DrawString(txtEmployeeAddress2.Text, newFont, Brushes.Black, rect, strFormat)
            rect.Y = posY + txtEmployeeAddress3.Location.Y * mY_Factor
            C1PdfDocument1.DrawString(txtEmployeeAddress3.Text, newFont, Brushes.Black, rect, strFormat)
            ' TextBox15 and txtField11 share TextBox15's row height.
            rect.Y = posY + TextBox15.Location.Y * mY_Factor
            rect.X = posX + TextBox15.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox15.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField11.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField11.Text, newFont, Brushes.Black, rect, strFormat)
            ' Each check box below is tested on its own, so any mix of ticks can be printed. Each
            ' one rewrites both rect.Y and rect.X, so the next group must set both coordinates
            ' again before drawing.
            If CheckBox1.Checked = True Then
                rect.Y = posY + CheckBox1.Location.Y * mY_Factor - 5
                rect.X = posX + CheckBox1.Location.X * mX_Factor
                C1PdfDocument1.DrawString(CONSTANTS.CHECKED_SYMBOL, newFont8, Brushes.Black, rect, strFormat)
            End If
            If CheckBox2.Checked = True Then
                rect.Y = posY + CheckBox2.Location.Y * mY_Factor - 5
                rect.X = posX + CheckBox2.Location.X * mX_Factor
                C1PdfDocument1.DrawString(CONSTANTS.CHECKED_SYMBOL, newFont8, Brushes.Black, rect, strFormat)
            End If
            If CheckBox3.Checked = True Then
                rect.Y = posY + CheckBox3.Location.Y * mY_Factor - 5
                rect.X = posX + CheckBox3.Location.X * mX_Factor
                C1PdfDocument1.DrawString(CONSTANTS.CHECKED_SYMBOL, newFont8, Brushes.Black, rect, strFormat)
            End If
            If CheckBox5.Checked = True Then
                rect.Y = posY + CheckBox5.Location.Y * mY_Factor - 5
                rect.X = posX + CheckBox5.Location.X * mX_Factor
                C1PdfDocument1.DrawString(CONSTANTS.CHECKED_SYMBOL, newFont8, Brushes.Black, rect, strFormat)
            End If
            If CheckBox6.Checked = True Then
                rect.Y = posY + CheckBox6.Location.Y * mY_Factor - 5
                rect.X = posX + CheckBox6.Location.X * mX_Factor
                C1PdfDocument1.DrawString(CONSTANTS.CHECKED_SYMBOL, newFont8, Brushes.Black, rect, strFormat)
            End If
            If CheckBox7.Checked = True Then
                rect.Y = posY + CheckBox7.Location.Y * mY_Factor - 5
                rect.X = posX + CheckBox7.Location.X * mX_Factor
                C1PdfDocument1.DrawString(CONSTANTS.CHECKED_SYMBOL, newFont8, Brushes.Black, rect, strFormat)
            End If

            'Wages  Case
            rect.Y = posY + TextBox16.Location.Y * mY_Factor
            ' Each row from here to the end of the wide-box section follows the same pattern. The
            ' first control sets Y and X, and three more controls change only X, so all four
            ' values share the first control's height.
            rect.X = posX + TextBox16.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox16.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox17.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox17.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField12_1Code.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField12_1Code.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField12_1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField12_1.Text, newFont, Brushes.Black, rect, strFormat)

            ' The row starts with TextBox19 and then moves to TextBox18. The order of controls in
            ' a row only matters for Y, which comes from the first control.
            rect.Y = posY + TextBox19.Location.Y * mY_Factor
            rect.X = posX + TextBox19.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox19.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox18.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox18.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField12_2Code.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField12_2Code.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField12_2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField12_2.Text, newFont, Brushes.Black, rect, strFormat)

            rect.Y = posY + TextBox21.Location.Y * mY_Factor
            rect.X = posX + TextBox21.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox21.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox20.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox20.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField12_3Code.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField12_3Code.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField12_3.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField12_3.Text, newFont, Brushes.Black, rect, strFormat)

            rect.Y = posY + TextBox23.Location.Y * mY_Factor
            rect.X = posX + TextBox23.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox23.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox22.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox22.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField12_4Code.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField12_4Code.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField12_4.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField12_4.Text, newFont, Brushes.Black, rect, strFormat)

            ' Each row pairs a code field with its value field, each printed at its own X
            ' position.
            rect.Y = posY + TextBox24.Location.Y * mY_Factor
            rect.X = posX + TextBox24.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox24.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox25.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox25.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField14_1Code.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField14_1Code.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField14_1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField14_1.Text, newFont, Brushes.Black, rect, strFormat)

            rect.Y = posY + TextBox27.Location.Y * mY_Factor
            rect.X = posX + TextBox27.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox27.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox26.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox26.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField14_2Code.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField14_2Code.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField14_2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField14_2.Text, newFont, Brushes.Black, rect, strFormat)

            rect.Y = posY + TextBox30.Location.Y * mY_Factor
            rect.X = posX + TextBox30.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox30.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox29.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox29.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField14_3Code.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField14_3Code.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField14_3.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField14_3.Text, newFont, Brushes.Black, rect, strFormat)

            rect.Y = posY + TextBox32.Location.Y * mY_Factor
            rect.X = posX + TextBox32.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox32.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox31.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox31.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField14_4Code.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField14_4Code.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField14_4.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField14_4.Text, newFont, Brushes.Black, rect, strFormat)

            ' This row has two label-and-value pairs. Each value is placed at its own control's X
            ' on the shared row.
            rect.Y = posY + TextBox33.Location.Y * mY_Factor
            rect.X = posX + TextBox33.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox33.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField15_1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField15_1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox46.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox46.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField15_2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField15_2.Text, newFont, Brushes.Black, rect, strFormat)

            rect.Y = posY + TextBox34.Location.Y * mY_Factor
            rect.X = posX + TextBox34.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox34.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox2.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox45.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox45.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox3.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox3.Text, newFont, Brushes.Black, rect, strFormat)

            ' These rows are still drawn with the left-aligned, 1000-unit-wide box. Long entries
            ' can therefore run to the right past the control's own width instead of being
            ' clipped.
            rect.Y = posY + TextBox38.Location.Y * mY_Factor
            rect.X = posX + TextBox38.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox38.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField19_1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField19_1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox41.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox41.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField19_2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField19_2.Text, newFont, Brushes.Black, rect, strFormat)

            rect.Y = posY + TextBox39.Location.Y * mY_Factor
            rect.X = posX + TextBox39.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox39.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField20_1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField20_1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox40.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox40.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField20_2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField20_2.Text, newFont, Brushes.Black, rect, strFormat)

            'Social Security Tips
            rect = New Drawing.RectangleF(posX, posY, 85, 25)
            ' Amounts are drawn right-aligned in an 85-unit box that starts at the control's
            ' scaled X. This far alignment stays in effect for every remaining draw, including the
            ' last three rows.
            strFormat.Alignment = StringAlignment.Far
            ' Example of the right alignment: a control at X = 600 starts its box at posX + 435,
            ' so the text ends at posX + 520 however many digits it has.
            rect.Y = posY + TextBox6.Location.Y * mY_Factor
            rect.X = posX + TextBox6.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox6.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox10.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox10.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField2.Text, newFont, Brushes.Black, rect, strFormat)
            ' Each amount row sets Y from its first box, and the other three boxes change only X.
            ' Right edges therefore line up in columns down the page.
            rect.Y = posY + TextBox7.Location.Y * mY_Factor
            rect.X = posX + TextBox7.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox7.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField3.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField3.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox11.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox11.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField4.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField4.Text, newFont, Brushes.Black, rect, strFormat)
            rect.Y = posY + TextBox8.Location.Y * mY_Factor
            rect.X = posX + TextBox8.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox8.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField5.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField5.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox12.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox12.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField6.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField6.Text, newFont, Brushes.Black, rect, strFormat)
            rect.Y = posY + TextBox9.Location.Y * mY_Factor
            rect.X = posX + TextBox9.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox9.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField7.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField7.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox13.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox13.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField8.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField8.Text, newFont, Brushes.Black, rect, strFormat)
            ' This row has only two values, TextBox14 and txtField10. The other column positions
            ' on it are left blank.
            rect.Y = posY + TextBox14.Location.Y * mY_Factor
            rect.X = posX + TextBox14.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox14.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField10.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField10.Text, newFont, Brushes.Black, rect, strFormat)


            ' These three rows reuse the 85-wide, right-aligned box and follow the same
            ' four-per-row pattern as the amount rows above.
            rect.Y = posY + TextBox35.Location.Y * mY_Factor
            rect.X = posX + TextBox35.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox35.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField16_1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField16_1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox44.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox44.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField16_2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField16_2.Text, newFont, Brushes.Black, rect, strFormat)

            ' The Y for this row comes from TextBox36, and all four values print at that height.
            rect.Y = posY + TextBox36.Location.Y * mY_Factor
            rect.X = posX + TextBox36.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox36.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField17_1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField17_1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox43.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox43.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField17_2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField17_2.Text, newFont, Brushes.Black, rect, strFormat)

            ' This is the last row of the overlay, and its values are right-aligned like the
            ' amount rows above it.
            rect.Y = posY + TextBox37.Location.Y * mY_Factor
            rect.X = posX + TextBox37.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox37.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField18_1.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField18_1.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + TextBox42.Location.X * mX_Factor
            C1PdfDocument1.DrawString(TextBox42.Text, newFont, Brushes.Black, rect, strFormat)
            rect.X = posX + txtField18_2.Location.X * mX_Factor
            C1PdfDocument1.DrawString(txtField18_2.Text, newFont, Brushes.Black, rect, strFormat)
        Catch ex As Exception
            ' Any exception is reported to the user and then swallowed, so the caller is not told
            ' the overlay failed. Strings drawn before the error stay on the page.
            MsgBox("Error in printing Overlay for W2c form." + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Fonts and the StringFormat are not disposed here. They are added to m_PrintResources
            ' on both the success and failure paths, which leaves their release to whatever code
            ' processes that list.
            m_PrintResources.AddRange(New IDisposable() {newFont, newFont8, strFormat})
        End Try
    End Sub

End Class
