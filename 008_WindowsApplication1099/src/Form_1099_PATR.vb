' Edits one stored 1099 record through a LINQ to SQL context. On load, the form picks a background
' image by g_strYear, fills the box list and shows company and vendor details. It then reads the
' row whose Id is g_My1099EntriesID into the controls. Ok inserts a new row or updates that row
' depending on g_blnAddNewInformation, and RetrieveInfomation clears that flag only after a
' successful read. Saving writes txtFieldN into FieldN+1 and checkboxes as "X" or empty, and
' loading reads them back the same way.
Imports System.Data.Linq

Friend Class Form_1099_PATR

    Private Sub AddNewInfo()
        Try
            ' Each method opens its own context, so this insert shares no tracked objects with the
            ' context that loaded the form.
            Dim MainDB As New MyDatabaseContext(g_strConnectionString)

            Dim MainTable As New Main_1099
            With MainTable
                .VendorID = g_MyVendorID
                .Year = g_strYear
                .Type1099 = g_My1099Form
                ' A box must be selected or ToString throws, which ends in the Catch message with
                ' the form still open; the upper-case letter is what GetBoxAmount matches on.
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper + ""
                ' Void and Corrected are stored as 1 or 0, and loading assigns them straight back
                ' to Checked.
                .Void = IIf(chkVoid.Checked, 1, 0)
                .Corrected = IIf(chkCorrected.Checked, 1, 0)
                ' Field1 and Field14 hold "X" or an empty string; loading treats only an exact "X"
                ' as checked.
                .Field1 = IIf(CheckBox1.Checked, "X", "")
                .Field2 = txtField1.Text
                .Field3 = txtField2.Text
                .Field4 = txtField3.Text
                .Field5 = txtField4.Text
                .Field6 = txtField5.Text
                .Field7 = txtField6.Text
                .Field8 = txtField7.Text
                .Field9 = txtField8.Text
                .Field10 = txtField9.Text
                .Field11 = txtField10.Text
                .Field12 = txtField11.Text
                .Field13 = txtField12.Text
                .Field14 = IIf(CheckBox2.Checked, "X", "")

                .Payroll = False
                ' txtField4 feeds only FederalAmount and is left out of TotalAmount below.
                .FederalAmount = ToDecimal(txtField4.Text)
                .VendorBoxAmount = GetBoxAmount()
                ' Example: boxes 1, 2, 3 and 5 holding 100.00, 50.00, 0.00 and 25.00 give a total
                ' of 175.00 as converted by ToDecimal, whatever txtField4 holds.
                .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField3.Text) + ToDecimal(txtField5.Text)
                .CreateDate = Now   'Assign today is creation date
            End With

            'Save the information
            MainDB.Main_1099.InsertOnSubmit(MainTable)
            ' Nothing reaches the database until SubmitChanges; if it throws, the Close below is
            ' skipped and the user can retry.
            MainDB.SubmitChanges()

            Me.Close()

        Catch ex As Exception
            MsgBox("Adding new information was error." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the amount of the box chosen in cmbBoxNumber: A reads txtField1, B txtField2, C
    ''' txtField3, D txtField5. Any other letter keeps the starting value. Example: box "C" with
    ''' txtField3 "42.00" gives 42.00.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        ' Nothing assigned to a Decimal is 0, which is the result for letters outside A to D.
        GetBoxAmount = Nothing
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "A"
                GetBoxAmount = ToDecimal(txtField1.Text)
            Case "B"
                GetBoxAmount = ToDecimal(txtField2.Text)
            Case "C"
                GetBoxAmount = ToDecimal(txtField3.Text)
            Case "D"
                GetBoxAmount = ToDecimal(txtField5.Text)
        End Select
    End Function
    Private Sub UpdateInfo()
        Try
            Dim MainDB As New MyDatabaseContext(g_strConnectionString)
            Dim EntriesID As Long = g_My1099EntriesID
            ' First throws when no row has this Id, so a missing record ends in the Catch message
            ' rather than a silent close.
            Dim MainDBRec = (From Main In MainDB.Main_1099
                         Where Main.Id.Equals(EntriesID)).First

            If Not MainDBRec Is Nothing Then
                With MainDBRec
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked, 1, 0)
                    .Field1 = IIf(CheckBox1.Checked, "X", "")
                    .Field2 = txtField1.Text
                    .Field3 = txtField2.Text
                    .Field4 = txtField3.Text
                    .Field5 = txtField4.Text
                    .Field6 = txtField5.Text
                    .Field7 = txtField6.Text
                    .Field8 = txtField7.Text
                    .Field9 = txtField8.Text
                    .Field10 = txtField9.Text
                    .Field11 = txtField10.Text
                    .Field12 = txtField11.Text
                    .Field13 = txtField12.Text
                    .Field14 = IIf(CheckBox2.Checked, "X", "")

                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField3.Text) + ToDecimal(txtField5.Text)
                    ' VendorID, Year, Type1099, Payroll and CreateDate are left as they were
                    ' stored.
                    .ChangedDate = Now  'System generate today's date

                End With
                ' Tracking is on for this context by default, so only the properties changed above
                ' are written back.
                MainDB.SubmitChanges()
            End If
            Me.Close()

        Catch ex As Exception
            MsgBox("Updating new information was error." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    Private Sub RetrieveInfomation()
        Try
            Dim CompanyInfoTable As New Hashtable
            Call RetrieveCompanyInfomation(CompanyInfoTable)
            ' Company values are read by integer keys 0, 1 and 3 to 8; key 2 is not shown here.
            txtFederalID.Text = CompanyInfoTable.Item(0)
            txtName.Text = CompanyInfoTable.Item(1)
            txtAddress1.Text = CompanyInfoTable.Item(3)
            txtAddress2.Text = CompanyInfoTable.Item(4)
            ' The third address line joins key 5, a comma, key 6, a space and key 7.
            txtAddress3.Text = CompanyInfoTable.Item(5) & ", " & CompanyInfoTable.Item(6) & " " & CompanyInfoTable.Item(7)
            txtPhone.Text = CompanyInfoTable.Item(8)

            Dim VendorInfoTable As New Hashtable
            Call RetrieveVendorInfomation(VendorInfoTable)
            txtVendorID.Text = VendorInfoTable.Item(0)
            txtVendorName.Text = VendorInfoTable.Item(1)
            txtVendorFederalID.Text = VendorInfoTable.Item(2)
            txtVendorAddress1.Text = VendorInfoTable.Item(3)
            txtVendorAddress2.Text = VendorInfoTable.Item(4)
            txtVendorAddress3.Text = VendorInfoTable.Item(5) + ", " + VendorInfoTable.Item(6) + " " + VendorInfoTable.Item(7)

            Dim MainDB As New MyDatabaseContext(g_strConnectionString)
            ' Must be set before the query runs; the row read here is only copied into controls
            ' and never saved through this context.
            MainDB.ObjectTrackingEnabled = False    'Turn off tracking for reading only
            Dim EntriesID As Long = g_My1099EntriesID
            Dim MainDBRec = (From Main In MainDB.Main_1099
                         Where Main.Id.Equals(EntriesID)).First

            If Not MainDBRec Is Nothing Then
                With MainDBRec
                    cmbBoxNumber.Text = MainDBRec.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    CheckBox1.Checked = IIf(MainDBRec.Field1 = "X", True, False)
                    txtField1.Text = .Field2
                    txtField2.Text = .Field3
                    txtField3.Text = .Field4
                    txtField4.Text = .Field5
                    txtField5.Text = .Field6
                    txtField6.Text = .Field7
                    txtField7.Text = .Field8
                    txtField8.Text = .Field9
                    txtField9.Text = .Field10
                    txtField10.Text = .Field11
                    txtField11.Text = .Field12
                    txtField12.Text = .Field13
                    CheckBox2.Checked = IIf(MainDBRec.Field14 = "X", True, False)

                End With
            End If

            ' Reached only after every lookup succeeds, so Ok then takes the update path.
            g_blnAddNewInformation = False

        Catch ex As Exception
            ' Any failure above lands here, including First finding no row for a new entry. The
            ' box list falls back to its first item. The message and the disabled Ok apply only
            ' when the flag is still False, that is, in edit mode.
            cmbBoxNumber.SelectedIndex = 0
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
        End Try

    End Sub
    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub Form_1099_PATR_20_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Select Case g_strYear
            ' 2025 and 2026 show the full year in TextBox1, and 2023 and 2024 show two digits, so
            ' "2024" becomes "24". 2020 to 2022 leave TextBox1 as designed, and other years keep
            ' the default background.
            Case 2025, 2026
                SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099ptr_25
                TextBox1.Visible = True
                TextBox1.Text = g_strYear
            Case 2023, 2024
                SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099ptr_23
                TextBox1.Visible = True
                TextBox1.Text = Mid(g_strYear, 3, 2)
            Case 2022
                SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099ptr_22
            Case 2021
                SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099ptr_21
            Case 2020
                SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099ptr_20
        End Select

        ' The list must be filled before loading, because RetrieveInfomation sets the box text and
        ' its Catch selects index 0.
        Call Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        Call RetrieveInfomation()

    End Sub
    Private Sub ActOk_Click(sender As System.Object, e As System.EventArgs) Handles ActOk.Click
        ' The flag is still True after a failed load in add mode, so Ok inserts a new row.
        If g_blnAddNewInformation Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub
    ''' <summary>
    ''' Only txtField1 to txtField10 are filtered, and Backspace and other control keys pass.
    ''' Several dots can be typed, and then the Leave handler clears the box.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtField1.KeyPress, txtField2.KeyPress, txtField3.KeyPress, txtField4.KeyPress, txtField5.KeyPress, txtField6.KeyPress, txtField7.KeyPress, txtField8.KeyPress, txtField9.KeyPress, txtField10.KeyPress
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> "." Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextaAmountBox_Leave(sender As Object, e As System.EventArgs) Handles txtField1.Leave, txtField2.Leave, txtField3.Leave, txtField4.Leave, txtField5.Leave, txtField6.Leave, txtField7.Leave, txtField8.Leave, txtField9.Leave, txtField10.Leave, txtField11.Leave, txtField12.Leave
        Try
            ' Text that does not convert, including empty text, throws and clears the box.
            ' Example: "1234.5" becomes "1234.50", without grouping, which Val would stop at.
            Dim myAmount As Decimal = sender.Text
            ' Decimal.Round rounds half to even by default, so 2.345 becomes "2.34" and 2.355
            ' becomes "2.36".
            sender.Text = Decimal.Round(myAmount, 2).ToString("F2")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub
    Private Sub Form_1099_PATR_20_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control the way Tab does.
            SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
