
''' <summary>
''' Edits one 1099-A entry for the vendor, year and form type held in globals. On load it picks a
''' background image by year, fills the box-number list, then loads company and vendor details and
''' any stored row through RetrieveInfomation. OK inserts a new Main_1099 row or updates the row
''' whose Id is g_My1099EntriesID, chosen by g_blnAddNewInformation. Both save paths copy the same
''' controls to the same fields and take VendorBoxAmount from GetBoxAmount, while the two amount
''' boxes filter keys and reformat to two decimals on leave.
''' </summary>
Friend Class Form_1099_A
    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            'prepare data
            Dim _My1099Entries As New Main_1099
            _My1099Entries.VendorID = g_MyVendorID
            _My1099Entries.Year = g_strYear
            _My1099Entries.Type1099 = g_My1099Form

            ' If no box is selected, SelectedItem is Nothing and ToString throws, so the Catch
            ' shows the message and the form stays open.
            _My1099Entries.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper + ""
            _My1099Entries.Void = IIf(chkVoid.Checked = True, True, False)
            _My1099Entries.Corrected = IIf(chkCorrected.Checked = True, True, False)


            _My1099Entries.Field1 = txtField1.Text
            _My1099Entries.Field2 = txtField2.Text
            _My1099Entries.Field4 = txtField4.Text
            ' The check box is stored as "X" or an empty string, and RetrieveInfomation ticks it
            ' again only when Field5 equals "X".
            _My1099Entries.Field5 = IIf(CheckBox1.Checked = True, "X", "")
            _My1099Entries.Field6 = txtField6_1.Text
            _My1099Entries.Field7 = txtField6_2.Text
            _My1099Entries.Field8 = txtField6_3.Text

            _My1099Entries.Payroll = False
            _My1099Entries.FederalAmount = 0
            _My1099Entries.VendorBoxAmount = GetBoxAmount()

            _My1099Entries.TotalAmount = 0
            _My1099Entries.CreateDate = Now()

            'save data
            db.Main_1099.InsertOnSubmit(_My1099Entries)
            db.SubmitChanges()
            ' Close runs only after SubmitChanges succeeds, so a failed insert leaves the user's
            ' input on screen for another try.
            Me.Close()

        Catch ex As Exception
            MsgBox("Failed to insert new infomation: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Shared by AddNewInfo and UpdateInfo, so the stored amount always follows the box selected at
    ''' save time.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        Dim Value As Decimal = 0
        ' Box A takes its amount from txtField2 and box B from txtField4. Any other box gives 0.
        ' ToDecimal reads the box text in the current culture, so "12.50" gives 12.5.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case ("A")
                Value = ToDecimal(txtField2.Text)
            Case ("B")
                Value = ToDecimal(txtField4.Text)
        End Select
        Return Value
    End Function
    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim nRecordId As Long = g_My1099EntriesID
            ' First throws when no row has this Id, so a missing record ends in the Catch message
            ' and the form stays open.
            Dim My1099 = (From p In db.Main_1099 Where p.Id = nRecordId).First

            If (My1099 IsNot Nothing) Then
                My1099.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper()
                My1099.Void = IIf(chkVoid.Checked = True, True, False)
                My1099.Corrected = IIf(chkCorrected.Checked = True, True, False)

                My1099.Field1 = txtField1.Text
                My1099.Field2 = txtField2.Text
                My1099.Field4 = txtField4.Text
                My1099.Field5 = IIf(CheckBox1.Checked = True, "X", "")

                My1099.Field6 = txtField6_1.Text
                My1099.Field7 = txtField6_2.Text
                My1099.Field8 = txtField6_3.Text

                My1099.FederalAmount = 0
                My1099.VendorBoxAmount = GetBoxAmount
                My1099.TotalAmount = 0

                My1099.ChangedDate = Now()
                db.SubmitChanges()
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("Failed to update new infomation: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub RetrieveInfomation()
        Try
            Dim companyInfo As New Hashtable
            ' The hashtable is read with integer keys; key 2 is not used here, and keys 5, 6 and 7
            ' are joined into one line as "a, b c".
            Call Module_1099.RetrieveCompanyInfomation(companyInfo)
            txtFederalID.Text = companyInfo.Item(0)
            txtName.Text = companyInfo.Item(1)
            txtAddress1.Text = companyInfo.Item(3)
            txtAddress2.Text = companyInfo.Item(4)
            txtAddress3.Text = companyInfo.Item(5) & ", " & companyInfo.Item(6) & " " & companyInfo.Item(7)
            txtPhone.Text = companyInfo.Item(8)

            Dim vVendor As New Hashtable
            Call Module_1099.RetrieveVendorInfomation(vVendor)
            txtVendorID.Text = vVendor.Item(0)
            txtVendorName.Text = vVendor.Item(1)
            txtVendorFederalID.Text = vVendor.Item(2)
            txtVendorAddress1.Text = vVendor.Item(3)
            txtVendorAddress2.Text = vVendor.Item(4)
            txtVendorAddress3.Text = vVendor.Item(5) + ", " + vVendor.Item(6) + " " + vVendor.Item(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' The row is only read to fill controls, so change tracking is turned off for this
            ' context.
            db.ObjectTrackingEnabled = False

            Dim nRecordId As Long = g_My1099EntriesID

            ' In add mode this lookup can throw; the Catch then skips the message because the flag
            ' is still True and only selects the first box.
            Dim _My1099Entries = (From p In db.Main_1099 Where p.Id = nRecordId).First
            If (_My1099Entries IsNot Nothing) Then
                Me.cmbBoxNumber.Text = _My1099Entries.BoxNumber

                Me.chkVoid.Checked = _My1099Entries.Void
                Me.chkCorrected.Checked = _My1099Entries.Corrected
                Me.txtField1.Text = _My1099Entries.Field1
                Me.txtField2.Text = _My1099Entries.Field2
                Me.txtField4.Text = _My1099Entries.Field4
                Me.CheckBox1.Checked = IIf(_My1099Entries.Field5 = "X", True, False)

                Me.txtField6_1.Text = _My1099Entries.Field6
                Me.txtField6_2.Text = _My1099Entries.Field7
                Me.txtField6_3.Text = _My1099Entries.Field8
            End If

            ' Cleared only after a full load, so OK updates the loaded row from now on instead of
            ' inserting a new one.
            g_blnAddNewInformation = False
        Catch ex As Exception
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Ensures SelectedItem is set, since both save paths call ToString on it.
            Me.cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub


    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_A_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' The string year is compared with integer cases. For 2025 and 2026 the full year is
        ' shown, for 2022 to 2024 Mid keeps the last two digits, so "2023" shows "23", and any
        ' other year leaves the designer image.
        Select Case g_strYear

            Case 2025, 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099a_25
                TextBox1.Visible = True
                TextBox1.Text = g_strYear

            Case 2022, 2023, 2024
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099a_22
                TextBox1.Visible = True
                TextBox1.Text = Mid(g_strYear, 3)

            Case 2021
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099a_21

            Case 2020
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099a_20

        End Select

        ' The list must be filled before RetrieveInfomation, so that SelectedIndex = 0 has an item
        ' to select.
        Call Module_1099.Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        Call RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        ' The flag decides between insert and update, and RetrieveInfomation sets it to False
        ' after a successful load.
        If (g_blnAddNewInformation = True) Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtField4.KeyPress, txtField2.KeyPress
        ' Digits, control keys such as Backspace, and "." pass. The Leave handler then normalises
        ' whatever text results.
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ".") Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(sender As Object, e As System.EventArgs) Handles txtField4.Leave, txtField2.Leave
        Try
            ' The Text is converted to Decimal in the current culture. Decimal.Round rounds half
            ' to even, so "12.345" becomes "12.34" and "7" becomes "7.00". Empty or non-numeric
            ' text throws, and the box is cleared.
            Dim newValue As Decimal = sender.Text
            sender.Text = Decimal.Round(newValue, 2).ToString("F")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_A_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into a Tab keystroke, so it moves focus to the next control.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

End Class
