
' Edits one 1099-NEC entry drawn over a scanned form image. Load picks the image and visible boxes
' by year, fills the box-number list, then fills the payer, recipient and saved entry values. OK
' inserts a new Main_1099 row or updates the row chosen by g_My1099EntriesID, as
' g_blnAddNewInformation decides. Add, update and retrieve share one fixed mapping of text boxes
' to columns (txtField1 to Field2, txtField4 to Field3, and txtField3 to Field4 only after 2024),
' so a change in one must be made in all three.
Partial Class Form_1099_NEC_21

    Private Sub AddNewInfo()
        Try
            Dim MyDB As New MyDatabaseContext(g_strConnectionString)
            ' The new row takes its vendor, year and form type from the globals; the rest comes
            ' from the controls.
            Dim MyEntry As New Main_1099
            With MyEntry
                ' insert information here
                .VendorID = g_MyVendorID
                .Year = g_strYear
                .Type1099 = g_My1099Form

                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper + ""
                .Void = IIf(chkVoid.Checked = True, True, False)
                .Corrected = IIf(chkCorrected.Checked = True, True, False)
                .Field1 = IIf(CheckBox1.Checked = True, "x", "")
                .Field2 = txtField1.Text
                .Field3 = txtField4.Text
                .Field5 = txtField5_1.Text
                .Field6 = txtField6_1.Text
                .Field7 = txtField7_1.Text
                .Field8 = txtField5_2.Text
                .Field9 = txtField6_2.Text
                .Field10 = txtField7_2.Text
                .Field11 = IIf(CheckBox2.Checked = True, "x", "")
                With MyEntry
                    .Payroll = False
                    ' ToDecimal reads the box in the current culture, as Leave writes it; empty text gives 0.
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()

                    ' Box 3 exists only after 2024. For example, box 1 "100.00" and box 3 "25.50"
                    ' give a TotalAmount of 125.50 for 2025, but 100.00 for 2024, where box 3 is
                    ' neither stored nor counted.
                    If g_strYear > 2024 Then
                        .Field4 = txtField3.Text
                        .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField3.Text)
                    Else
                        .TotalAmount = ToDecimal(txtField1.Text)
                    End If

                    .CreateDate = Now()
                End With
                MyDB.Main_1099.InsertOnSubmit(MyEntry)
                MyDB.SubmitChanges()

                ' The form closes only after a successful submit; on any exception the Catch keeps
                ' it open with the user's input intact.
                Me.Close()
            End With
        Catch ex As Exception
            MsgBox("Add New information - error message: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the amount of the box picked in cmbBoxNumber; any other item gives 0. If nothing is
    ''' selected, ToString on Nothing throws, and the caller's Catch reports it.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0

        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1"
                GetBoxAmount = ToDecimal(txtField1.Text)
            Case "3"
                GetBoxAmount = ToDecimal(txtField3.Text)
            Case "4"
                GetBoxAmount = ToDecimal(txtField4.Text)
        End Select

    End Function

    ''' <summary>
    ''' Mirrors AddNewInfo on the existing row, setting ChangedDate instead of CreateDate. It leaves
    ''' VendorID, Year, Type1099 and Payroll untouched.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim my_1099_id = New With {.k1 = 0L}
            Dim MyDB As New MyDatabaseContext(g_strConnectionString)

            my_1099_id.k1 = g_My1099EntriesID
            ' First throws when no row has this Id, so a missing row goes to the Catch rather than
            ' the IsNot Nothing test, and the form stays open.
            Dim result = (From p In MyDB.Main_1099 Where p.Id = my_1099_id.k1).First
            If (result IsNot Nothing) Then
                With result
                    ' Update information
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked = True, True, False)
                    .Corrected = IIf(chkCorrected.Checked = True, True, False)

                    .Field1 = IIf(CheckBox1.Checked = True, "x", "")
                    .Field2 = txtField1.Text
                    .Field3 = txtField4.Text
                    .Field5 = txtField5_1.Text
                    .Field6 = txtField6_1.Text
                    .Field7 = txtField7_1.Text
                    .Field8 = txtField5_2.Text
                    .Field9 = txtField6_2.Text
                    .Field10 = txtField7_2.Text
                    .Field11 = IIf(CheckBox2.Checked = True, "x", "")

                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    If g_strYear > 2024 Then
                        .Field4 = txtField3.Text
                        .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField3.Text)
                    Else
                        .TotalAmount = ToDecimal(txtField1.Text)
                    End If
                    .ChangedDate = Now()
                End With
                ' The context tracks the queried row by default, so SubmitChanges writes the
                ' edited columns back.
                MyDB.SubmitChanges()
            End If

            Me.Close()

        Catch ex As Exception
            MsgBox("Update information - error message: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the payer and recipient details, then the saved entry, into the controls. In add mode
    ''' no saved row is expected, so the lookup may fail silently.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim my_1099_id = New With {.k1 = 0L}
            Dim myCompany = New Hashtable
            RetrieveCompanyInfomation(myCompany)
            ' Key 12 is used when it still has text after "[" is stripped and it is trimmed;
            ' otherwise the form falls back to key 0. A missing key yields Nothing, so Replace
            ' throws into the Catch.
            Dim str As String = myCompany.Item(12)
            str = str.Replace("[", "").Trim
            If str.Length > 0 Then
                ' TXID
                txtFederalID.Text = myCompany.Item(12)
            Else
                ' SSN
                txtFederalID.Text = myCompany.Item(0)
            End If
            txtName.Text = myCompany.Item(1)
            txtAddress1.Text = myCompany.Item(3)
            txtAddress2.Text = myCompany.Item(4)
            ' Keys 5, 6 and 7 are joined as "a, b c" on the third address line.
            txtAddress3.Text = myCompany.Item(5) & ", " & myCompany.Item(6) & " " & myCompany.Item(7)
            txtPhone.Text = myCompany.Item(8)

            Dim myVendor = New Hashtable
            RetrieveVendorInfomation(myVendor)
            txtVendorID.Text = myVendor.Item(0)
            txtVendorName.Text = myVendor.Item(1)
            txtVendorFederalID.Text = myVendor.Item(2)
            txtVendorAddress1.Text = myVendor.Item(3)
            txtVendorAddress2.Text = myVendor.Item(4)
            txtVendorAddress3.Text = myVendor.Item(5) + ", " + myVendor.Item(6) + " " + myVendor.Item(7)

            Dim MyDB As New MyDatabaseContext(g_strConnectionString)
            ' The context is only read here, so change tracking is turned off before the query
            ' runs.
            MyDB.ObjectTrackingEnabled = False

            my_1099_id.k1 = g_My1099EntriesID
            Dim result = (From p In MyDB.Main_1099 Where p.Id = my_1099_id.k1).First
            If (result IsNot Nothing) Then
                With result
                    cmbBoxNumber.Text = .BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    CheckBox1.Checked = IIf(.Field1 = "x", True, False)
                    txtField1.Text = .Field2
                    txtField4.Text = .Field3
                    ' Field4 is shown only for years whose form has box 3, which are the same
                    ' years Load makes txtField3 visible for.
                    If g_strYear > 2024 Then txtField3.Text = .Field4
                    txtField5_1.Text = .Field5
                    txtField6_1.Text = .Field6
                    txtField7_1.Text = .Field7
                    txtField5_2.Text = .Field8
                    txtField6_2.Text = .Field9
                    txtField7_2.Text = .Field10
                    CheckBox2.Checked = IIf(.Field11 = "x", True, False)
                End With
            End If

        Catch ex As Exception
            ' This gives the combo a default when loading fails. In edit mode the error is shown
            ' and OK is disabled, so a failed load cannot overwrite the stored row.
            cmbBoxNumber.SelectedIndex = 0
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_NEC_21_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Years outside 2021–2026 keep the designer's image and boxes. For 2022 and 2023,
        ' Mid("2023", 3) shows "23"; later years show all four digits.
        Select Case g_strYear
            Case 2021 ' no box 3
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_21
            Case 2022, 2023 'no box 3
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_22
                Me.TextBox1.Visible = True
                Me.TextBox1.Text = Mid(g_strYear, 3)
            Case 2024 'no box 3
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_24
                Me.TextBox1.Visible = True
                Me.TextBox1.Text = g_strYear
            Case 2025, 2026
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099nec_25
                Me.TextBox1.Visible = True
                Me.TextBox1.Text = g_strYear
                Me.txtField3.Visible = True
        End Select

        ' The box list must be filled before RetrieveInfomation, so that setting cmbBoxNumber.Text
        ' and SelectedIndex 0 can match an item.
        Call Get1099BoxNumberList(Me.cmbBoxNumber, g_My1099Form)

        Call RetrieveInfomation()

    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub

    ''' <summary>
    ''' Only digits, control keys such as Backspace, and "." get through. A second dot or pasted
    ''' text can still reach the box, and the Leave handler cleans that up. The txtField6 boxes are
    ''' not filtered.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles txtField4.KeyPress, txtField1.KeyPress, txtField7_2.KeyPress, txtField7_1.KeyPress, txtField5_2.KeyPress, txtField5_1.KeyPress, txtField3.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse CStr(e.KeyChar) = "." Then
            'nothing to do
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(sender As Object, e As EventArgs) Handles txtField4.Leave, txtField1.Leave, txtField7_2.Leave, txtField7_1.Leave, txtField5_2.Leave, txtField5_1.Leave, txtField3.Leave
        Try
            ' The implicit string-to-Decimal conversion throws for empty text or text like
            ' "1.2.3", and the Catch then clears the box.
            Dim myAmount As Decimal = sender.Text
            ' Decimal.Round uses banker's rounding, so "12.345" becomes "12.34", "12.355" becomes
            ' "12.36" and "7" becomes "7.00".
            sender.Text = Decimal.Round(myAmount, 2).ToString("#0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_NEC_21_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control, as Tab does.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")

    End Sub
End Class
