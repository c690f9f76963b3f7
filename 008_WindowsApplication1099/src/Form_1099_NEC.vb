
''' <summary>
''' Form that enters or edits one 1099 record of type g_My1099Form for the current vendor and year,
''' with all context passed in through shared globals. On Load it fills the box-number list, then
''' RetrieveInfomation shows the company and vendor details and any saved Main_1099 row found by
''' g_My1099EntriesID. OK either inserts a new row or updates the saved one, depending on
''' g_blnAddNewInformation, and closes the form only when the submit succeeds. Amount boxes accept
''' only digits and dots as the user types, and are rewritten to two decimals when focus leaves
''' them.
''' </summary>
Friend Class Form_1099_NEC

    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim objNew As New Main_1099
            With objNew
                ' VendorID, Year, Type1099 and Payroll are set only here; UpdateInfo never changes
                ' them afterwards.
                .VendorID = CLng(g_MyVendorID)
                .Year = g_strYear
                .Type1099 = g_My1099Form
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
                ' Checkbox states are stored as 1 or 0. RetrieveInfomation converts them back to
                ' Boolean when it loads the row.
                .Void = IIf(chkVoid.Checked = True, 1, 0)
                .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                .Field1 = IIf(CheckBox1.Checked = True, "X", "")
                .Field2 = txtField1.Text
                .Field3 = txtField4.Text
                .Field4 = txtField5_1.Text
                .Field5 = txtField6_1.Text
                .Field6 = txtField7_1.Text
                .Field7 = txtField5_2.Text
                .Field8 = txtField6_2.Text
                .Field9 = txtField7_2.Text
                .Field10 = IIf(CheckBox3.Checked = True, "X", "")
                .Payroll = False
                ' ToDecimal reads the box in the current culture, as Leave writes it; empty text gives 0.
                .FederalAmount = ToDecimal(txtField4.Text)
                ' Only box "1" yields a box amount. For example, box "1" with txtField1 "250.00"
                ' gives VendorBoxAmount 250 and TotalAmount 250, while any other box gives
                ' VendorBoxAmount 0.
                .VendorBoxAmount = GetBoxAmount()
                .TotalAmount = ToDecimal(txtField1.Text)

                .CreateDate = Now()

            End With
            db.Main_1099.InsertOnSubmit(objNew)
            db.SubmitChanges()

            ' The form closes only after SubmitChanges returns; on an exception the entered data
            ' stays on screen.
            Me.Close()
        Catch ex As Exception
            MsgBox("Error add new information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    Private Function GetBoxAmount() As Decimal
        Dim results As Decimal = 0.0

        ' If no item is selected, SelectedItem is Nothing and this call raises; the caller's Try
        ' turns that into its message box.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1"
                results = ToDecimal(txtField1.Text)
            Case Else

        End Select

        Return results
    End Function
    Private Sub UpdateInfo()
        Try

            Dim my1099TranID As Long

            Dim db As New MyDatabaseContext(g_strConnectionString)
            my1099TranID = CLng(g_My1099EntriesID)

            Dim objOrigin As Main_1099 =
                    (From p In db.Main_1099 Where p.Id.Equals(my1099TranID)).First

            If objOrigin IsNot Nothing Then
                With objOrigin

                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = IIf(CheckBox1.Checked = True, "X", "")
                    .Field2 = txtField1.Text
                    .Field3 = txtField4.Text
                    .Field4 = txtField5_1.Text
                    .Field5 = txtField6_1.Text
                    .Field6 = txtField7_1.Text
                    .Field7 = txtField5_2.Text
                    .Field8 = txtField6_2.Text
                    .Field9 = txtField7_2.Text
                    .Field10 = IIf(CheckBox3.Checked = True, "X", "")
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1.Text)

                    .ChangedDate = Now()

                End With
                ' SubmitChanges writes only the properties changed on the tracked objOrigin;
                ' CreateDate and the vendor, year and type keys keep their stored values.
                db.SubmitChanges()
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("Error adding new information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub RetrieveInfomation()
        Try
            Dim my1099TranID As Long

            Dim htCom As New Hashtable
            ' The hashtable is read by integer keys; key 2 is not shown on this form.
            RetrieveCompanyInfomation(htCom)

            txtFederalID.Text = htCom.Item(0)
            txtName.Text = htCom.Item(1)
            txtAddress1.Text = htCom.Item(3)
            txtAddress2.Text = htCom.Item(4)
            ' Items 5, 6 and 7 are joined as "5, 6 7" on one address line.
            txtAddress3.Text = htCom.Item(5) & ", " & htCom.Item(6) & " " & htCom.Item(7)
            txtPhone.Text = htCom.Item(8)

            ' Vendor
            Dim htVendor As New Hashtable
            RetrieveVendorInfomation(htVendor)

            txtVendorID.Text = htVendor.Item(0)
            txtVendorName.Text = htVendor.Item(1)
            txtVendorFederalID.Text = htVendor.Item(2)
            txtVendorAddress1.Text = htVendor.Item(3)
            txtVendorAddress2.Text = htVendor.Item(4)
            txtVendorAddress3.Text = htVendor.Item(5) + ", " + htVendor.Item(6) + " " + htVendor.Item(7)

            ' update information
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads; the row is never written back
            ' through it.
            db.ObjectTrackingEnabled = False
            my1099TranID = CLng(g_My1099EntriesID)
            ' With no saved record, FirstOrDefault returns Nothing and the first box number is preselected.
            Dim objOrigin As Main_1099 =
                        (From p In db.Main_1099 Where p.Id.Equals(my1099TranID)).FirstOrDefault

            If objOrigin IsNot Nothing Then
                With objOrigin

                    cmbBoxNumber.Text = .BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected

                    CheckBox1.Checked = IIf(.Field1 = "X", True, False)
                    txtField1.Text = .Field2
                    txtField4.Text = .Field3
                    txtField5_1.Text = .Field4
                    txtField6_1.Text = .Field5
                    txtField7_1.Text = .Field6
                    txtField5_2.Text = .Field7
                    txtField6_2.Text = .Field8
                    txtField7_2.Text = .Field9

                    CheckBox3.Checked = IIf(.Field10 = "X", True, False)

                End With

                ' Once a saved row is found, OK updates that row instead of inserting a new one.
                g_blnAddNewInformation = False
            Else
                cmbBoxNumber.SelectedIndex = 0
            End If

        Catch ex As Exception
            ' On failure the first box is preselected. In add mode the failure is silent, but in
            ' edit mode the user is told and OK is disabled so nothing can be saved.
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

    Private Sub Form_1099_NEC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        ' The list must be filled before RetrieveInfomation, which sets the combo's Text or
        ' SelectedIndex 0 and would fail on an empty list.
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation = True Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1.KeyPress, txtField4.KeyPress, txtField5_1.KeyPress, txtField7_1.KeyPress, txtField5_2.KeyPress, txtField7_2.KeyPress
        ' Digits, control keys such as Backspace, and "." get through, so text like "1.2.3" can
        ' still be typed; the Leave handler deals with it.
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) AndAlso (Not CStr(e.KeyChar) = ".") Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField1.Leave, txtField4.Leave, txtField5_1.Leave, txtField7_1.Leave, txtField5_2.Leave, txtField7_2.Leave
        Try
            ' CDec parses in the current culture. "7" becomes "7.00", and "12.345" becomes "12.34"
            ' because Decimal.Round rounds midpoints to even. Empty or unparseable text raises,
            ' and the box is cleared.
            Dim results As Decimal = CDec(sender.text)
            sender.text = CStr(Decimal.Round(results, 2).ToString("0.00"))
        Catch ex As Exception
            sender.text = ""
        End Try
    End Sub

#Region "Function Key"

    Private Sub Form_1099_NEC_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into a Tab keystroke, so it moves focus to the next control instead
            ' of acting on the current one.
            SendKeys.Send("{Tab}")
        End If
    End Sub

#End Region

End Class
