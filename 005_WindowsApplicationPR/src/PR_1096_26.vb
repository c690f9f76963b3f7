' Builds a payer summary for the 1099 forms of the current year (g_Year) and prints it to PDF in
' two ways. On load it fills the company text boxes from a hashtable, fills the form-type combo
' and selects its first item, then totals the matching Main_1099 rows into TextBox5 (count),
' TextBox6 (federal amount) and TextBox7 (total amount). The text boxes are the only link between
' retrieval and printing, so whatever the user edits there is what gets printed.
' ActPrintOverlay_Click draws text alone at fixed point offsets for a pre-printed form and keeps
' the PDF. ActPrint_Click draws the full form image with text placed by scaling each text box's
' on-screen position, then deletes the PDF. Both share C1PdfDocument1 and clear it before drawing.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlServerCe
Imports System.Windows.Forms

Friend Class PR_1096_26
    Private Const m_dblLimit As Double = 600

    ''' <summary>
    ''' Sums and counts the Main_1099 rows whose Year equals g_Year and whose Type1099 equals the
    ''' selected combo item. It writes the results to TextBox5, TextBox6 and TextBox7, which both
    ''' print routines then read.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim TotalAmount As Decimal = 0
            Dim TotalFederalAmount As Decimal = 0
            Dim nCounterPerOverlayForm As Integer = 0
            ' The three boxes are cleared first and written only after the loop ends, so any
            ' failure in the query or loop leaves them empty rather than showing partial totals.
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""

            Dim db As MyDatabaseContext = _
                New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False 'For Read Only
            ' The query runs only when ToList is called. It reads cmb1099Form.SelectedItem, so a
            ' form type must already be selected; otherwise the exception lands in the Catch
            ' below.
            Dim result = From d In db.Main_1099 _
                Where d.Year = g_Year And d.Type1099 = cmb1099Form.SelectedItem.ToString()

            'Only produce amounts >= $600 unless CheckBox1 is checked
            For Each d In result.ToList()
                If Not Me.CheckBox1.Checked Then
                    ' A row counts if either amount reaches 600 on its own. For example,
                    ' FederalAmount 0 with TotalAmount 750 is included, while 599.99 for both is
                    ' skipped unless CheckBox1 is checked.
                    If d.FederalAmount >= 600 Or d.TotalAmount >= 600 Then
                        TotalFederalAmount = TotalFederalAmount + d.FederalAmount
                        TotalAmount = TotalAmount + d.TotalAmount
                        nCounterPerOverlayForm = nCounterPerOverlayForm + 1
                    End If
                Else
                    TotalFederalAmount = TotalFederalAmount + d.FederalAmount
                    TotalAmount = TotalAmount + d.TotalAmount
                    nCounterPerOverlayForm = nCounterPerOverlayForm + 1
                End If
            Next

            ' The Integer count is converted to text implicitly, so 3 qualifying rows shows as
            ' "3".
            TextBox5.Text = nCounterPerOverlayForm
            ' Decimal.Round uses round-half-to-even by default, so 1234.565 becomes 1234.56 and is
            ' shown as "1,234.56".
            TextBox6.Text = Decimal.Round(TotalFederalAmount, 2).ToString("#,##0.00")
            TextBox7.Text = Decimal.Round(TotalAmount, 2).ToString("#,##0.00")
        Catch ex As Exception
            MsgBox("Unable to retrieve the 1099 totals : " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Order matters here: the company fields are filled, then the combo, then the first item is
    ''' selected. Only after that can the totals be retrieved, because RetrieveInfomation filters on
    ''' the selected item.
    ''' </summary>
    Private Sub PR_1096_26_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        Select Case g_Year
            Case 2026
                ' Only 2026 sets a background image; for any other year the picture box keeps
                ' whatever image it already had.
                Me.C1PictureBox1.BackgroundImage = My.Resources.f1096_26
        End Select

        'Read the company information from database.

        Dim strCompanyStreet As String = String.Empty
        Dim strCommpanyRoom As String = String.Empty
        Dim CompanyHT As New Hashtable

        ' The hashtable is read by integer key: 0 federal ID, 1 name, 3 and 4 address lines, 5
        ' city, 6 state, 7 zip, 8 phone, and 9 to 12 for TextBox1 to TextBox4. Key 11 goes to
        ' TextBox2 and key 10 goes to TextBox3.
        RetrieveCompanyInfomation(CompanyHT)

        txtCompanyName.Text = CompanyHT(1)
        ' The two address lines are split into a street part and a room part, which are printed in
        ' separate columns.
        RetrieveRoomFromAddressLine(strCompanyStreet, strCommpanyRoom, CompanyHT(3), CompanyHT(4))
        txtCompanyStreet.Text = strCompanyStreet
        txtCompanyRoom.Text = strCommpanyRoom
        txtCompanyCity.Text = CompanyHT(5)
        txtCompanyState.Text = CompanyHT(6)
        txtCompanyZip.Text = CompanyHT(7)
        txtCompanyPhone.Text = CompanyHT(8)

        txtFederalID.Text = CompanyHT(0)
        TextBox1.Text = CompanyHT(9)
        TextBox2.Text = CompanyHT(11)
        TextBox3.Text = CompanyHT(10)
        TextBox4.Text = CompanyHT(12)

        Get1099FormList(Me.cmb1099Form)
        ' Get1099FormList must add at least one item; setting SelectedIndex to 0 on an empty combo
        ' throws, and Load has no handler for it.
        Me.cmb1099Form.SelectedIndex = 0

        RetrieveInfomation()
    End Sub

    Private Sub PR_1096_26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter sends a Tab keystroke, so Enter moves focus to the next control in
            ' tab order.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
       TextBox7.KeyPress, TextBox6.KeyPress

        ' Only digits, control keys such as Backspace, and "." are accepted; commas and minus
        ' signs are blocked. Char.IsNumber also lets through other Unicode numeric characters, and
        ' pasted text bypasses this check, which is why the Leave handler parses again.
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse _
                CStr(e.KeyChar) = ".") Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.Leave, TextBox6.Leave
        Dim currency As Decimal
        Try
            ' sender is an Object, so .Text is resolved at run time. The string is converted using
            ' the current culture, so "1,234.5" parses to 1234.5 and becomes "1,234.50". Text that
            ' cannot be parsed clears the box instead of keeping invalid input.
            currency = CType(sender.Text, Decimal)
            sender.Text = Decimal.Round(currency, 2).ToString("#,##0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Produces text only, with no form image, for printing onto a pre-printed form. Every position
    ''' is a fixed point value plus offsetx/offsety, which GetAdjustFormInformation reads from the
    ''' AdjustFormStr1096_26 resource so alignment can be shifted without changing these constants.
    ''' </summary>
    Private Sub ActPrintOverlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintOverlay.Click
        Dim MyFont As New Font("SimSun", 11)
        Dim offsetx As Integer = 0, offsety As Integer = 0
        Dim linespace As Integer = 315
        Dim rectCurF As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim strFmtCenter As New StringFormat

        Me.C1PdfDocument1.Clear()

        Try
            GetAdjustFormInformation(My.Resources.AdjustFormStr1096_26, offsetx, offsety)
            strFmtCenter.LineAlignment = System.Drawing.StringAlignment.Center
            strFmtCenter.Alignment = System.Drawing.StringAlignment.Near
            rectCurF = New RectangleF(offsetx, offsety, 250, 25)
            'Company's information
            rectCurF.Y = offsety + 90
            rectCurF.X = offsetx + 50
            Me.C1PdfDocument1.DrawString(Me.txtCompanyName.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.Y = offsety + 110
            Me.C1PdfDocument1.DrawString(Me.txtCompanyStreet.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.X = offsetx + 285
            Me.C1PdfDocument1.DrawString(Me.txtCompanyRoom.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.Y = offsety + 132
            rectCurF.X = offsetx + 50
            Me.C1PdfDocument1.DrawString(Me.txtCompanyCity.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.Y = offsety + 158
            Me.C1PdfDocument1.DrawString(Me.txtCompanyState.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.X = offsetx + 285
            Me.C1PdfDocument1.DrawString(Me.txtCompanyZip.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.Y = offsety + 178
            rectCurF.X = offsetx + 50
            Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.X = offsetx + 250
            Me.C1PdfDocument1.DrawString(Me.txtCompanyPhone.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.Y = offsety + 205
            rectCurF.X = offsetx + 50
            Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.X = offsetx + 250
            Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            ' For the two MISC1099 types, a non-empty TextBox4 replaces the federal ID and is
            ' drawn further right (x + 140 instead of x + 50). Every other form type prints the
            ' federal ID. The count and amount columns at x + 250, 350 and 450 are the same in
            ' both branches.
            If (Me.cmb1099Form.SelectedItem.ToString() = "MISC1099") Or (Me.cmb1099Form.SelectedItem.ToString() = "MISC1099-Normal") Then
                ' The literal marker text is stripped and the rest trimmed, so a box holding only
                ' that marker counts as empty.
                Dim str As String = Me.TextBox4.Text.Replace("代号", "").Trim()
                rectCurF.Y = offsety + 228
                If str.Length > 0 Then
                    rectCurF.X = offsetx + 140
                    Me.C1PdfDocument1.DrawString(Me.TextBox4.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
                Else
                    rectCurF.X = offsetx + 50
                    Me.C1PdfDocument1.DrawString(Me.txtFederalID.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
                End If
                rectCurF.X = offsetx + 250
                Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
                rectCurF.X = offsetx + 350
                Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
                rectCurF.X = offsetx + 450
                Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            Else
                rectCurF.Y = offsety + 228
                rectCurF.X = offsetx + 50
                Me.C1PdfDocument1.DrawString(Me.txtFederalID.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
                rectCurF.X = offsetx + 250
                Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
                rectCurF.X = offsetx + 350
                Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
                rectCurF.X = offsetx + 450
                Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            End If

            rectCurF.X = offsetx + 203
            rectCurF.Y = offsety + linespace
            Me.C1PdfDocument1.DrawString("", MyFont, Brushes.Black, rectCurF, strFmtCenter)
            rectCurF.Y = offsety + 430
            rectCurF.X = offsetx + 360
            Me.C1PdfDocument1.DrawString(Me.TextBox8.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.X = offsetx + 500
            ' The date is drawn only when the editor's value converts to a non-empty string; CDate
            ' then formats it with the current culture's short date pattern.
            If Len(Me.c1DateEdit1.Value.ToString) > 0 Then
                Me.C1PdfDocument1.DrawString(CDate(Me.c1DateEdit1.Value).ToShortDateString(), MyFont, Brushes.Black, rectCurF, strFmtCenter)
            End If

            Dim FoldPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
            Dim strNamePDFCurrent As String = FoldPath & "Payroll\TaxForms\Form1096_Overlay.pdf"
            ' The overlay is saved to a fixed name under the company's TaxForms folder and opened
            ' with the system's default handler for PDF files. It is not deleted afterwards, so
            ' each run overwrites the previous file.
            Me.C1PdfDocument1.Save(strNamePDFCurrent)

            Process.Start(strNamePDFCurrent)
        Catch ex As Exception
            MsgBox("Unable To Print overlay !" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Renders the whole form. The form image fills the page and each value is drawn where its text
    ''' box sits on screen, scaled to page points, so moving a text box in the designer moves the
    ''' printed field.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim rowcounter As Decimal
        Dim colcounter As Decimal
        Dim MyFont As New Font("SimSun", 11)
        Dim MyFont1 As New Font("SimSun", 16)
        Dim strNamePDFCurrent As String
        Me.C1PdfDocument1.Clear()
        Dim imgTaxForm As Image = Nothing
        Select Case g_Year
            Case 2026
                imgTaxForm = Image.FromFile(g_strPayrollImagePath & IO.Path.Combine("TaxForms", "fed-1096-26.jpg"))
        End Select
        Dim offsetx As Integer = 0, offsety As Integer = 0
        Dim rectCurF As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim strFmtCenter As New StringFormat
        Dim strFieldData As String
        ' rowcounter scales X and colcounter scales Y. A text box at Location (200, 300) is drawn
        ' at X = 200 × 0.725 = 145 and Y = 300 × 0.707 = 212.1, plus any offset.
        rowcounter = 0.725D
        colcounter = 0.707D

        ' The positions read below change with the panel's scroll. Scrolling back to the top keeps
        ' them aligned with the page image when the picture box has been scrolled upward.
        If Me.C1PictureBox1.Bounds.Location.Y < 0 Then
            Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
        End If

        Dim FoldPath As String = g_strDatabasePath & g_strMyCompanyID & "\Payroll\TaxForms\"
        Dim strNamePDF As String = FoldPath & "Form1096.pdf"
        ' The folder is created if it does not exist, so the Save further down has a place to
        ' write.
        If Not IO.Directory.Exists(FoldPath) Then IO.Directory.CreateDirectory(FoldPath)

        Try
            Me.C1PdfDocument1.DrawImage(imgTaxForm, Me.C1PdfDocument1.PageRectangle)
            strFmtCenter.LineAlignment = System.Drawing.StringAlignment.Center
            strFmtCenter.Alignment = System.Drawing.StringAlignment.Near
            rectCurF = New RectangleF(offsetx, offsety, 250, 25)

            'Company's information
            rectCurF.Y = offsety + (Me.txtCompanyName.Location.Y * colcounter)
            rectCurF.X = offsetx + (Me.txtCompanyName.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.txtCompanyName.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.Y = offsety + (Me.txtCompanyStreet.Location.Y * colcounter)
            rectCurF.X = offsetx + (Me.txtCompanyStreet.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.txtCompanyStreet.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.X = offsetx + (Me.txtCompanyRoom.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.txtCompanyRoom.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.Y = offsety + (Me.txtCompanyCity.Location.Y * colcounter)
            rectCurF.X = offsetx + (Me.txtCompanyCity.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.txtCompanyCity.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.Y = offsety + (Me.txtCompanyState.Location.Y * colcounter)
            rectCurF.X = offsetx + (Me.txtCompanyState.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.txtCompanyState.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.X = offsetx + (Me.txtCompanyZip.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.txtCompanyZip.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.Y = offsety + (Me.TextBox1.Location.Y * colcounter)
            rectCurF.X = offsetx + (Me.TextBox1.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.X = offsetx + (Me.txtCompanyPhone.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.txtCompanyPhone.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.Y = offsety + (Me.TextBox2.Location.Y * colcounter)
            rectCurF.X = offsetx + (Me.TextBox2.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.X = offsetx + (Me.TextBox3.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            strFieldData = Me.TextBox4.Text.Replace("代号", "").Trim()
            ' Uses the same rule as the overlay's MISC branch, but here it applies to every form
            ' type: a non-empty TextBox4 (after the marker is removed) is printed at its own
            ' position, and otherwise the federal ID is printed at its position.
            If strFieldData.Length > 0 Then
                rectCurF.Y = offsety + (Me.TextBox4.Location.Y * colcounter)
                rectCurF.X = offsetx + (Me.TextBox4.Location.X * rowcounter)
                Me.C1PdfDocument1.DrawString(Me.TextBox4.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            Else
                rectCurF.Y = offsety + (Me.txtFederalID.Location.Y * colcounter)
                rectCurF.X = offsetx + (Me.txtFederalID.Location.X * rowcounter)
                Me.C1PdfDocument1.DrawString(Me.txtFederalID.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)
            End If
            rectCurF.Y = offsety + (Me.TextBox5.Location.Y * colcounter)
            rectCurF.X = offsetx + (Me.TextBox5.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.X = offsetx + (Me.TextBox6.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            rectCurF.X = offsetx + (Me.TextBox7.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            ' The check mark is always drawn at RadioButton17's position, whatever the radio
            ' buttons' state. The −5 raises it slightly, and the date line below uses the same
            ' shift.
            rectCurF.Y = offsety + (Me.RadioButton17.Location.Y * colcounter) - 5
            rectCurF.X = offsetx + (Me.RadioButton17.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString("✔", MyFont, Brushes.Black, rectCurF, strFmtCenter)

            'Date
            rectCurF.Y = offsety + (Me.TextBox8.Location.Y * colcounter) - 5
            rectCurF.X = offsetx + (Me.TextBox8.Location.X * rowcounter)
            Me.C1PdfDocument1.DrawString(Me.TextBox8.Text, MyFont, Brushes.Black, rectCurF, strFmtCenter)

            ' A fixed 16-point line is drawn at (50, 600), independent of the control-based
            ' positions and offsets above.
            rectCurF = New RectangleF(50, 600, 1000, 25)
            Me.C1PdfDocument1.DrawString("B  Enter the amount reportd on each Form 1099 that you are attaching.", MyFont1, Brushes.Black, rectCurF, strFmtCenter)
            Me.C1PdfDocument1.Save(strNamePDF)

            StartAndWaitProcess(strNamePDF)

        Catch ex As Exception
            MsgBox("Unable To Print form : " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Finally block runs on success or failure: the saved PDF is deleted and the
            ' shared document cleared, so the next print or overlay starts from an empty page.
            If System.IO.File.Exists(strNamePDF) Then
                My.Computer.FileSystem.DeleteFile(strNamePDF)
            End If

            Me.C1PdfDocument1.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Toggling CheckBox1 reruns the totals, so the 600 threshold is applied or removed at once and
    ''' any hand edits in the amount boxes are overwritten.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        RetrieveInfomation()
    End Sub
End Class
