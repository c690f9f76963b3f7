' Computes and prints the totals of a 1096 summary form for the chosen year and information-return
' type. On load, the form fills the filer details from the company record. It then maps each radio
' button to a position in the type combo box and checks the first one, which makes
' RetrieveInfomation count and sum the matching Main_1099 rows into TextBox5 to TextBox7. The
' radio buttons, the combo box and the CheckBox1 filter all feed that query, so changing any of
' them reruns it. ActPrintOverlay draws only the field values into the shared C1PdfDocument1,
' shifted by stored offsets, and opens the saved PDF. ActPrint draws the year's form image
' underneath at fixed positions, then deletes the file when the viewer call returns.
Imports C1.C1Pdf

Partial Class Form_1096_23
    ''' <summary>
    ''' Holds the radio buttons in the same order as the items of cmb1099Form. The handler turns a
    ''' button's array index straight into SelectedIndex, so the two orders must stay aligned.
    ''' </summary>
    Private myRadioButton_Array() As RadioButton
    ''' <summary>
    ''' Threshold for the default filter: while CheckBox1 is unchecked, a row counts only when its
    ''' federal or total amount reaches 600.
    ''' </summary>
    Const m_dblLimit As Double = 600

    ''' <summary>
    ''' Recounts and resums the Main_1099 rows for g_strYear and the type selected in cmb1099Form,
    ''' and writes the results to the count and amount boxes.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim dblTotalAmount As Decimal = 0
            Dim dblFederalAmount As Decimal = 0
            Dim iTotal As Integer = 0
            ' The boxes are blanked first, so if anything below throws, the exception is caught
            ' and the user sees empty totals rather than those of the previously selected type.
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""

            Dim myDB = New MyDatabaseContext(g_strConnectionString)
            ' The rows are only read, so change tracking on the context is switched off.
            myDB.ObjectTrackingEnabled = False
            ' A row must match both the global year and the exact text of the selected combo item.
            Dim data = (From p In myDB.Main_1099 Where p.Year = g_strYear And p.Type1099 = cmb1099Form.SelectedItem.ToString Select p).ToList
            If data IsNot Nothing Then
                For i = 0 To data.Count - 1
                    ' Unchecked means only rows with a federal or total amount of at least
                    ' m_dblLimit count. For example, a row with 0 federal and 599.99 total is
                    ' skipped, while 0 and 600.00 is included. Checked means every row counts.
                    If Not CheckBox1.Checked Then
                        If data(i).FederalAmount >= m_dblLimit OrElse data(i).TotalAmount >= m_dblLimit Then
                            dblFederalAmount += data(i).FederalAmount
                            dblTotalAmount += data(i).TotalAmount
                            iTotal += 1
                        End If
                    Else
                        dblFederalAmount += data(i).FederalAmount
                        dblTotalAmount += data(i).TotalAmount
                        iTotal += 1
                    End If
                Next
            End If

            ' Only the W-2 types use the alternative identifier in TextBox4. The print routines
            ' draw it in place of txtFederalID when it holds more than dashes and spaces.
            If {"W-2", "W-2 Pre"}.Contains(cmb1099Form.SelectedItem.ToString) Then
                TextBox4.Enabled = True
            Else
                TextBox4.Enabled = False
            End If

            ' The sums are rounded to cents and formatted with group separators, so a total of
            ' 1234.5 shows as 1,234.50 under an en-US culture.
            TextBox5.Text = iTotal
            TextBox6.Text = Decimal.Round(dblFederalAmount, 2).ToString("N2")
            TextBox7.Text = Decimal.Round(dblTotalAmount, 2).ToString("N2")

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1096_23_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' g_strYear is converted to a number here. 2023, 2024 and 2025 each pick their own
        ' background image, and any other year leaves BackgroundImage unchanged.
        Select Case g_strYear - 2023
            Case 2
                C1PictureBox1.BackgroundImage = My.Resources.f1096_25
            Case 1
                C1PictureBox1.BackgroundImage = My.Resources.f1096_24
            Case 0
                C1PictureBox1.BackgroundImage = My.Resources.f1096_23
        End Select

        ' RetrieveCompanyInfomation fills the table under integer keys 0 to 12. Note that key 11
        ' goes to TextBox2 and key 10 to TextBox3, in that crossed order.
        Dim CompanyInfo As New Hashtable
        RetrieveCompanyInfomation(CompanyInfo)
        txtFederalID.Text = CompanyInfo(0)
        txtName.Text = CompanyInfo(1)
        TextBox9.Text = CompanyInfo(2)
        txtAddress1.Text = CompanyInfo(3)
        txtAddress2.Text = CompanyInfo(4)
        ' Keys 5, 6 and 7 are joined as "a, b c" to form the third address line.
        txtAddress3.Text = CompanyInfo(5) & ", " & CompanyInfo(6) & " " & CompanyInfo(7)
        txtPhone.Text = CompanyInfo(8)
        TextBox1.Text = CompanyInfo(9)
        TextBox2.Text = CompanyInfo(11)
        TextBox3.Text = CompanyInfo(10)
        TextBox4.Text = CompanyInfo(12)

        ' RadioButton16 sits at index 8 and RadioButton17 at index 10. The array position, not the
        ' number in the name, decides which combo item a button selects.
        myRadioButton_Array = {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7, RadioButton8, RadioButton16,
                               RadioButton9, RadioButton17, RadioButton10, RadioButton11, RadioButton12, RadioButton13, RadioButton14, RadioButton15}

        ' The array and the combo list must both be filled before RadioButton1 is checked.
        ' Checking it raises RadioButton_CheckedChanged, which indexes both and loads the totals
        ' for item 0.
        Get1099FormList(cmb1099Form)
        RadioButton1.Checked = True

    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton16.CheckedChanged, RadioButton17.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged,
        RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, RadioButton7.CheckedChanged, RadioButton8.CheckedChanged, RadioButton9.CheckedChanged, RadioButton10.CheckedChanged, RadioButton11.CheckedChanged,
        RadioButton12.CheckedChanged, RadioButton13.CheckedChanged, RadioButton14.CheckedChanged, RadioButton15.CheckedChanged


        ' The bound of 16 matches the 17 buttons in myRadioButton_Array. The first checked button
        ' found sets the combo index. Every selection resets CheckBox1 to checked, so all rows
        ' count, and only index 10 shows the box, letting the user switch back to the m_dblLimit
        ' filter for that one type.
        For i = 0 To 16
            If myRadioButton_Array(i).Checked Then
                cmb1099Form.SelectedIndex = i
                ' Checking the box can itself raise CheckBox1_CheckedChanged and run
                ' RetrieveInfomation with the new index already set. The explicit call below still
                ' runs, so the totals also follow the new type when the box was already checked.
                CheckBox1.Checked = True
                If i = 10 Then
                    CheckBox1.Visible = True
                Else
                    CheckBox1.Visible = False
                End If
                RetrieveInfomation()
                Exit For
            End If
        Next i
    End Sub

    Private Sub Form_1096_23_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Pressing Enter on the form moves focus to the next control, as Tab would.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub TextaAmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
                                                                                        TextBox7.KeyPress,
                                                                                        TextBox6.KeyPress
        ' Only digits, control keys such as Backspace, and the period get through. A second period
        ' is not blocked here; the Leave handler reformats the text or clears it.
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(sender As Object, e As EventArgs) Handles _
                                                                                        TextBox7.Leave,
                                                                                        TextBox6.Leave
        Try
            ' sender is used late bound. CDec parses with the current culture, and any text it
            ' rejects, including an empty box, ends up blank. Decimal.Round rounds halves to even,
            ' so 12.345 becomes 12.34 while 12.355 becomes 12.36.
            Dim dblAmount As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(dblAmount, 2).ToString("N2")
        Catch ex As Exception
            sender.Text = ""
        End Try


    End Sub

    ''' <summary>
    ''' Draws only the entered values, with no form image, at positions shifted by the stored
    ''' adjustment, then opens the resulting PDF.
    ''' </summary>
    Private Sub ActPrintOverlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintOverlay.Click

        Dim MyFont As New Font("Courier New", 11)
        Dim IncX As Integer = 0
        Dim IncY As Integer = 0
        Dim CheckY As Integer = 278
        Dim FinalY As Integer = 315
        Dim Rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As StringFormat = New StringFormat

        ' Clearing discards pages left from an earlier print, since ActPrint draws into the same
        ' C1PdfDocument1.
        C1PdfDocument1.Clear()

        Try

            ' IncX and IncY are passed to GetAdjustFormInformation under the key f1096_23. Both
            ' start at 0 and offset every position below.
            GetAdjustFormInformation("f1096_23", IncX, IncY)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' A single 250 by 25 rectangle is moved for each field, and sf centres the text
            ' vertically and aligns it left within it.
            Rect = New RectangleF(IncX, IncY, 250, 25)
            Rect.Y = IncY + 90
            Rect.X = IncX + 75
            C1PdfDocument1.DrawString(txtName.Text, MyFont, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 100
            C1PdfDocument1.DrawString(TextBox9.Text, MyFont, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 125
            C1PdfDocument1.DrawString(txtAddress1.Text, MyFont, Brushes.Black, Rect, sf)
            Rect.Y = IncY + 135
            C1PdfDocument1.DrawString(txtAddress2.Text, MyFont, Brushes.Black, Rect, sf)
            Rect.Y = IncY + 158
            C1PdfDocument1.DrawString(txtAddress3.Text, MyFont, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 178
            Rect.X = IncX + 50
            C1PdfDocument1.DrawString(TextBox1.Text, MyFont, Brushes.Black, Rect, sf)
            Rect.X = IncX + 250
            C1PdfDocument1.DrawString(txtPhone.Text, MyFont, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 205
            Rect.X = IncX + 50
            C1PdfDocument1.DrawString(TextBox2.Text, MyFont, Brushes.Black, Rect, sf)
            Rect.X = IncX + 250
            C1PdfDocument1.DrawString(TextBox3.Text, MyFont, Brushes.Black, Rect, sf)

            ' For W-2 types, TextBox4 replaces the federal ID when it holds anything besides
            ' dashes and spaces, and is drawn at X+140. For example, "--" strips to empty, so the
            ' federal ID prints at X+50 instead.
            If cmb1099Form.SelectedItem.ToString = "W-2" Or cmb1099Form.SelectedItem.ToString = "W-2 Pre" Then
                Dim str As String = TextBox4.Text.Replace("-", "").Trim

                Rect.Y = IncY + 228
                If str.Length > 0 Then
                    Rect.X = IncX + 140
                    C1PdfDocument1.DrawString(TextBox4.Text, MyFont, Brushes.Black, Rect, sf)
                Else
                    Rect.X = IncX + 50
                    C1PdfDocument1.DrawString(txtFederalID.Text, MyFont, Brushes.Black, Rect, sf)
                End If

                Rect.X = IncX + 250
                C1PdfDocument1.DrawString(TextBox5.Text, MyFont, Brushes.Black, Rect, sf)
                Rect.X = IncX + 350
                C1PdfDocument1.DrawString(TextBox6.Text, MyFont, Brushes.Black, Rect, sf)
                Rect.X = IncX + 450
                C1PdfDocument1.DrawString(TextBox7.Text, MyFont, Brushes.Black, Rect, sf)
            Else
                Rect.Y = IncY + 228
                Rect.X = IncX + 50
                C1PdfDocument1.DrawString(txtFederalID.Text, MyFont, Brushes.Black, Rect, sf)

                Rect.X = IncX + 250
                C1PdfDocument1.DrawString(TextBox5.Text, MyFont, Brushes.Black, Rect, sf)
                Rect.X = IncX + 350
                C1PdfDocument1.DrawString(TextBox6.Text, MyFont, Brushes.Black, Rect, sf)
                Rect.X = IncX + 450
                C1PdfDocument1.DrawString(TextBox7.Text, MyFont, Brushes.Black, Rect, sf)
            End If

            ' When chkFinalReturn is checked, an X is drawn at a fixed offset.
            If chkFinalReturn.Checked Then
                Rect.Y = IncY + 242
                Rect.X = IncX + 538
                C1PdfDocument1.DrawString("X", MyFont, Brushes.Black, Rect, sf)
            End If

            ' A type not listed here gets no X.
            Dim bTypeListed As Boolean = True
            ' CheckY is the row of type boxes from 1099-A to 1099-LS, and FinalY the row from
            ' 1099-LTC to 1099-S; only X changes within a row. Any other type, such as W-2, leaves
            ' bTypeListed False, so no X is drawn instead of one landing on the last field's
            ' position.
            Select Case cmb1099Form.SelectedItem.ToString()
                Case "1099-A"
                    Rect.X = IncX + 108
                    Rect.Y = IncY + CheckY
                Case "1099-CAP"
                    Rect.X = IncX + 175
                    Rect.Y = IncY + CheckY
                Case "1099-B"
                    Rect.X = IncX + 267
                    Rect.Y = IncY + CheckY
                Case "1099-C"
                    Rect.X = IncX + 298
                    Rect.Y = IncY + CheckY
                Case "1099-DIV"
                    Rect.X = IncX + 328
                    Rect.Y = IncY + CheckY
                Case "1099-G"
                    Rect.X = IncX + 360
                    Rect.Y = IncY + CheckY
                Case "1099-INT"
                    Rect.X = IncX + 455
                    Rect.Y = IncY + CheckY
                Case "1099-K"
                    Rect.X = IncX + 512
                    Rect.Y = IncY + CheckY
                Case "1099-LS"
                    Rect.X = IncX + 548
                    Rect.Y = IncY + CheckY
                Case "1099-LTC"
                    Rect.X = IncX + 108
                    Rect.Y = IncY + FinalY
                Case "1099-MISC"
                    Rect.X = IncX + 145
                    Rect.Y = IncY + FinalY
                Case "1099-NEC"
                    Rect.X = IncX + 175
                    Rect.Y = IncY + FinalY
                Case "1099-OID"
                    Rect.X = IncX + 203
                    Rect.Y = IncY + FinalY
                Case "1099-PATR"
                    Rect.X = IncX + 237
                    Rect.Y = IncY + FinalY
                Case "1099-Q"
                    Rect.X = IncX + 298
                    Rect.Y = IncY + FinalY
                Case "1099-R"
                    Rect.X = IncX + 328
                    Rect.Y = IncY + FinalY
                Case "1099-S"
                    Rect.X = IncX + 360
                    Rect.Y = IncY + FinalY
                Case Else
                    bTypeListed = False
            End Select
            If bTypeListed Then C1PdfDocument1.DrawString("X", MyFont, Brushes.Black, Rect, sf)

            ' TextBox8 and the date share the row at Y+420.
            Rect.Y = IncY + 420
            Rect.X = IncX + 360
            C1PdfDocument1.DrawString(TextBox8.Text, MyFont, Brushes.Black, Rect, sf)

            Rect.X = IncX + 510
            ' The date prints only when the control's value has non-empty text. A value whose text
            ' is empty, such as DBNull, skips the CDate conversion.
            If Len(c1DateEdit1.Value.ToString) > 0 Then
                C1PdfDocument1.DrawString(CDate(c1DateEdit1.Value).ToShortDateString, MyFont, Brushes.Black, Rect, sf)
            End If

            ' The file goes under the company's folder in the database path. Its fixed name is
            ' shared with ActPrint, so each print overwrites the last.
            Dim strFolder As String = g_strDatabasePath & g_strMyCompanyID & "\"
            Dim strRetFilename As String = strFolder & "Temp_Print_1096.pdf"
            C1PdfDocument1.Save(strRetFilename)
            ' The saved PDF opens in its associated viewer and is left on disk.
            Process.Start(strRetFilename)
        Catch ex As Exception
            MsgBox("Error occured while creating Fed 1096 Form..." + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The font is disposed whether or not the save succeeded.
            MyFont.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Produces a complete form: the year's page image is drawn first so the field text lands on
    ''' top. Positions are fixed here, because IncX and IncY stay 0 and no stored adjustment is
    ''' read.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim strRetFilename As String
        Dim MyFont1 As New Font("Courier New", 11)
        Dim MyFont2 As New Font("Courier New", 16)
        Dim strFolder As String

        Dim pic As Image = Nothing
        ' Uses the same year mapping as on load; for any other year pic stays Nothing.
        Select Case g_strYear - 2023
            Case 2
                pic = My.Resources.f1096_r_25
            Case 1
                pic = My.Resources.f1096_r_24
            Case 0
                pic = My.Resources.f1096_r_23
        End Select

        Dim IncX As Integer = 0
        Dim IncY As Integer = 0
        Dim Rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As StringFormat = New StringFormat

        C1PdfDocument1.Clear()

        ' The path is set before the Try so that Finally can delete the file even when drawing
        ' fails.
        strFolder = g_strDatabasePath & g_strMyCompanyID & "\"
        strRetFilename = strFolder & "Temp_Print_1096.pdf"
        Try
            C1PdfDocument1.DrawImage(pic, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            Rect = New RectangleF(IncX, IncY, 250, 25)
            ' Positions follow the overlay's layout moved to fit the drawn image, for example the
            ' name at Y+100 instead of Y+90.
            Rect.Y = IncY + 100
            Rect.X = IncX + 75
            C1PdfDocument1.DrawString(txtName.Text, MyFont1, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 110
            C1PdfDocument1.DrawString(TextBox9.Text, MyFont1, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 135
            C1PdfDocument1.DrawString(txtAddress1.Text, MyFont1, Brushes.Black, Rect, sf)
            Rect.Y = IncY + 145
            C1PdfDocument1.DrawString(txtAddress2.Text, MyFont1, Brushes.Black, Rect, sf)
            Rect.Y = IncY + 170
            C1PdfDocument1.DrawString(txtAddress3.Text, MyFont1, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 195
            Rect.X = IncX + 60
            C1PdfDocument1.DrawString(TextBox1.Text, MyFont1, Brushes.Black, Rect, sf)
            Rect.X = IncX + 260
            C1PdfDocument1.DrawString(txtPhone.Text, MyFont1, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 220
            Rect.X = IncX + 60
            C1PdfDocument1.DrawString(TextBox2.Text, MyFont1, Brushes.Black, Rect, sf)
            Rect.X = IncX + 260
            C1PdfDocument1.DrawString(TextBox3.Text, MyFont1, Brushes.Black, Rect, sf)

            ' Applies the same TextBox4 rule as the overlay, with the alternative identifier at
            ' X+152 and the federal ID at X+60.
            If cmb1099Form.SelectedItem.ToString = "W-2" Or cmb1099Form.SelectedItem.ToString = "W-2 Pre" Then
                Dim str As String = TextBox4.Text.Replace("-", "").Trim

                Rect.Y = IncY + 245
                If str.Length > 0 Then
                    Rect.X = IncX + 152
                    C1PdfDocument1.DrawString(TextBox4.Text, MyFont1, Brushes.Black, Rect, sf)
                Else
                    Rect.X = IncX + 60
                    C1PdfDocument1.DrawString(txtFederalID.Text, MyFont1, Brushes.Black, Rect, sf)
                End If

                Rect.X = IncX + 275
                C1PdfDocument1.DrawString(TextBox5.Text, MyFont1, Brushes.Black, Rect, sf)
                Rect.X = IncX + 350
                C1PdfDocument1.DrawString(TextBox6.Text, MyFont1, Brushes.Black, Rect, sf)
                Rect.X = IncX + 450
                C1PdfDocument1.DrawString(TextBox7.Text, MyFont1, Brushes.Black, Rect, sf)
            Else
                Rect.Y = IncY + 245
                Rect.X = IncX + 60
                C1PdfDocument1.DrawString(txtFederalID.Text, MyFont1, Brushes.Black, Rect, sf)

                Rect.X = IncX + 275
                C1PdfDocument1.DrawString(TextBox5.Text, MyFont1, Brushes.Black, Rect, sf)
                Rect.X = IncX + 350
                C1PdfDocument1.DrawString(TextBox6.Text, MyFont1, Brushes.Black, Rect, sf)
                Rect.X = IncX + 450
                C1PdfDocument1.DrawString(TextBox7.Text, MyFont1, Brushes.Black, Rect, sf)
            End If

            If chkFinalReturn.Checked Then
                Rect.Y = IncY + 255
                Rect.X = IncX + 555
                C1PdfDocument1.DrawString("X", MyFont1, Brushes.Black, Rect, sf)
            End If

            ' Type marks sit on rows Y+298 and Y+335 here, and unlisted types again get no X.
            Dim bTypeListed As Boolean = True
            Select Case cmb1099Form.SelectedItem.ToString()
                Case "1099-A"
                    Rect.X = IncX + 125
                    Rect.Y = IncY + 298
                Case "1099-CAP"
                    Rect.X = IncX + 187
                    Rect.Y = IncY + 298
                Case "1099-B"
                    Rect.X = IncX + 277
                    Rect.Y = IncY + 298
                Case "1099-C"
                    Rect.X = IncX + 310
                    Rect.Y = IncY + 298
                Case "1099-DIV"
                    Rect.X = IncX + 340
                    Rect.Y = IncY + 298
                Case "1099-G"
                    Rect.X = IncX + 370
                    Rect.Y = IncY + 298
                Case "1099-INT"
                    Rect.X = IncX + 463
                    Rect.Y = IncY + 298
                Case "1099-K"
                    Rect.X = IncX + 525
                    Rect.Y = IncY + 298
                Case "1099-LS"
                    Rect.X = IncX + 555
                    Rect.Y = IncY + 298
                Case "1099-LTC"
                    Rect.X = IncX + 125
                    Rect.Y = IncY + 335
                Case "1099-MISC"
                    Rect.X = IncX + 155
                    Rect.Y = IncY + 335
                Case "1099-NEC"
                    Rect.X = IncX + 185
                    Rect.Y = IncY + 335
                Case "1099-OID"
                    Rect.X = IncX + 215
                    Rect.Y = IncY + 335
                Case "1099-PATR"
                    Rect.X = IncX + 247
                    Rect.Y = IncY + 335
                Case "1099-Q"
                    Rect.X = IncX + 310
                    Rect.Y = IncY + 335
                Case "1099-R"
                    Rect.X = IncX + 340
                    Rect.Y = IncY + 335
                Case "1099-S"
                    Rect.X = IncX + 370
                    Rect.Y = IncY + 335
                Case Else
                    bTypeListed = False
            End Select
            If bTypeListed Then C1PdfDocument1.DrawString("X", MyFont1, Brushes.Black, Rect, sf)

            Rect.Y = IncY + 420
            Rect.X = IncX + 360
            C1PdfDocument1.DrawString(TextBox8.Text, MyFont1, Brushes.Black, Rect, sf)

            Rect.X = IncX + 510
            If Len(c1DateEdit1.Value.ToString) > 0 Then
                C1PdfDocument1.DrawString(CDate(c1DateEdit1.Value).ToShortDateString, MyFont1, Brushes.Black, Rect, sf)
            End If

            ' Draws a footer label in the 16-point font at an absolute position, outside the IncX
            ' and IncY scheme.
            Rect = New RectangleF(50, 600, 1000, 25)
            C1PdfDocument1.DrawString("public_1096_23.pdf", MyFont2, Brushes.Black, Rect, sf)

            C1PdfDocument1.Save(strRetFilename)
            ' Finally deletes the file once this call returns, and also after a failure.
            StartAndWaitProcess(strRetFilename)
        Catch ex As Exception
            MsgBox("Error occured while creating Fed 1096 Form..." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If IO.File.Exists(strRetFilename) Then My.Computer.FileSystem.DeleteFile(strRetFilename)
            ' Clearing leaves the shared document empty for the next print. Both fonts and the
            ' page image are disposed here.
            C1PdfDocument1.Clear()
            MyFont1.Dispose()
            MyFont2.Dispose()
            If pic IsNot Nothing Then pic.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Toggling the filter reloads the totals with or without the m_dblLimit threshold.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        RetrieveInfomation()
    End Sub
End Class
