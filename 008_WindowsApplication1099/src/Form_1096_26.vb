' Builds a summary transmittal form for one chosen 1099-family return type and renders it to PDF.
' It fills the payer fields from the stored company record. It totals the year's Main_1099 rows of
' the selected type into the count, federal amount and total amount boxes. Choosing a radio button
' selects the matching combo item and reruns those totals. Two print paths share C1PdfDocument1
' and the same temp file path: one draws text at fixed offsets, shifted by a saved margin, onto a
' blank page; the other draws a background form image and places each value by scaling the
' on-screen position of its text box.
Imports System.IO
Imports C1.Win.C1Input
Imports C1.Win.C1Ribbon
Imports C1.C1Pdf
Imports WindowsApplication_1099.Utility

Friend Class Form_1096_26

    ''' <summary>
    ''' Filled once in the Load handler and read by RadioButton_CheckedChanged, so it is Nothing
    ''' until Load reaches that point.
    ''' </summary>
    Dim myRadioButton_Array() As RadioButton
    Const m_dblLimit As Double = 600

#Region " Retrieve Infomation "
    ''' <summary>
    ''' Totals the Main_1099 rows for the current year whose Type1099 equals the selected combo
    ''' text, then writes the count and two sums to TextBox5, TextBox6 and TextBox7. With CheckBox1
    ''' cleared, a row counts only if its federal or total amount reaches 600; with it checked,
    ''' every row counts. Example with it cleared: rows (0, 750) and (100, 500) give count 1,
    ''' federal 0.00 and total 750.00; with it checked they give 2, 100.00 and 1,250.00.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Try
            ' decAmount1 collects FederalAmount and decAmount2 collects TotalAmount; Decimal keeps
            ' the cents exact until the final rounding.
            Dim decAmount1 As Decimal = Decimal.Zero
            Dim decAmount2 As Decimal = Decimal.Zero
            Dim intCount As Integer = 0

            ' Cleared first, so an exception before the assignments below leaves the three boxes
            ' blank rather than showing the previous form type's totals.
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""

            ' Get Main_1099 information
            Dim mainConstr As New MyDatabaseContext(Utility.g_strConnectionString)
            ' The rows are only read, so LINQ to SQL change tracking is switched off.
            mainConstr.ObjectTrackingEnabled = False

            ' Filters on the global year and on the combo's item text, so the combo must already
            ' have a selection; ToList runs the query immediately.
            Dim IRSMainList As List(Of Main_1099) =
                (From n In mainConstr.Main_1099
                 Where n.Year = g_strYear And
                 n.Type1099 = cmb1099Form.SelectedItem.ToString).ToList


            If IRSMainList IsNot Nothing Then
                For i As Integer = 0 To IRSMainList.Count - 1

                    If CheckBox1.Checked = False Then
                        ' Either amount alone qualifies the row, and the sums still add both
                        ' amounts of each qualifying row, so a row with federal 0 and total 750
                        ' adds 0 and 750.
                        If IRSMainList(i).FederalAmount >= 600 OrElse IRSMainList(i).TotalAmount >= 600 Then
                            decAmount1 = decAmount1 + IRSMainList(i).FederalAmount
                            decAmount2 = decAmount2 + IRSMainList(i).TotalAmount

                            intCount = intCount + 1
                        End If
                    Else
                        ' With the checkbox checked no threshold applies and every matched row is
                        ' counted.
                        decAmount1 = decAmount1 + IRSMainList(i).FederalAmount
                        decAmount2 = decAmount2 + IRSMainList(i).TotalAmount
                        intCount = intCount + 1

                    End If

                Next
            End If

            ' Only the matching case enables TextBox4 for editing; other form types disable it but
            ' keep its text, which ActPrint still prints when it is not blank.
            Select Case cmb1099Form.SelectedItem.ToString
                Case "", ""
                    TextBox4.Enabled = True
                Case Else
                    TextBox4.Enabled = False
            End Select


            ' assign value
            TextBox5.Text = intCount
            ' Rounds to cents and formats with group separators in the current culture, e.g.
            ' 1234.567 becomes "1,234.57" under an en-US culture.
            TextBox6.Text = Math.Round(decAmount1, 2).ToString("N2")
            TextBox7.Text = Math.Round(decAmount2, 2).ToString("N2")

        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()

    End Sub

#Region " Form Open "
    ''' <summary>
    ''' Loads the payer details into the text boxes, builds the radio button lookup array, fills the
    ''' form-type combo and then checks the first radio button. That last step must come after the
    ''' array and the combo are ready, because checking the button runs RadioButton_CheckedChanged,
    ''' which indexes both.
    ''' </summary>
    Private Sub Form_1096_26_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        VisualStyle = g_ProgramVisualStyle

        ' g_strYear is compared with the number 2026; only that year sets a background image, and
        ' other years leave the picture box background unchanged.
        Select Case g_strYear
            Case 2026
                C1PictureBox1.BackgroundImage = My.Resources.f1096_26
        End Select

        Dim strStreet As String = String.Empty
        Dim strRoom As String = String.Empty
        Dim hs_CompanyInfo As New Hashtable

        ' Get my company information
        RetrieveCompanyInfomation(hs_CompanyInfo)
        ' The hashtable is keyed by integers 0 to 12, each feeding a fixed box, e.g. key 0 the
        ' federal ID and key 12 TextBox4.
        txtCompanyName.Text = hs_CompanyInfo(1)
        ' Fills strStreet and strRoom from the two stored address lines (keys 3 and 4) so street
        ' and room show in separate boxes.
        RetrieveRoomFromAddressLine(strStreet, strRoom, hs_CompanyInfo(3), hs_CompanyInfo(4))
        txtCompanyStreet.Text = strStreet
        txtCompanyRoom.Text = strRoom

        txtCompanyCity.Text = hs_CompanyInfo(5)
        txtCompanyState.Text = hs_CompanyInfo(6)
        txtCompanyZip.Text = hs_CompanyInfo(7)
        txtCompanyPhone.Text = hs_CompanyInfo(8)

        txtFederalID.Text = hs_CompanyInfo(0)
        TextBox1.Text = hs_CompanyInfo(9)
        TextBox2.Text = hs_CompanyInfo(11)
        TextBox3.Text = hs_CompanyInfo(10)
        TextBox4.Text = hs_CompanyInfo(12)


        ' A button's position in this array is the combo index it selects, so the order must match
        ' the combo's item order; note RadioButton16 sits at position 8 and RadioButton17 at
        ' position 10.
        myRadioButton_Array = New RadioButton() {RadioButton1,
                                                 RadioButton2,
                                                 RadioButton3,
                                                 RadioButton4,
                                                 RadioButton5,
                                                 RadioButton6,
                                                 RadioButton7,
                                                 RadioButton8,
                                                 RadioButton16,
                                                 RadioButton9,
                                                 RadioButton17,
                                                 RadioButton10,
                                                 RadioButton11,
                                                 RadioButton12,
                                                 RadioButton13,
                                                 RadioButton14,
                                                 RadioButton15}

        ' get the 1099 list form
        Get1099FormList(cmb1099Form)

        ' Raises the checked-changed handler, which selects combo item 0 and computes its totals.
        RadioButton1.Checked = True

    End Sub
#End Region

#Region " RadioButton Clicked Event "
    ''' <summary>
    ''' Every radio button shares this handler. It ignores sender and searches for whichever button
    ''' is checked, so a run raised by a button being cleared either finds the newly checked one or,
    ''' if none is checked yet, does nothing. The bound 16 covers the 17 entries of
    ''' myRadioButton_Array.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton16.CheckedChanged, RadioButton17.CheckedChanged, RadioButton9.CheckedChanged, RadioButton8.CheckedChanged, RadioButton7.CheckedChanged, RadioButton6.CheckedChanged, RadioButton5.CheckedChanged, RadioButton4.CheckedChanged, RadioButton3.CheckedChanged, RadioButton2.CheckedChanged, RadioButton15.CheckedChanged, RadioButton14.CheckedChanged, RadioButton13.CheckedChanged, RadioButton12.CheckedChanged, RadioButton11.CheckedChanged, RadioButton10.CheckedChanged

        For i As Integer = 0 To 16
            If myRadioButton_Array(i).Checked Then
                ' Changes the combo text that RetrieveInfomation filters on, so it must happen
                ' before the call below.
                cmb1099Form.SelectedIndex = i
                ' Each form change turns the 600 threshold off; if the box was cleared, this
                ' raises CheckBox1_CheckedChanged, which totals once before the explicit call
                ' below.
                CheckBox1.Checked = True
                ' Only position 10, RadioButton17, shows the checkbox, so the threshold can be
                ' switched back on only for that form type.
                If i = 10 Then
                    CheckBox1.Visible = True
                Else
                    CheckBox1.Visible = False
                End If
                RetrieveInfomation()
                ' Stops at the first checked button; only one radio button in a group can be
                ' checked.
                Exit For
            End If
        Next


    End Sub
#End Region

#Region " Form KeyDown Event "
    ''' <summary>
    ''' Turns Enter into Tab so Enter moves to the next field; a form-level KeyDown sees keys typed
    ''' in child controls only when KeyPreview is on.
    ''' </summary>
    Private Sub Form_1096_26_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

#End Region

#Region " TextAmountBox KeyPress Event "
    ''' <summary>
    ''' Accepts digits, control keys such as Backspace, and the period; every other key is
    ''' swallowed. Repeated periods or pasted text still get through here and are dealt with by the
    ''' Leave handler.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress, TextBox6.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse
            Char.IsControl(e.KeyChar) OrElse
            e.KeyChar = "." Then
            ' Do nothing
        Else
            e.Handled = True
        End If
    End Sub
#End Region

#Region " TextAmountBox Leave Event "
    ''' <summary>
    ''' Reformats an amount box when focus leaves it, e.g. "1234.5" becomes "1,234.50" under an
    ''' en-US culture; text CDec cannot convert, including an empty box, is set to "".
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.Leave, TextBox6.Leave
        Dim db_Value As Decimal
        Try
            ' sender is Object, so .Text is resolved late-bound at run time and works for either
            ' amount box.
            db_Value = CDec(sender.Text)
            sender.Text = Math.Round(db_Value, 2).ToString("N2")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub
#End Region

#Region " Print Overlay "
    ''' <summary>
    ''' Renders the payer fields and totals onto a blank PDF page at fixed offsets, shifted by the
    ''' saved 1096 margin, then saves and opens the file. A field often reuses the previous X or Y
    ''' and changes only the other coordinate, so the street sets Y 110 and the room on the same
    ''' line changes only X to 285.
    ''' </summary>
    Private Sub ActPrintOverlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintOverlay.Click

        Dim blnOverlay As Boolean = True
        Dim fontSmall As New Font("Tahoma", 11)

        ' Get the X and Y coordinates for the print position

        Dim intLeft As Integer = 0
        Dim intTop As Integer = 0

        ' Y offsets of the upper and lower rows of form-type positions, used in the block near the
        ' end.
        Dim int_left_check As Int32 = 278
        Dim int_top_check As Int32 = 315

        ' Replaced below once the margin is known.
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle

        ' set the string format to align middle center
        Dim sf As New StringFormat

        ' Clears anything left from an earlier print so pages do not pile up in the shared
        ' document.
        C1PdfDocument1.Clear()
        Try

            ' retrieve
            Module_XML.GetAdjustFormInformation("1096-X-Margin", intLeft, intTop)

            ' string
            sf.LineAlignment = StringAlignment.Center
            ' Center line alignment centres each string vertically in the 25-point-high band, and
            ' Near alignment starts it at rect.X.
            sf.Alignment = StringAlignment.Near
            'Draw Text
            rect = New RectangleF(intLeft, intTop, 250, 25)

            ' Example: with a saved margin of (10, 20) the company name band starts at (60, 110).
            rect.Y = intTop + 90
            rect.X = intLeft + 50
            C1PdfDocument1.DrawString(txtCompanyName.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)

            rect.Y = intTop + 110
            C1PdfDocument1.DrawString(txtCompanyStreet.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)


            rect.X = intLeft + 285
            C1PdfDocument1.DrawString(txtCompanyRoom.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)


            rect.Y = intTop + 132
            rect.X = intLeft + 50
            C1PdfDocument1.DrawString(txtCompanyCity.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            rect.Y = intTop + 158
            C1PdfDocument1.DrawString(txtCompanyState.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            rect.X = intLeft + 285
            C1PdfDocument1.DrawString(txtCompanyZip.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            rect.Y = intTop + 178
            rect.X = intLeft + 50
            C1PdfDocument1.DrawString(TextBox1.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            rect.X = intLeft + 250
            C1PdfDocument1.DrawString(txtCompanyPhone.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            rect.Y = intTop + 205
            rect.X = intLeft + 50
            C1PdfDocument1.DrawString(TextBox2.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            rect.X = intLeft + 250
            C1PdfDocument1.DrawString(TextBox3.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            ' The NEC types print either TextBox4 or the federal ID in the ID slot: if any text
            ' remains after removing dashes and trimming, TextBox4 prints at X 140; if only dashes
            ' or spaces were there, the federal ID prints at X 50.
            If cmb1099Form.SelectedItem.ToString = "1099NEC" Or cmb1099Form.SelectedItem.ToString = "1099NECA" Then
                Dim la As String = TextBox4.Text.Replace("-", "").Trim
                'Draw Text
                rect.Y = intTop + 228
                If la.Length > 0 Then
                    rect.X = intLeft + 140
                    C1PdfDocument1.DrawString(TextBox4.Text,
                                              fontSmall,
                                              Brushes.Black,
                                              rect,
                                              sf)
                Else
                    rect.X = intLeft + 50
                    C1PdfDocument1.DrawString(txtFederalID.Text,
                                              fontSmall,
                                              Brushes.Black,
                                              rect,
                                              sf)
                End If

                ' The count and the two totals share row Y 228 at X 250, 350 and 450.
                rect.X = intLeft + 250
                C1PdfDocument1.DrawString(TextBox5.Text,
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)

                rect.X = intLeft + 350
                C1PdfDocument1.DrawString(TextBox6.Text,
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)

                rect.X = intLeft + 450
                C1PdfDocument1.DrawString(TextBox7.Text,
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)

            Else

                ' Every other form type prints the federal ID at X 50, with the same count and
                ' totals layout.
                rect.Y = intTop + 228
                rect.X = intLeft + 50
                C1PdfDocument1.DrawString(txtFederalID.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 250
                C1PdfDocument1.DrawString(TextBox5.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 350
                C1PdfDocument1.DrawString(TextBox6.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 450
                C1PdfDocument1.DrawString(TextBox7.Text,
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            End If

            ' With blnOverlay True, as set at the top of this method, the Else branch runs and
            ' writes a label at each form-type position.
            If blnOverlay = False Then
                'Draw the check X
                Select Case cmb1099Form.SelectedItem.ToString
                    Case "1099MISC" ' 1
                        rect.X = intLeft + 108
                        rect.Y = intTop + int_left_check
                    Case "1099NEC" ' 2
                        rect.X = intLeft + 175
                        rect.Y = intTop + int_left_check
                    Case "1099R" ' 3
                        rect.X = intLeft + 267
                        rect.Y = intTop + int_left_check
                    Case "1099INT" ' 4
                        rect.X = intLeft + 328
                        rect.Y = intTop + int_left_check
                    Case "1099DIV" ' 5
                        rect.X = intLeft + 360
                        rect.Y = intTop + int_left_check
                    Case "1099OID" ' 6
                        rect.X = intLeft + 391
                        rect.Y = intTop + int_left_check
                    Case "1099B" ' 7
                        rect.X = intLeft + 484
                        rect.Y = intTop + int_left_check
                    Case "1099G" ' 8
                        rect.X = intLeft + 550
                        rect.Y = intTop + int_left_check
                    Case "1099A" ' 9
                        rect.X = intLeft + 52
                        rect.Y = intTop + int_top_check
                    Case "W2G" ' 10
                        rect.X = intLeft + 175
                        rect.Y = intTop + int_top_check
                    Case "1099S" ' 11
                        rect.X = intLeft + 203
                        rect.Y = intTop + int_top_check
                    Case "1099K" ' 12
                        rect.X = intLeft + 237
                        rect.Y = intTop + int_top_check
                    Case "1099C" ' 13
                        rect.X = intLeft + 267
                        rect.Y = intTop + int_top_check
                    Case "5498" ' 14
                        rect.X = intLeft + 298
                        rect.Y = intTop + int_top_check
                    Case "5498SA" ' 15
                        rect.X = intLeft + 360
                        rect.Y = intTop + int_top_check
                    Case "Missing All" ' 16
                        rect.X = intLeft + 391
                        rect.Y = intTop + int_top_check
                    Case "Missing HSA" ' 17
                        rect.X = intLeft + 420
                        rect.Y = intTop + int_top_check
                End Select

                C1PdfDocument1.DrawString("x",
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)
            Else
                ' The labels reuse the type-box X positions: eight on the row at 278 and nine on
                ' the row at 315.
                rect.X = intLeft + 108
                rect.Y = intTop + int_left_check
                C1PdfDocument1.DrawString("1 Rents ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 175
                rect.Y = intTop + int_left_check
                C1PdfDocument1.DrawString("2 Royalties ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 267
                rect.Y = intTop + int_left_check
                C1PdfDocument1.DrawString("3 Other income ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 328
                rect.Y = intTop + int_left_check
                C1PdfDocument1.DrawString("4 Federal Tax Withheld ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 360
                rect.Y = intTop + int_left_check
                C1PdfDocument1.DrawString("5 Fishing Boat Proceeds ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 391
                rect.Y = intTop + int_left_check
                C1PdfDocument1.DrawString("6 Medical Payments ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 484
                rect.Y = intTop + int_left_check
                C1PdfDocument1.DrawString("13 Recipient's Federal ID ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 550
                rect.Y = intTop + int_left_check
                C1PdfDocument1.DrawString("14 Gross Proceeds Paid ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 52
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("1 Nonemployee Compensation ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 175
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("2 Payments ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 203
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("3 Federal Tax Withheld ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 237
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("4 State Tax Withheld ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 267
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("5 State/Payers ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 298
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("6 State Income ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 360
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("1 Gross Proceeds ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 391
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("2 Amount Held ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

                rect.X = intLeft + 420
                rect.Y = intTop + int_top_check
                C1PdfDocument1.DrawString("3 Cost of Acquired ",
                                        fontSmall,
                                        Brushes.Black,
                                        rect,
                                        sf)

            End If

            ' Draw Note 
            rect.Y = intTop + 420
            ' The note and the date share row Y 420, the note at X 360 and the date at X 510.
            rect.X = intLeft + 360
            C1PdfDocument1.DrawString(TextBox8.Text,
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)
            rect.X = intLeft + 510
            ' Prints the date only when its value renders as non-empty text; CDate then formats it
            ' as a short date in the current culture.
            If Len(c1DateEdit1.Value.ToString) > 0 Then
                C1PdfDocument1.DrawString(CDate(c1DateEdit1.Value).ToShortDateString,
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)

            End If

            ' Same temp path as ActPrint; this path does not delete the file after opening it.
            Dim PDFPath As String = String.Concat(g_strDatabasePath, g_strMyCompanyID, "\temp")
            Dim strPdfName As String = String.Concat(PDFPath, "\Form1096.pdf")

            C1PdfDocument1.Save(strPdfName)
            ' Process.Start opens the file with the program the shell associates with .pdf and
            ' returns without waiting for it.
            Process.Start(strPdfName)

        Catch ex As Exception
            ' Any failure from the margin lookup through the save and open ends up here.
            MsgBox("An error occurred printing the 1096 form: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Finally disposes the font whether or not drawing succeeded.
            fontSmall.Dispose()
        End Try

    End Sub
#End Region

#Region " Print Form "
    ''' <summary>
    ''' Draws the year's form image as the page background and places each value at its text box's
    ''' on-screen position scaled to PDF points. It then marks the chosen form type, adds the note
    ''' and a footer, saves and opens the file. Example: a box at screen (100, 150) maps to X 72.5
    ''' and Y 106.05. The temp PDF is deleted in Finally.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        ' Get the X and Y coordinates for the print position
        Dim intLeft As Integer
        Dim intTop As Integer

        Dim fontSmall As New Font("Tahoma", 11)
        Dim fontBig As New Font("Arial", 16)

        C1PdfDocument1.Clear()

        Dim imgPic As System.Drawing.Image = Nothing
        Dim rect As System.Drawing.RectangleF
        Dim sf As StringFormat
        Dim DefaultX As Decimal
        Dim DefaultY As Decimal
        Dim p As Point

        ' Only 2026 loads an image; Image.FromFile keeps the bitmap file open until imgPic is
        ' disposed in Finally.
        Select Case g_strYear
            Case 2026
                imgPic = System.Drawing.Image.FromFile(String.Concat(g_strReportingImagePath, "Form_1096_2026.bmp"))
        End Select

        intLeft = 0
        intTop = 0
        rect = C1PdfDocument1.PageRectangle
        sf = New StringFormat()

        ' Screen-to-page scale factors: X positions are multiplied by 0.725 and Y positions by
        ' 0.707.
        DefaultX = 0.725
        DefaultY = 0.707

        p = C1PictureBox1.Bounds.Location

        ' A negative picture box Y means the panel is scrolled. Scrolling back to the origin
        ' before any Location is read keeps the mapped coordinates independent of where the user
        ' scrolled.
        If p.Y < 0 Then
            SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
        End If


        ' Set output PDF file Path
        Dim PDFPath As String = String.Concat(g_strDatabasePath, g_strMyCompanyID, "\temp")
        Dim strPdfName As String = String.Concat(PDFPath, "\Form1096.pdf")

        Try
            ' draw back ground image
            C1PdfDocument1.DrawImage(imgPic, C1PdfDocument1.PageRectangle)

            'string Format 
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' rect
            rect = New RectangleF(intLeft, intTop, 250, 25)

            ' Company Name
            rect.Y = intTop + (CDec(txtCompanyName.Location.Y) * DefaultY)
            rect.X = intLeft + (CDec(txtCompanyName.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(txtCompanyName.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)
            'Street
            rect.Y = intTop + (CDec(txtCompanyStreet.Location.Y) * DefaultY)
            rect.X = intLeft + (CDec(txtCompanyStreet.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(txtCompanyStreet.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)

            ' Room
            rect.X = intLeft + (CDec(txtCompanyRoom.Location.X) * DefaultX)

            ' The room keeps the street's Y and changes only X, as do the zip code, the phone and
            ' the second contact box below.
            C1PdfDocument1.DrawString(txtCompanyRoom.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)

            ' City
            rect.Y = intTop + (CDec(txtCompanyCity.Location.Y) * DefaultY)
            rect.X = intLeft + (CDec(txtCompanyCity.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(txtCompanyCity.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)

            ' State

            rect.Y = intTop + (CDec(txtCompanyState.Location.Y) * DefaultY)
            rect.X = intLeft + (CDec(txtCompanyState.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(txtCompanyState.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)
            ' Zipcode
            rect.X = intLeft + (CDec(txtCompanyZip.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(txtCompanyZip.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)

            ' EMail
            rect.Y = intTop + (CDec(TextBox1.Location.Y) * DefaultY)
            rect.X = intLeft + (CDec(TextBox1.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(TextBox1.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)
            ' Phone
            rect.X = intLeft + (CDec(txtCompanyPhone.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(txtCompanyPhone.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)
            ' Contact Name
            rect.Y = intTop + (CDec(TextBox2.Location.Y) * DefaultY)
            rect.X = intLeft + (CDec(TextBox2.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(TextBox2.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)


            ' Phone
            rect.X = intLeft + (CDec(TextBox3.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(TextBox3.Text,
                                     fontSmall,
                                     Brushes.Black,
                                     rect,
                                     sf)
            ' Unlike the overlay, this choice applies to every form type: TextBox4 prints at its
            ' own box when anything but dashes and spaces remains, otherwise the federal ID prints
            ' at its box.
            Dim la As String = TextBox4.Text.Replace("-", "").Trim
            If la.Length > 0 Then
                'Draw Text
                rect.Y = intTop + (CDec(TextBox4.Location.Y) * DefaultY)
                rect.X = intLeft + (CDec(TextBox4.Location.X) * DefaultX)

                C1PdfDocument1.DrawString(TextBox4.Text,
                                             fontSmall,
                                             Brushes.Black,
                                             rect,
                                             sf)

            Else
                ' FederalID
                rect.Y = intTop + (CDec(txtFederalID.Location.Y) * DefaultY)
                rect.X = intLeft + (CDec(txtFederalID.Location.X) * DefaultX)

                C1PdfDocument1.DrawString(txtFederalID.Text,
                                             fontSmall,
                                             Brushes.Black,
                                             rect,
                                             sf)
            End If

            ' Total Number of Forms
            rect.Y = intTop + (CDec(TextBox5.Location.Y) * DefaultY)
            ' The count, federal total and total all use TextBox5's Y and change only X.
            rect.X = intLeft + (CDec(TextBox5.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(TextBox5.Text,
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)

            ' Total Federal Amount
            rect.X = intLeft + (CDec(TextBox6.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(TextBox6.Text,
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)

            ' Total Amount
            rect.X = intLeft + (CDec(TextBox7.Location.X) * DefaultX)

            C1PdfDocument1.DrawString(TextBox7.Text,
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)

            ' The Case labels must match the combo item text exactly. If nothing matches, no
            ' "x" is printed.
            Dim blnTypeListed As Boolean = True
            ' A matched type moves rect onto its radio button, raised 5 points, and the x is drawn
            ' there. Example: RadioButton2 at (40, 400) gives X 29 and Y 277.8.
            Select Case cmb1099Form.SelectedItem.ToString
                Case "1099MISC"
                    rect.Y = intTop + (CDec(RadioButton1.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton1.Location.X) * DefaultX)
                Case "1099NEC"
                    rect.Y = intTop + (CDec(RadioButton2.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton2.Location.X) * DefaultX)
                Case "1099R"
                    rect.Y = intTop + (CDec(RadioButton3.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton3.Location.X) * DefaultX)
                Case "1099INT"
                    rect.Y = intTop + (CDec(RadioButton4.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton4.Location.X) * DefaultX)
                Case "1099DIV"
                    rect.Y = intTop + (CDec(RadioButton5.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton5.Location.X) * DefaultX)
                Case "1099OID"
                    rect.Y = intTop + (CDec(RadioButton6.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton6.Location.X) * DefaultX)
                Case "1099B"
                    rect.Y = intTop + (CDec(RadioButton7.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton7.Location.X) * DefaultX)
                Case "1099G"
                    rect.Y = intTop + (CDec(RadioButton8.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton8.Location.X) * DefaultX)
                Case "Missing All"
                    rect.Y = intTop + (CDec(RadioButton16.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton16.Location.X) * DefaultX)
                Case "Missing 10"
                    rect.Y = intTop + (CDec(RadioButton9.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton9.Location.X) * DefaultX)
                Case "Missing HSA"
                    rect.Y = intTop + (CDec(RadioButton17.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton17.Location.X) * DefaultX)
                Case "Form 1099A"
                    rect.Y = intTop + (CDec(RadioButton10.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton10.Location.X) * DefaultX)
                Case "W2G"
                    rect.Y = intTop + (CDec(RadioButton11.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton11.Location.X) * DefaultX)
                Case "1099S"
                    rect.Y = intTop + (CDec(RadioButton12.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton12.Location.X) * DefaultX)
                Case "1099K"
                    rect.Y = intTop + (CDec(RadioButton13.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton13.Location.X) * DefaultX)
                Case "1099C"
                    rect.Y = intTop + (CDec(RadioButton14.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton14.Location.X) * DefaultX)
                Case "5498"
                    rect.Y = intTop + (CDec(RadioButton15.Location.Y) * DefaultY) - 5
                    rect.X = intLeft + (CDec(RadioButton15.Location.X) * DefaultX)
                Case Else
                    blnTypeListed = False
            End Select

            If blnTypeListed Then C1PdfDocument1.DrawString("x",
                                         fontSmall,
                                         Brushes.Black,
                                         rect,
                                         sf)

            ' Print Note 
            rect.Y = intTop + (CDec(TextBox8.Location.Y) * DefaultY) - 5
            ' Same 5-point raise as the type mark, applied to the note box position.
            rect.X = intLeft + (CDec(TextBox8.Location.X) * DefaultX)
            C1PdfDocument1.DrawString(TextBox8.Text,
                                      fontSmall,
                                      Brushes.Black,
                                      rect,
                                      sf)

            ' The footer ignores the form layout and always sits at page position (50, 600), in
            ' the larger Arial font across a 1000-wide band.
            rect = New RectangleF(50, 600, 1000, 25)

            C1PdfDocument1.DrawString("Do not cut, fold or staple this Form.",
                                         fontBig,
                                         Brushes.Black,
                                         rect,
                                         sf)

            'Save PDF doc
            C1PdfDocument1.Save(strPdfName)
            ' Called with the saved file; the delete in Finally runs only after this call returns.
            StartAndWaitProcess(strPdfName)

        Catch ex As Exception
            MsgBox("An error occurred printing the 1096 form: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' Finally runs on success and on failure, removing the temp PDF, releasing the
            ' background bitmap, clearing the shared document and disposing both fonts.
            If File.Exists(strPdfName) Then
                My.Computer.FileSystem.DeleteFile(strPdfName)
            End If
            If imgPic IsNot Nothing Then imgPic.Dispose()
            C1PdfDocument1.Clear()
            fontSmall.Dispose()
            fontBig.Dispose()
        End Try

    End Sub

#End Region

#Region " Changed Event Handles "

    ''' <summary>
    ''' Recomputes the totals whenever the 600 threshold is switched on or off, including when
    ''' RadioButton_CheckedChanged sets the box.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        RetrieveInfomation()
    End Sub


#End Region

End Class
