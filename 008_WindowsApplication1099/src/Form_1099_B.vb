' Edits one 1099-B entry on a form laid over an image of the printed return, saving it as a
' Main_1099 row. Load picks the year's background, fills the box list, then RetrieveInfomation
' shows company and vendor details and, when a row matches g_My1099EntriesID, fills the controls.
' OK calls AddNewInfo or UpdateInfo depending on the shared g_blnAddNewInformation flag, which a
' successful load clears. Both save paths copy controls to the same numbered FieldN columns and
' share GetBoxAmount. Amount boxes are filtered on each key press and reformatted on Leave.
Partial Class Form_1099_B
#Region "Procedure:AddNewInfo()"
    ''***********************************************************
    '' Procedure: AddNewInfo()
    '' Purpose: To add information to the database.
    ''***********************************************************
    Private Sub AddNewInfo()
        ' Any failure here, including a null SelectedItem or a database error, skips Me.Close, so
        ' the form stays open with the user's input after the message.
        Try
            ' Each save uses its own context, separate from the read-only one RetrieveInfomation
            ' opens.
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim mainTable As Main_1099
            mainTable = New Main_1099
            ' Vendor, year and form type come from shared globals, not from controls; UpdateInfo
            ' never rewrites them.
            mainTable.VendorID = g_MyVendorID
            mainTable.Year = g_strYear
            mainTable.Type1099 = g_My1099Form
            ' Stored upper-cased, so a list entry "1b" is saved as "1B" and matches the labels
            ' GetBoxAmount tests.
            mainTable.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            ' The checkbox becomes a numeric flag, 1 or 0; RetrieveInfomation turns it back into
            ' Checked.
            mainTable.Void = IIf(chkVoid.Checked, 1, 0)
            mainTable.Corrected = IIf(chkCorrected.Checked, 1, 0)
            ' The control-to-column mapping must stay identical to UpdateInfo and mirrored in
            ' RetrieveInfomation, or a saved value reloads into the wrong box.
            mainTable.Field1 = txtField0.Text
            mainTable.Field2 = txtField1.Text
            mainTable.Field3 = txtField1a.Text
            mainTable.Field4 = txtField1b.Text
            mainTable.Field5 = txtField1c.Text
            mainTable.Field6 = txtField1d.Text
            ' Checkbox columns hold "X" when ticked and an empty string otherwise;
            ' RetrieveInfomation treats only "X" as ticked.
            mainTable.Field7 = IIf(CheckBox3.Checked, "X", "")
            mainTable.Field8 = IIf(CheckBox4.Checked, "X", "")
            mainTable.Field9 = txtField1e.Text
            mainTable.Field10 = txtField1f.Text
            mainTable.Field11 = txtField1g.Text
            mainTable.Field12 = txtField4.Text
            mainTable.Field13 = txtField8.Text
            mainTable.Field14 = txtField9.Text
            mainTable.Field15 = txtField10.Text
            mainTable.Field16 = txtField11.Text
            mainTable.Field17 = txtField13.Text
            mainTable.Payroll = 0 'Checking box does not exist
            mainTable.Field18 = IIf(CheckBox5.Checked, "X", "")
            mainTable.Field19 = IIf(CheckBox6.Checked, "X", "")
            mainTable.Field20 = IIf(CheckBox7.Checked, "X", "")
            mainTable.Field21 = IIf(CheckBox8.Checked, "X", "")
            mainTable.Field22 = IIf(CheckBox1.Checked, "X", "")
            mainTable.Field23 = IIf(CheckBox2.Checked, "X", "")
            mainTable.Field24 = txtField14_1.Text
            mainTable.Field25 = txtField15_1.Text
            mainTable.Field26 = txtField16_1.Text
            mainTable.Field27 = txtField14_2.Text
            mainTable.Field28 = txtField15_2.Text
            mainTable.Field29 = txtField16_2.Text
            mainTable.Field30 = IIf(CheckBox9.Checked, "X", "")  'holder
            mainTable.Field31 = IIf(CheckBox10.Checked, "X", "") 'holder
            mainTable.Field32 = IIf(CheckBox11.Checked, "X", "") 'holder
            ' ToDecimal reads the box text in the current culture, as Leave formats it and the
            ' print reads it. For example, "1,234.50" becomes 1234.5, and empty text becomes 0.
            mainTable.FederalAmount = ToDecimal(txtField4.Text)
            ' Picks the one amount named by the selected box label, or 0 for a label GetBoxAmount
            ' does not list.
            mainTable.VendorBoxAmount = GetBoxAmount()
            ' Sums the 1d and 13 boxes, for example "1,000.00" and "50.00" give 1050.
            mainTable.TotalAmount = ToDecimal(txtField1d.Text) + ToDecimal(txtField13.Text)
            mainTable.CreateDate = Now
            ' Field33 is only written for years after 2018; for earlier years the new row keeps
            ' the column's default.
            If g_strYear > 2018 Then
                mainTable.Field33 = IIf(CheckBox12.Checked, "X", "")
            End If
            ' The row is only queued until SubmitChanges runs; the insert happens there.
            db.Main_1099.InsertOnSubmit(mainTable)
            db.SubmitChanges()
            ' Closing only after a successful submit keeps the form open whenever the insert
            ' fails.
            Me.Close()
        Catch ex As Exception
            ' ex.Message is shown as is, so the user sees the database or conversion text.
            MsgBox("Error 999: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
#End Region

#Region "Function:GetBoxAmount()"
    ''***********************************************************
    '' Function: GetBoxAmount()
    '' Purpose: To get the box amount on the form.
    ''***********************************************************
    Private Function GetBoxAmount() As Decimal
        ' Starts at 0 so a label outside the cases below yields 0, not an error.
        Dim boxAmount As Decimal = 0
        ' Called from both save paths; a null SelectedItem throws here and reaches their Catch
        ' blocks. For example "2" reads txtField4 and "7" reads txtField13.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1A"
                boxAmount = ToDecimal(txtField1d.Text)
            Case "1B"
                boxAmount = ToDecimal(txtField1e.Text)
            Case "1C"
                boxAmount = ToDecimal(txtField1g.Text)
            Case "2"
                boxAmount = ToDecimal(txtField4.Text)
            Case "3"
                boxAmount = ToDecimal(txtField8.Text)
            Case "4"
                boxAmount = ToDecimal(txtField9.Text)
            Case "5"
                boxAmount = ToDecimal(txtField10.Text)
            Case "6"
                boxAmount = ToDecimal(txtField11.Text)
            Case "7"
                boxAmount = ToDecimal(txtField13.Text)
        End Select
        ' Returns the parsed amount of the chosen box, so a blank chosen box gives 0.
        Return boxAmount
    End Function
#End Region

#Region "Procedure:UpdateInfo()"
    ''***********************************************************
    '' Procedure: UpdateInfo()
    '' Purpose: To update the information in the database.
    ''***********************************************************
    Private Sub UpdateInfo()
        ' Updates the row loaded for g_My1099EntriesID, reached only after a successful load
        ' cleared the add flag.
        Try
            Dim my1099ID As Long
            Dim db As New MyDatabaseContext(g_strConnectionString)
            my1099ID = g_My1099EntriesID
            ' First throws when no row has this Id, which lands in the Catch below and leaves the
            ' form open.
            Dim mainTable = (From list In db.Main_1099 Where list.Id.Equals(my1099ID)).First
            If Not mainTable Is Nothing Then
                With mainTable
                    ' Only box, flags, fields, amounts and ChangedDate are rewritten; CreateDate
                    ' and the vendor, year and type keys keep their inserted values.
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked, 1, 0)
                    .Field1 = txtField0.Text
                    .Field2 = txtField1.Text
                    .Field3 = txtField1a.Text
                    .Field4 = txtField1b.Text
                    .Field5 = txtField1c.Text
                    .Field6 = txtField1d.Text
                    .Field7 = IIf(CheckBox3.Checked, "X", "")
                    .Field8 = IIf(CheckBox4.Checked, "X", "")
                    .Field9 = txtField1e.Text
                    .Field10 = txtField1f.Text
                    .Field11 = txtField1g.Text
                    .Field12 = txtField4.Text
                    .Field13 = txtField8.Text
                    .Field14 = txtField9.Text
                    .Field15 = txtField10.Text
                    .Field16 = txtField11.Text
                    .Field17 = txtField13.Text
                    .Field18 = IIf(CheckBox5.Checked, "X", "")
                    .Field19 = IIf(CheckBox6.Checked, "X", "")
                    .Field20 = IIf(CheckBox7.Checked, "X", "")
                    .Field21 = IIf(CheckBox8.Checked, "X", "")
                    .Field22 = IIf(CheckBox1.Checked, "X", "")
                    .Field23 = IIf(CheckBox2.Checked, "X", "")
                    .Field24 = txtField14_1.Text
                    .Field25 = txtField15_1.Text
                    .Field26 = txtField16_1.Text
                    .Field27 = txtField14_2.Text
                    .Field28 = txtField15_2.Text
                    .Field29 = txtField16_2.Text
                    .Field30 = IIf(CheckBox9.Checked, "X", "")  'holder
                    .Field31 = IIf(CheckBox10.Checked, "X", "") 'holder
                    .Field32 = IIf(CheckBox11.Checked, "X", "") 'holder
                    ' For years up to 2018 Field33 keeps whatever value it already holds.
                    If g_strYear > 2018 Then
                        .Field33 = IIf(CheckBox12.Checked, "X", "")
                    End If
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1d.Text) + ToDecimal(txtField13.Text)
                    ' ChangedDate marks edits, while CreateDate is set only on insert.
                    .ChangedDate = Now
                End With
                ' The context tracks the loaded row, so assigning its properties is enough for
                ' SubmitChanges to write an UPDATE.
                db.SubmitChanges()
            End If
            ' The form closes after a successful submit, and also when the Nothing check skips the
            ' write.
            Me.Close()
        Catch ex As Exception
            MsgBox("Error 999: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
#End Region

#Region "Procedure:RetrieveInfomation()"
    ''***********************************************************
    '' Procedure: RetrieveInfomation()
    '' Purpose: To retrieve information in the database.
    ''***********************************************************
    Private Sub RetrieveInfomation()
        Try
            Dim info1099ID As Long
            ' Company entries are read by integer key 0 to 8, skipping key 2.
            Dim info As New Hashtable
            ' Company and vendor panels are filled before the 1099 lookup, so they still show when
            ' that lookup throws.
            Call RetrieveCompanyInfomation(info)
            txtFederalID.Text = info.Item(0)
            txtName.Text = info.Item(1)
            txtAddress1.Text = info.Item(3)
            txtAddress2.Text = info.Item(4)
            ' City, state and postal parts from keys 5, 6 and 7 become one line, for example
            ' "City, ST 12345".
            txtAddress3.Text = info.Item(5) & ", " & info.Item(6) & " " & info.Item(7)
            txtPhone.Text = info.Item(8)

            ' Vendor entries use keys 0 to 7, with key 2 as the vendor's federal ID.
            Dim vendorinfo As New Hashtable
            Call RetrieveVendorInfomation(vendorinfo)
            txtVendorID.Text = vendorinfo.Item(0)
            txtVendorName.Text = vendorinfo.Item(1)
            txtVendorFederalID.Text = vendorinfo.Item(2)
            txtVendorAddress1.Text = vendorinfo.Item(3)
            txtVendorAddress2.Text = vendorinfo.Item(4)
            txtVendorAddress3.Text = vendorinfo.Item(5) + ", " + vendorinfo.Item(6) + " " + vendorinfo.Item(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads; the row is never saved through it.
            db.ObjectTrackingEnabled = False
            info1099ID = g_My1099EntriesID
            Dim mainTable = (From list In db.Main_1099 Where list.Id.Equals(info1099ID)).First
            If Not mainTable Is Nothing Then
                With mainTable
                    ' Setting Text selects the matching list entry, which is why
                    ' Get1099BoxNumberList must run before this call.
                    cmbBoxNumber.Text = mainTable.BoxNumber
                    ' The stored numeric flag converts to Boolean, so any nonzero Void or
                    ' Corrected value ticks the box.
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    txtField0.Text = .Field1
                    txtField1.Text = .Field2
                    txtField1a.Text = .Field3
                    txtField1b.Text = .Field4
                    txtField1c.Text = .Field5
                    txtField1d.Text = .Field6
                    txtField1e.Text = .Field9
                    txtField1f.Text = .Field10
                    txtField1g.Text = .Field11
                    txtField4.Text = .Field12
                    txtField8.Text = .Field13
                    txtField9.Text = .Field14
                    txtField10.Text = .Field15
                    txtField11.Text = .Field16
                    txtField13.Text = .Field17
                    ' Only an exact "X" ticks a checkbox; an empty or null column leaves it clear.
                    CheckBox5.Checked = IIf(.Field18 = "X", True, False)
                    CheckBox6.Checked = IIf(.Field19 = "X", True, False)
                    CheckBox7.Checked = IIf(.Field20 = "X", True, False)
                    CheckBox8.Checked = IIf(.Field21 = "X", True, False)
                    CheckBox3.Checked = IIf(.Field7 = "X", True, False)
                    CheckBox4.Checked = IIf(.Field8 = "X", True, False)
                    CheckBox1.Checked = IIf(.Field22 = "X", True, False)
                    CheckBox2.Checked = IIf(.Field23 = "X", True, False)
                    txtField14_1.Text = mainTable.Field24
                    txtField15_1.Text = mainTable.Field25
                    txtField16_1.Text = mainTable.Field26
                    txtField14_2.Text = mainTable.Field27
                    txtField15_2.Text = mainTable.Field28
                    txtField16_2.Text = mainTable.Field29
                    CheckBox9.Checked = IIf(.Field30 = "X", True, False)
                    CheckBox10.Checked = IIf(.Field31 = "X", True, False)
                    CheckBox11.Checked = IIf(.Field32 = "X", True, False)
                    ' Same year rule as the save paths, so CheckBox12 is left as designed for
                    ' years up to 2018.
                    If g_strYear > 2018 Then
                        CheckBox12.Checked = IIf(.Field33 = "X", True, False)
                    End If
                End With
            End If
            ' Reached only when the lookup found a row, so a match switches OK to update mode even
            ' when the form opened for adding.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In add mode a failed lookup, such as First finding no row, is expected and silent;
            ' in edit mode the message shows and OK is disabled so nothing is saved over the
            ' stored entry.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Defaults to the first box on any failure; this needs the list filled by Load, or
            ' index 0 is out of range.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub
#End Region

#Region "Procedure:ActCancel_Click"
    ''***********************************************************
    '' Procedure: ActCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    '' Purpose: To close the form
    ''***********************************************************
    Private Sub ActCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "Procedure:Form_1099_B_KeyDown"
    ''***********************************************************
    '' Procedure: Form_1099_B_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
    '' Purpose: To Do fucntion of Enter and Tab
    ''***********************************************************
    Private Sub Form_1099_B_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter moves focus to the next control, like Tab, so the keyboard walks through the
            ' boxes.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region

#Region "Procedure:Form_1099_Load"
    ''***********************************************************
    '' Procedure: Form_1099_B_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    '' Purpose: Loading the form and setting up the default values
    ''***********************************************************
    Private Sub Form_1099_B_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        ' Years 2020 to 2025 get their own background image; any other year keeps the one set in
        ' the designer.
        Select Case g_strYear
            Case 2025
                SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099b_25
            Case 2024
                SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099b_24
            Case 2023
                SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099b_23
            Case 2022
                SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099b_22
            Case 2021
                SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099b_21
            Case 2020
                SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099b_20
        End Select
        ' The box list must be filled before RetrieveInfomation, which selects an entry by text or
        ' falls back to index 0.
        Call Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        'call function
        Call RetrieveInfomation()
    End Sub
#End Region

#Region "Procedure:ActOk_Click"
    ''***********************************************************
    '' Procedure: ActOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    '' Purpose: To do OK function
    ''***********************************************************
    Private Sub ActOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ActOk.Click
        'call function
        If g_blnAddNewInformation Then
            ' The flag was cleared by a successful load, so a found row is updated rather than
            ' inserted twice.
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub
#End Region

#Region "Procedure:txtAmountBox_KeyPress"
    ''***********************************************************
    '' Procedure: TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    '' Purpose: To do key press in the amount TextBox
    ''***********************************************************
    Private Sub TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField16_2.KeyPress, txtField16_1.KeyPress, txtField4.KeyPress, txtField11.KeyPress, txtField13.KeyPress, txtField10.KeyPress, txtField9.KeyPress, txtField1g.KeyPress, txtField1f.KeyPress, txtField1e.KeyPress, txtField1d.KeyPress
        ' Only digits, control keys such as Backspace, and "." get through; commas are not typed
        ' but are added on Leave.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then

        Else
            ' Handled discards the key, so the character never reaches the box.
            e.Handled = True
        End If
    End Sub

    Private Sub txtField8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField8.KeyPress
        ' Box 3 also accepts "-", so only this amount may be entered negative, for example "-25"
        ' becomes "-25.00" on Leave.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." OrElse e.KeyChar = "-" Then

        Else
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Procedure:TextaAmountBox_Leave"
    ''***********************************************************
    '' Procedure: TextaAmountBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
    '' Purpose: To do leave event in amount textbox
    ''***********************************************************
    Private Sub TextaAmountBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtField16_2.Leave, txtField16_1.Leave, txtField4.Leave, txtField11.Leave, txtField13.Leave, txtField10.Leave, txtField9.Leave, txtField8.Leave, txtField1g.Leave, txtField1f.Leave, txtField1e.Leave, txtField1d.Leave
        Try
            ' CDec parses with the current culture, like ToDecimal on save. Empty text, a second "."
            ' or other unparsable text throws and clears the box.
            Dim dblTotalAmount As Decimal = CDec(sender.Text)
            ' Rounds to two places with Decimal.Round's default to-even rule, then adds group
            ' separators. For example "1234.5" becomes "1,234.50" and "2.345" becomes "2.34".
            sender.Text = Decimal.Round(dblTotalAmount, 2).ToString("###,###,###,##0.00")
        Catch ex As Exception
            ' Failed parses, including pasted text that slipped past KeyPress, leave the box
            ' empty, which saving treats as 0.
            sender.Text = ""
        End Try
    End Sub
#End Region
End Class
