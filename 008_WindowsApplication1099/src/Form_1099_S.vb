''' <summary>
''' A dialog that inserts or edits one 1099-S row in the Main_1099 table. On load it picks a
''' background image by year, fills the box-number list, then RetrieveInfomation fills the company
''' and vendor boxes and tries to load the row keyed by g_My1099EntriesID. OK checks
''' g_blnAddNewInformation and calls AddNewInfo to insert or UpdateInfo to modify; both close the
''' form only after SubmitChanges succeeds, otherwise they show the error and leave the form open.
''' GetBoxAmount decides which typed amount is stored as VendorBoxAmount, and the two amount boxes
''' are filtered while typing and reformatted on leaving.
''' </summary>
Friend Class Form_1099_S

    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim info = New Main_1099
            info.VendorID = g_MyVendorID
            info.Year = g_strYear
            info.Type1099 = g_My1099Form
            ' If no box is selected, SelectedItem.ToString throws and the Catch reports it, so
            ' nothing is inserted.
            info.BoxNumber = Me.cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            info.Void = IIf(chkVoid.Checked = True, 1, 0)
            info.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
            info.Field1 = txtField1.Text
            info.Field2 = txtField2.Text
            info.Field3 = txtField3_1.Text
            info.Field4 = txtField3_2.Text
            info.Field5 = txtField3_3.Text
            ' Checkboxes are stored as "X" or empty, and RetrieveInfomation compares against "X"
            ' when reading them back.
            info.Field6 = IIf(CheckBox2.Checked = True, "X", "")
            info.Field7 = IIf(CheckBox1.Checked = True, "X", "")
            info.Field8 = txtField5.Text
            info.Payroll = False
            info.FederalAmount = 0
            ' VendorBoxAmount depends on the chosen box, while TotalAmount always comes from
            ' txtField2.
            info.VendorBoxAmount = GetBoxAmount()
            info.TotalAmount = ToDecimal(txtField2.Text)
            info.CreateDate = Now
            db.Main_1099.InsertOnSubmit(info)
            db.SubmitChanges()

            Me.Close()

        Catch ex As Exception
            MsgBox("Adding unsuccessful. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' For box "1" with txtField2 "1500.00" this returns 1500; for box "2" it takes txtField5; for
    ''' any other box it returns 0.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        Dim _amount As Decimal = 0
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1"
                _amount = ToDecimal(txtField2.Text)
            Case "2"
                _amount = ToDecimal(txtField5.Text)
        End Select
        Return _amount
    End Function
    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim entryId As Long = g_My1099EntriesID
            ' First throws when no row has this Id, and the Catch reports it. The context tracks
            ' the fetched row, so the With block's edits are written by SubmitChanges.
            Dim info = (From q In db.Main_1099 _
                        Where q.Id.Equals(entryId)).First
            If Not info Is Nothing Then
                With info
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = txtField1.Text
                    .Field2 = txtField2.Text
                    .Field3 = txtField3_1.Text
                    .Field4 = txtField3_2.Text
                    .Field5 = txtField3_3.Text
                    .Field6 = IIf(CheckBox2.Checked = True, "X", "")
                    .Field7 = IIf(CheckBox1.Checked = True, "X", "")
                    .Field8 = txtField5.Text
                    ' VendorID, Year, Type1099 and Payroll are left as they were inserted; only
                    ' the form fields and amounts change.
                    .FederalAmount = 0
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField2.Text)
                    .ChangedDate = Now
                End With
                db.SubmitChanges()
            End If
            Me.Close()

        Catch ex As Exception
            MsgBox("Update unsuccessful. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    Private Sub RetrieveInfomation()
        Try

            ' The retrieval routine fills the Hashtable by integer position. Entry 2 is not shown,
            ' and entries 5, 6 and 7 are joined as "a b,c" into one line.
            Dim _oCompany As New Hashtable
            RetrieveCompanyInfomation(_oCompany)
            txtFederalID.Text = _oCompany(0)
            txtName.Text = _oCompany(1)
            txtAddress1.Text = _oCompany(3)
            txtAddress2.Text = _oCompany(4)
            txtAddress3.Text = _oCompany(5) & " " & _oCompany(6) & "," & _oCompany(7)
            txtPhone.Text = _oCompany(8)

            Dim _oVendor As New Hashtable
            RetrieveVendorInfomation(_oVendor)
            txtVendorID.Text = _oVendor(0)
            txtVendorName.Text = _oVendor(1)
            txtVendorFederalID.Text = _oVendor(2)
            txtVendorAddress1.Text = _oVendor(3)
            txtVendorAddress2.Text = _oVendor(4)
            txtVendorAddress3.Text = _oVendor(5) + " " + _oVendor(6) + "," + _oVendor(7)

            'Show Information 
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads; saving uses a new context in
            ' UpdateInfo.
            db.ObjectTrackingEnabled = False
            Dim entryId As Long = g_My1099EntriesID 'Getting the primary key of the record
            Dim info = (From q In db.Main_1099 _
                           Where q.Id.Equals(entryId)).First
            If Not info Is Nothing Then
                With info
                    cmbBoxNumber.Text = info.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    txtField1.Text = .Field1
                    txtField2.Text = .Field2
                    txtField3_1.Text = .Field3
                    txtField3_2.Text = .Field4
                    txtField3_3.Text = .Field5
                    CheckBox2.Checked = IIf(info.Field6 = "X", True, False)
                    CheckBox1.Checked = IIf(info.Field7 = "X", True, False)
                    txtField5.Text = .Field8
                End With
            End If
            ' Reached only when the row loaded, so OK will update rather than insert.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In add mode a failed lookup is expected and stays silent. In edit mode the error is
            ' shown and OK is disabled so a form that failed to load cannot be saved.
            If g_blnAddNewInformation = False Then
                MsgBox("Retrieving unsuccessful. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Either way the first box is preselected, which needs the list filled in Load first.
            cmbBoxNumber.SelectedIndex = 0
        End Try

    End Sub
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub Form_1099_S_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Years outside 2020 to 2025 keep the designer's image. For 2022 to 2024, Mid(…, 3) turns
        ' "2023" into "23", while 2025 shows all four digits.
        Select Case g_strYear
            Case 2025
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099s_25
                TextBox1.Visible = True : TextBox1.Text = g_strYear
            Case 2022 To 2024
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099s_22
                TextBox1.Visible = True : TextBox1.Text = Mid(g_strYear, 3)
            Case 2021
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099s_21
            Case 2020
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099s_20
        End Select

        ' This must run before RetrieveInfomation, which sets cmbBoxNumber.Text and SelectedIndex.
        Get1099BoxNumberList(Me.cmbBoxNumber, g_My1099Form)

        'uses to changing the record data if the users double clicked the record.
        RetrieveInfomation()

    End Sub
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField2.KeyPress, txtField5.KeyPress

        ' Digits, control keys such as Backspace and "." pass. Extra dots or pasted text still get
        ' through, and the Leave handler clears text that won't convert.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField2.Leave, txtField5.Leave
        Try
            ' The late-bound conversion uses the current culture, and empty or malformed text
            ' throws, which blanks the box.
            Dim _temp As Decimal = sender.Text()
            ' Decimal.Round rounds half to even, so "12.345" becomes 12.34 and "12.355" becomes
            ' 12.36, shown without group separators, which Val would stop at.
            sender.Text = (Decimal.Round(_temp, 2)).ToString("F")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' This fires for keys typed in child controls only when the form's KeyPreview is on; Enter
    ''' then moves focus like Tab.
    ''' </summary>
    Private Sub Form_1099_S_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

End Class
