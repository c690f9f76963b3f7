' Draws the values typed into this form's controls onto C1PdfDocument1 as a text overlay. Each
' control's on-screen Location is scaled by fixed width and height factors and then shifted by a
' per-form origin, so the printed layout follows the form's layout. Text fields are drawn
' left-aligned in an 11-point monospaced font and ticked check boxes as a small X. The amount
' fields are drawn last, right-aligned in narrow boxes. Because one rectangle carries its X and Y
' from each draw to the next, the order of the statements decides which controls share a printed
' row or column.
Imports C1.C1Pdf
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports System.Data.SqlServerCe
Imports C1.Win.C1BarCode
Imports C1.C1Report
Imports WELSANOR
Imports System.Math
Imports System.Xml.Serialization

Partial Class PR_W2c_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Draws onto whatever page C1PdfDocument1 currently has. It adds no page and saves nothing, so
    ''' creating and saving the document are left to the caller.
    ''' </summary>
    Private Sub Print_Overlay_W2c()
        ' Every text field uses this fixed-width font, so each character takes the same width and
        ' the printed length of a value depends only on its character count.
        Dim pFont As New Font("Courier New", 11)
        ' The smaller font is used only for the X marks of ticked check boxes, which keeps the
        ' mark small next to the 11-point field text.
        Dim sFont As New Font("Courier New", 8)

        Dim rcPage As New RectangleF
        ' Both origins start at zero and are passed to GetAdjustFormInformation before any
        ' position is computed. If they come back unchanged, positions are measured from the
        ' page's top-left corner.
        Dim X_Origin As Integer = 0
        Dim Y_Origin As Integer = 0

        rcPage = C1PdfDocument1.PageRectangle
        ' A single StringFormat is shared by every DrawString in the method. Changing its
        ' alignment partway through changes every draw that follows.
        Dim fmt As New StringFormat
        ' Converts a control's horizontal form position into page units: X = X_Origin + Location.X
        ' * 0.725. For example, a control at Location.X 400 with a zero origin prints at X 290.
        Dim multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth As Decimal = 0.725D
        ' The vertical factor is kept separate so the two axes can be tuned independently. For
        ' example, Location.Y 100 * 0.71 = 71, so with a zero origin that field prints at Y 71.
        Dim multiplyFactorDoubleUnderscoreInCurrentPDFViewLength As Decimal = 0.71D

        ' The "W2c" key selects this form's offsets, and whatever ends up in X_Origin and Y_Origin
        ' is added to every position. That shifts the whole overlay at once: an origin of (10, 20)
        ' moves the field above from (290, 71) to (300, 91).
        GetAdjustFormInformation("W2c", X_Origin, Y_Origin)

        Try

            ' When Panel1 is scrolled, WinForms moves its child controls, so their Location values
            ' include the scroll offset. Returning to the top before any Location is read keeps
            ' printed positions the same wherever the user had scrolled. A negative vertical
            ' position or any horizontal scroll resets the panel.
            Dim picBounds As Rectangle = C1PictureBox1.Bounds
            Dim picLocation As Point = picBounds.Location
            If picLocation.Y < 0 OrElse SplitContainer1.Panel1.AutoScrollPosition.X <> 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            ' Centering vertically inside the 25-unit box puts the text's midline about 12.5 units
            ' below the computed Y, not at Y itself.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near
            ' A 1000-unit-wide, 25-unit-high box lets left-aligned text run across the page
            ' without wrapping. From here on only X and Y are changed, so this size holds until
            ' the amount section replaces the rectangle.
            rcPage = New RectangleF(X_Origin, Y_Origin, 1000, 25)

            ' changed from Single to Decimal to reduce offset
            rcPage.Y = Y_Origin + (txtEmployerName.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            ' Only the employer name sets X in this block. The address lines and Federal ID below
            ' change only Y, so they all print in this same left column.
            rcPage.X = X_Origin + (txtEmployerName.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtEmployerName.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Keeps the employer-name X and moves down to this control's row.
            rcPage.Y = Y_Origin + (txtEmployerAddress1.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            C1PdfDocument1.DrawString(txtEmployerAddress1.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.Y = Y_Origin + (txtEmployerAddress2.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            C1PdfDocument1.DrawString(txtEmployerAddress2.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.Y = Y_Origin + (txtEmployerAddress3.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            C1PdfDocument1.DrawString(txtEmployerAddress3.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Still in the employer-name column, because nothing since the name has changed X.
            rcPage.Y = Y_Origin + (txtFederalID.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            C1PdfDocument1.DrawString(txtFederalID.Text, pFont, Brushes.Black, rcPage, fmt)

            ' The control number sets both coordinates, which starts a new column for the fields
            ' that follow.
            rcPage.Y = Y_Origin + (txtControlNumber.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (txtControlNumber.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtControlNumber.Text, pFont, Brushes.Black, rcPage, fmt)

            ' TextBox1 keeps the control number's Y, so it prints on the same row at its own
            ' horizontal position.
            rcPage.X = X_Origin + (TextBox1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox1.Text, pFont, Brushes.Black, rcPage, fmt)

            '*** Checkbox

            If CheckBox4.Checked = True Then
                ' Subtracting 5 raises the small X so it sits higher than text at the same row
                ' would. For example, Location.Y 200 gives 200 * 0.71 - 5 = 137.
                rcPage.Y = Y_Origin + (CheckBox4.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength) - 5
                rcPage.X = X_Origin + (CheckBox4.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
                C1PdfDocument1.DrawString("X", sFont, Brushes.Black, rcPage, fmt)
            End If

            ' Sets both coordinates because the check box above may or may not have moved the
            ' rectangle.
            rcPage.Y = Y_Origin + (TextBox28.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox28.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox28.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.Y = Y_Origin + (TextBox4.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox4.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox4.Text, pFont, Brushes.Black, rcPage, fmt)

            ' TextBox5 shares TextBox4's row and changes only its horizontal position.
            rcPage.X = X_Origin + (TextBox5.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox5.Text, pFont, Brushes.Black, rcPage, fmt)

            ' *** Employee name

            rcPage.Y = Y_Origin + (txtEmployeeFName.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            ' The first and last names share this row, so the last name below updates only X.
            rcPage.X = X_Origin + (txtEmployeeFName.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtEmployeeFName.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtEmployeeLName.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtEmployeeLName.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.Y = Y_Origin + (txtEmployeeAddress1.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            ' Sets the address column. The two following address lines reuse this X and change
            ' only Y.
            rcPage.X = X_Origin + (txtEmployeeAddress1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtEmployeeAddress1.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.Y = Y_Origin + (txtEmployeeAddress2.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            C1PdfDocument1.DrawString(txtEmployeeAddress2.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.Y = Y_Origin + (txtEmployeeAddress3.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            C1PdfDocument1.DrawString(txtEmployeeAddress3.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.Y = Y_Origin + (TextBox15.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            ' TextBox15 and txtField11 share one row, with txtField11 printed at its own X.
            rcPage.X = X_Origin + (TextBox15.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox15.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField11.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField11.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Each of the six check boxes sets both coordinates inside its own If block. Any
            ' combination of ticked boxes therefore prints correctly, and an unticked one leaves
            ' no mark.
            If CheckBox1.Checked = True Then
                rcPage.Y = Y_Origin + (CheckBox1.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength) - 5
                rcPage.X = X_Origin + (CheckBox1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
                C1PdfDocument1.DrawString("X", sFont, Brushes.Black, rcPage, fmt)
            End If
            ' Same pattern: the X is raised 5 units and drawn in the small font only when this box
            ' is ticked.
            If CheckBox2.Checked = True Then
                rcPage.Y = Y_Origin + (CheckBox2.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength) - 5
                rcPage.X = X_Origin + (CheckBox2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
                C1PdfDocument1.DrawString("X", sFont, Brushes.Black, rcPage, fmt)
            End If
            ' Same pattern as the other check boxes, using CheckBox3's own position.
            If CheckBox3.Checked = True Then
                rcPage.Y = Y_Origin + (CheckBox3.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength) - 5
                rcPage.X = X_Origin + (CheckBox3.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
                C1PdfDocument1.DrawString("X", sFont, Brushes.Black, rcPage, fmt)
            End If
            ' Same pattern as the other check boxes, using CheckBox5's own position.
            If CheckBox5.Checked = True Then
                rcPage.Y = Y_Origin + (CheckBox5.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength) - 5
                rcPage.X = X_Origin + (CheckBox5.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
                C1PdfDocument1.DrawString("X", sFont, Brushes.Black, rcPage, fmt)
            End If
            ' Same pattern as the other check boxes, using CheckBox6's own position.
            If CheckBox6.Checked = True Then
                rcPage.Y = Y_Origin + (CheckBox6.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength) - 5
                rcPage.X = X_Origin + (CheckBox6.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
                C1PdfDocument1.DrawString("X", sFont, Brushes.Black, rcPage, fmt)
            End If
            ' Last check box. The text field after it sets both coordinates, so nothing depends on
            ' whether this one was drawn.
            If CheckBox7.Checked = True Then
                rcPage.Y = Y_Origin + (CheckBox7.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength) - 5
                rcPage.X = X_Origin + (CheckBox7.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
                C1PdfDocument1.DrawString("X", sFont, Brushes.Black, rcPage, fmt)
            End If

            ' Starts a row of four: two text boxes followed by a code and its value. Only this
            ' first draw sets Y; the other three change only X.
            rcPage.Y = Y_Origin + (TextBox16.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox16.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox16.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox17.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox17.Text, pFont, Brushes.Black, rcPage, fmt)

            ' The code and value boxes of this row are drawn at their own X positions on
            ' TextBox16's row.
            rcPage.X = X_Origin + (txtField12_1Code.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField12_1Code.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField12_1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField12_1.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Next row of four. Y comes from TextBox19, and the rest of the row follows by X
            ' alone.
            rcPage.Y = Y_Origin + (TextBox19.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox19.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox19.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox18.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox18.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField12_2Code.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField12_2Code.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField12_2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField12_2.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Same four-field row layout, with the row height taken from TextBox21.
            rcPage.Y = Y_Origin + (TextBox21.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox21.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox21.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox20.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox20.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField12_3Code.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField12_3Code.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField12_3.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField12_3.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Same four-field row layout, with the row height taken from TextBox23.
            rcPage.Y = Y_Origin + (TextBox23.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox23.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox23.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox22.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox22.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField12_4Code.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField12_4Code.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField12_4.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField12_4.Text, pFont, Brushes.Black, rcPage, fmt)


            ' Starts the next group of rows with the same layout. Y is taken from TextBox24, and
            ' the following fields share it.
            rcPage.Y = Y_Origin + (TextBox24.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox24.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox24.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox25.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox25.Text, pFont, Brushes.Black, rcPage, fmt)


            rcPage.X = X_Origin + (txtField14_1Code.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField14_1Code.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField14_1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField14_1.Text, pFont, Brushes.Black, rcPage, fmt)


            ' Row height taken from TextBox27, followed by TextBox26 and a code/value pair on the
            ' same line.
            rcPage.Y = Y_Origin + (TextBox27.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox27.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox27.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox26.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox26.Text, pFont, Brushes.Black, rcPage, fmt)


            rcPage.X = X_Origin + (txtField14_2Code.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField14_2Code.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField14_2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField14_2.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Row height taken from TextBox30. TextBox29 and a code/value pair follow on the same
            ' line.
            rcPage.Y = Y_Origin + (TextBox30.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox30.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox30.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox29.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox29.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField14_3Code.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField14_3Code.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField14_3.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField14_3.Text, pFont, Brushes.Black, rcPage, fmt)


            ' Row height taken from TextBox32. Its three neighbours on this row change only X.
            rcPage.Y = Y_Origin + (TextBox32.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox32.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox32.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox31.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox31.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField14_4Code.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField14_4Code.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField14_4.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField14_4.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Row of four ending in two txtField15 values, all on TextBox33's Y.
            rcPage.Y = Y_Origin + (TextBox33.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox33.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox33.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField15_1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField15_1.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox46.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox46.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField15_2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField15_2.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Row of four on TextBox34's Y, still left-aligned in the wide rectangle.
            rcPage.Y = Y_Origin + (TextBox34.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox34.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox34.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox2.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox45.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox45.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox3.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox3.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Row of four on TextBox38's Y, including both txtField19 values.
            rcPage.Y = Y_Origin + (TextBox38.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox38.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox38.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField19_1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField19_1.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox41.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox41.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField19_2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField19_2.Text, pFont, Brushes.Black, rcPage, fmt)


            ' Last left-aligned row, on TextBox39's Y, including both txtField20 values.
            rcPage.Y = Y_Origin + (TextBox39.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox39.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox39.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField20_1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField20_1.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox40.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox40.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField20_2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField20_2.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Switches to an 85-unit-wide box for right-aligned text, so each value ends at X +
            ' 85. For example, a control at Location.X 400 gives a box from 290 to 375, and the
            ' value's last character lands near 375. X and Y are set again immediately because the
            ' new rectangle starts at the origin.
            rcPage = New RectangleF(X_Origin, Y_Origin, 85, 25)
            ' Because fmt is shared, every draw from here to the end is right-aligned. Any field
            ' added below this point would also print right-aligned unless Alignment is set back
            ' to Near.
            fmt.Alignment = StringAlignment.Far
            rcPage.Y = Y_Origin + (TextBox6.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox6.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            ' TextBox6 fixes the row, and the three fields after it change only X, giving four
            ' right-aligned values on one line.
            C1PdfDocument1.DrawString(TextBox6.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField1.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox10.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox10.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField2.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Next row of four right-aligned values, using TextBox7's Y.
            rcPage.Y = Y_Origin + (TextBox7.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox7.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox7.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField3.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField3.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox11.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox11.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField4.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField4.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Next row of four right-aligned values, using TextBox8's Y.
            rcPage.Y = Y_Origin + (TextBox8.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox8.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox8.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField5.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField5.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox12.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox12.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField6.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField6.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Next row of four right-aligned values, using TextBox9's Y.
            rcPage.Y = Y_Origin + (TextBox9.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox9.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox9.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField7.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField7.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (TextBox13.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox13.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField8.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField8.Text, pFont, Brushes.Black, rcPage, fmt)


            ' This row has only two values, TextBox14 and txtField10, on TextBox14's Y.
            rcPage.Y = Y_Origin + (TextBox14.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox14.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox14.Text, pFont, Brushes.Black, rcPage, fmt)
            rcPage.X = X_Origin + (txtField10.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField10.Text, pFont, Brushes.Black, rcPage, fmt)


            ' Row of four right-aligned values on TextBox35's Y, including both txtField16 values.
            rcPage.Y = Y_Origin + (TextBox35.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox35.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox35.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField16_1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField16_1.Text, pFont, Brushes.Black, rcPage, fmt)


            rcPage.X = X_Origin + (TextBox44.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox44.Text, pFont, Brushes.Black, rcPage, fmt)


            rcPage.X = X_Origin + (txtField16_2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField16_2.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Same right-aligned row layout, with the row height taken from TextBox36.
            rcPage.Y = Y_Origin + (TextBox36.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox36.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox36.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField17_1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField17_1.Text, pFont, Brushes.Black, rcPage, fmt)


            rcPage.X = X_Origin + (TextBox43.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox43.Text, pFont, Brushes.Black, rcPage, fmt)


            rcPage.X = X_Origin + (txtField17_2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField17_2.Text, pFont, Brushes.Black, rcPage, fmt)

            ' Final row, with the row height taken from TextBox37. Its last value, txtField18_2,
            ' is the last thing drawn.
            rcPage.Y = Y_Origin + (TextBox37.Location.Y * multiplyFactorDoubleUnderscoreInCurrentPDFViewLength)
            rcPage.X = X_Origin + (TextBox37.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox37.Text, pFont, Brushes.Black, rcPage, fmt)

            rcPage.X = X_Origin + (txtField18_1.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField18_1.Text, pFont, Brushes.Black, rcPage, fmt)


            rcPage.X = X_Origin + (TextBox42.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(TextBox42.Text, pFont, Brushes.Black, rcPage, fmt)


            rcPage.X = X_Origin + (txtField18_2.Location.X * multiplyFactorDoubleUnderscoreInCurrentPDFViewWidth)
            C1PdfDocument1.DrawString(txtField18_2.Text, pFont, Brushes.Black, rcPage, fmt)

        Catch ex As Exception

            ' Any exception from the drawing is reported in a message box that shows the form name
            ' and the exception message, using g_MSGText as the caption. The method then returns
            ' normally: fields drawn before the failure stay on the page, and the remaining ones
            ' are skipped.
            MsgBox("Error on Printing PDF Form Information: (PR_W2c_26) " & vbNewLine & ex.Message, vbExclamation + vbOKOnly, g_MSGText)
        Finally
            ' Runs on both success and failure. The two fonts and the format are not disposed
            ' here; they are added to m_PrintResources, which leaves their disposal to whatever
            ' code handles that list. Each call adds three more entries.
            m_PrintResources.AddRange(New IDisposable() {pFont, sFont, fmt})
        End Try


    End Sub

End Class
