' Provides the entry dialog for one 1099-OID record: loading picks a background image by year,
' fills the box-number list, shows the company and vendor details and, when a saved row matches
' g_My1099EntriesID, copies that row into the form. OK either inserts a new Main_1099 row or
' updates the matched row, depending on g_blnAddNewInformation, and closes the form only after the
' save succeeds. Amount boxes accept only digits, control keys and periods while typing, and are
' reformatted to two decimals when focus leaves them. The textbox-to-column mapping is written in
' AddNewInfo and UpdateInfo and read back in RetrieveInfomation, so all three must change
' together.
Imports C1.Win.C1Ribbon

Partial Class Form_1099_OID
    ''' <summary>
    ''' Builds a new row from the form and the global vendor, year and form type, then inserts it
    ''' through a fresh data context.
    ''' </summary>
    Private Sub AddNewInfo()
        Try
            Dim TempDatabaseContext As New MyDatabaseContext(g_strConnectionString)
            Dim NewRecord As New Main_1099
            NewRecord.VendorID = g_MyVendorID
            NewRecord.Year = g_strYear
            NewRecord.Type1099 = g_My1099Form
            ' If no box is selected, SelectedItem is Nothing and this line throws. The Catch then
            ' shows the message and the form stays open.
            NewRecord.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            ' Void and Corrected are stored as 1 or 0. RetrieveInfomation turns them back into
            ' Booleans, where any nonzero value reads as checked.
            NewRecord.Void = IIf(chkVoid.Checked = True, 1, 0)
            NewRecord.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
            NewRecord.Field1 = txtField1.Text & ""
            NewRecord.Field2 = txtField2.Text & ""
            NewRecord.Field3 = txtField3.Text & ""
            NewRecord.Field4 = txtField4.Text & ""
            NewRecord.Field5 = txtField5.Text & ""
            NewRecord.Field6 = txtField6.Text & ""
            NewRecord.Field7 = txtField7_1.Text & ""
            NewRecord.Field8 = txtField7_2.Text & ""
            NewRecord.Field9 = txtField7_3.Text & ""
            ' From here the mapping is not one-to-one by number: Field10 and Field11 hold boxes 8
            ' and 9, Field12 to Field17 hold the 11_x, 12_x and 13_x boxes, and Field20 and
            ' Field21 hold boxes 10 and 11.
            NewRecord.Field10 = txtField8.Text & ""
            NewRecord.Field11 = txtField9.Text & ""
            NewRecord.Field12 = txtField11_1.Text & ""
            NewRecord.Field13 = txtField12_1.Text & ""
            NewRecord.Field14 = txtField13_1.Text & ""
            NewRecord.Field15 = txtField11_2.Text & ""
            NewRecord.Field16 = txtField12_2.Text & ""
            NewRecord.Field17 = txtField13_2.Text & ""
            ' Checkboxes are saved as "X" or an empty string, and on load only an exact "X" counts
            ' as checked.
            NewRecord.Field18 = IIf(CheckBox1.Checked = True, "X", "")
            NewRecord.Field19 = IIf(CheckBox2.Checked = True, "X", "")
            NewRecord.Field20 = txtField10.Text & ""
            NewRecord.Field21 = txtField11.Text & ""

            With NewRecord
                .Payroll = False
                .FederalAmount = ToDecimal(txtField4.Text)
                ' Stores the amount of the box chosen in the combo, so it depends on the same box
                ' text that was saved above.
                .VendorBoxAmount = GetBoxAmount()
                ' Only boxes 1, 2, 5, 6 and 8 are summed. ToDecimal reads the box text in the current
                ' culture and gives 0 for empty text, so 100.00, 25.50, "", 10 and 4.50 give 140.00.
                .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text)
                .CreateDate = Now
            End With

            ' The row is written only by SubmitChanges. If that fails, the Catch keeps the form
            ' open, so the user can retry.
            TempDatabaseContext.Main_1099.InsertOnSubmit(NewRecord)
            TempDatabaseContext.SubmitChanges()

            Me.Close()
        Catch ex As Exception
            MsgBox("Error occurred while saving new information to database. Please contact administrator for assistance" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub 'AddNewInfo
    ''' <summary>
    ''' Returns the amount of the textbox that matches the selected box. For example, "1A" with
    ''' "250.00" in txtField1 gives 250.00, while any item not listed here, such as box 7 or 11,
    ''' gives 0.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0
        ' Upper-casing lets a lower-case "1a" match the "1A" case.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1A"
                GetBoxAmount = ToDecimal(txtField1.Text)
            Case "2"
                GetBoxAmount = ToDecimal(txtField2.Text)
            Case "3"
                GetBoxAmount = ToDecimal(txtField3.Text)
            Case "4"
                GetBoxAmount = ToDecimal(txtField4.Text)
            Case "5"
                GetBoxAmount = ToDecimal(txtField5.Text)
            Case "6"
                GetBoxAmount = ToDecimal(txtField6.Text)
            Case "8"
                GetBoxAmount = ToDecimal(txtField8.Text)
            Case "9"
                GetBoxAmount = ToDecimal(txtField9.Text)
            Case "10"
                GetBoxAmount = ToDecimal(txtField10.Text)
        End Select
    End Function 'GetBoxAmount
    ''' <summary>
    ''' Loads the row with change tracking on, overwrites its fields from the form and saves it.
    ''' CreateDate is left as it was and only ChangedDate is set.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim lngEntriesID As Long
            Dim TempDatabaseContext As New MyDatabaseContext(g_strConnectionString)
            lngEntriesID = g_My1099EntriesID
            ' First throws when no row has this Id. That exception lands in the Catch, which
            ' reports the error and leaves the form open.
            Dim EditRecord = (From c In TempDatabaseContext.Main_1099 Where c.Id.Equals(lngEntriesID)).First()
            If Not EditRecord Is Nothing Then
                EditRecord.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                EditRecord.Void = IIf(chkVoid.Checked = True, 1, 0)
                EditRecord.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                EditRecord.Field1 = txtField1.Text
                EditRecord.Field2 = txtField2.Text
                EditRecord.Field3 = txtField3.Text
                EditRecord.Field4 = txtField4.Text
                EditRecord.Field5 = txtField5.Text
                EditRecord.Field6 = txtField6.Text
                EditRecord.Field7 = txtField7_1.Text
                EditRecord.Field8 = txtField7_2.Text
                EditRecord.Field9 = txtField7_3.Text
                EditRecord.Field10 = txtField8.Text
                EditRecord.Field11 = txtField9.Text
                EditRecord.Field12 = txtField11_1.Text
                EditRecord.Field13 = txtField12_1.Text
                EditRecord.Field14 = txtField13_1.Text
                EditRecord.Field15 = txtField11_2.Text
                EditRecord.Field16 = txtField12_2.Text
                EditRecord.Field17 = txtField13_2.Text
                EditRecord.Field18 = IIf(CheckBox1.Checked = True, "X", "")
                EditRecord.Field19 = IIf(CheckBox2.Checked = True, "X", "")
                EditRecord.Field20 = txtField10.Text
                EditRecord.Field21 = txtField11.Text
                EditRecord.FederalAmount = ToDecimal(txtField4.Text)
                EditRecord.VendorBoxAmount = GetBoxAmount()
                EditRecord.TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text)
                EditRecord.ChangedDate = Now
                TempDatabaseContext.SubmitChanges()
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("Error occurred while updating the database. Please contact administrator for assistance" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub 'UpdateInfo
    ''' <summary>
    ''' Fills the read-only company and vendor fields, then the record fields. A failure here also
    ''' decides which mode the form is left in.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim lngEntriesID As Long
            Dim hsInfo As New Hashtable

            'Edit Information
            RetrieveCompanyInfomation(hsInfo)

            'Company's Federal ID Number
            txtFederalID.Text = hsInfo(0)

            'Company's Name
            txtName.Text = hsInfo(1)

            'Company's Address1
            txtAddress1.Text = hsInfo(3)

            'Company's Address2
            txtAddress2.Text = hsInfo(4)

            'Company's Address3
            txtAddress3.Text = (hsInfo(5) & ", " & hsInfo(6)) & "  " & hsInfo(7)

            'Company's Phone
            txtPhone.Text = hsInfo(8)

            'Retrieve Vendor information here

            Dim htVendor As New Hashtable
            ' Vendor values are read from keys 0 to 7 of the table, with 5, 6 and 7 joined as "5,
            ' 6  7" using a comma and two spaces.
            RetrieveVendorInfomation(htVendor)


            'Vendor ID
            txtVendorID.Text = htVendor(0)

            'Vendor Name
            txtVendorName.Text = htVendor(1)

            'Federal ID
            txtVendorFederalID.Text = htVendor(2)

            'Address1
            txtVendorAddress1.Text = htVendor(3)

            'Address2
            txtVendorAddress2.Text = htVendor(4)

            'Address3
            txtVendorAddress3.Text = htVendor(5) + ", " + htVendor(6) + "  " + htVendor(7)

            'Get Information from database
            Dim TempDatabaseContext As New MyDatabaseContext(g_strConnectionString)
            ' The record is only read here, so tracking is switched off. UpdateInfo uses its own
            ' context, which tracks changes.
            TempDatabaseContext.ObjectTrackingEnabled = False
            lngEntriesID = g_My1099EntriesID
            ' If no row matches, First throws and control goes straight to the Catch, which skips
            ' loading the fields.
            Dim EntriesRecord = (From c In TempDatabaseContext.Main_1099 Where c.Id.Equals(lngEntriesID)).First()
            If Not EntriesRecord Is Nothing Then
                cmbBoxNumber.Text = EntriesRecord.BoxNumber
                chkVoid.Checked = EntriesRecord.Void
                chkCorrected.Checked = EntriesRecord.Corrected
                txtField1.Text = EntriesRecord.Field1
                txtField2.Text = EntriesRecord.Field2
                txtField3.Text = EntriesRecord.Field3
                txtField4.Text = EntriesRecord.Field4
                txtField5.Text = EntriesRecord.Field5
                txtField6.Text = EntriesRecord.Field6
                txtField7_1.Text = EntriesRecord.Field7
                txtField7_2.Text = EntriesRecord.Field8
                txtField7_3.Text = EntriesRecord.Field9
                txtField8.Text = EntriesRecord.Field10
                txtField9.Text = EntriesRecord.Field11
                txtField10.Text = EntriesRecord.Field20
                txtField11.Text = EntriesRecord.Field21
                txtField11_1.Text = EntriesRecord.Field12
                txtField12_1.Text = EntriesRecord.Field13
                txtField13_1.Text = EntriesRecord.Field14
                txtField11_2.Text = EntriesRecord.Field15
                txtField12_2.Text = EntriesRecord.Field16
                txtField13_2.Text = EntriesRecord.Field17
                CheckBox1.Checked = IIf(EntriesRecord.Field18 = "X", True, False)
                CheckBox2.Checked = IIf(EntriesRecord.Field19 = "X", True, False)
            End If
            ' Reached only after a matching row loaded. The flag is cleared, so OK will update
            ' that row even if the form was opened to add one.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In edit mode a failed load shows the error and disables OK, so stale or empty fields
            ' cannot overwrite the row. In add mode the failure is silent.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' This gives a new entry a default box. It needs the list filled by
            ' Get1099BoxNumberList, which runs before this method.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub 'RetrieveInfomation
    Private Sub Form_1099_OID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' g_strYear is compared as a number. A year from 2024 to 2026 shows the full year, while
        ' 2020 to 2023 shows the last two digits, so "2022" gives "22". Any other year changes
        ' neither the background nor TextBox1.
        Select Case g_strYear
            Case 2024 To 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099oid_24
                TextBox1.Visible = True
                TextBox1.Text = g_strYear
            Case 2020 To 2023
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099oid_23
                TextBox1.Visible = True
                TextBox1.Text = Mid(g_strYear, 3, 2)
        End Select

        ' The list must be filled before RetrieveInfomation, because that method sets the combo's
        ' Text or SelectedIndex.
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()
    End Sub 'Form_1099_OID_Load
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub 'ActCancel_Click
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' The flag is set outside this form and may have been cleared by RetrieveInfomation during
        ' load.
        If g_blnAddNewInformation = True Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub 'ActOk_Click
    Private Sub TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1.KeyPress, txtField2.KeyPress, txtField3.KeyPress, txtField4.KeyPress, txtField5.KeyPress, txtField6.KeyPress, txtField8.KeyPress, txtField9.KeyPress, txtField10.KeyPress, txtField11.KeyPress, txtField13_1.KeyPress, txtField13_2.KeyPress
        ' Char.IsControl lets Backspace and similar keys through. More than one period can still
        ' be typed; the Leave handler then clears the text.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
        Else
            e.Handled = True
        End If
    End Sub 'TextaAmountBox_KeyPress
    Private Sub TextaAmountBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtField1.Leave, txtField2.Leave, txtField3.Leave, txtField4.Leave, txtField5.Leave, txtField6.Leave, txtField8.Leave, txtField9.Leave, txtField10.Leave, txtField11.Leave, txtField13_1.Leave, txtField13_2.Leave
        Try
            ' CDec parses in the current culture and throws on empty or unparsable text, which
            ' clears the box. Decimal.Round rounds halves to even, so "12.345" becomes "12.34" and
            ' "7" becomes "7.00".
            Dim dblAmount As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(dblAmount, 2).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub 'TextaAmountBox_Leave
    Private Sub Form_1099_OID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order. The form gets KeyDown for keys
            ' typed in child controls only when its KeyPreview property is on.
            SendKeys.Send("{TAB}")
        End If
    End Sub 'Form_1099_OID_KeyDown
End Class
