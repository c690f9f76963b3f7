' Edits one 1099-MISC record in the Main_1099 table through a form whose text boxes and check
' boxes map onto the row's numbered Field columns. On load it picks a background image by year,
' fills the box-number list, shows company and vendor details, and reads the row chosen by
' g_My1099EntriesID back into the controls. Pressing OK inserts a new row or updates that row,
' depending on g_blnAddNewInformation, which a successful load sets to False. Both save paths
' derive FederalAmount, VendorBoxAmount and TotalAmount from the same boxes. From 2025 on they
' drop txtField13 from the total and blank Field14.
Imports MyDatabaseContext

Friend Class Form_1099_MISC_24

    ''' <summary>
    ''' Builds a new row from the controls, tagged with the global vendor, year and form type, and
    ''' inserts it. The form closes only after SubmitChanges succeeds, so on an error the message
    ''' shows and the entries stay for another try.
    ''' </summary>
    Private Sub AddNewInfo()

        Try
            Dim db As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
            Dim newInformation As New Main_1099

            'System Fields
            newInformation.VendorID = g_MyVendorID
            newInformation.Year = g_strYear
            newInformation.Type1099 = g_My1099Form
            ' SelectedItem is Nothing when no box is chosen, so ToString throws here and the Catch
            ' reports it.
            newInformation.BoxNumber = cmbBoxNumber.SelectedItem.ToString().ToUpper() + ""
            ' Void and Corrected are stored as 1 or 0, while Field1, Field8 and Field22 store "X"
            ' or "". RetrieveInfomation reads each back the same way.
            newInformation.Void = IIf(chkVoid.Checked = True, 1, 0)
            newInformation.Corrected = IIf(chkCorrected.Checked = True, 1, 0)

            'Information
            newInformation.Field1 = IIf(CheckBox1.Checked = True, "X", "")
            ' Each text box lands one Field number higher than its own name, e.g. txtField1 goes
            ' to Field2. Field12 is always stored blank, and txtField12 feeds Field13.
            newInformation.Field2 = txtField1.Text
            newInformation.Field3 = txtField2.Text
            newInformation.Field4 = txtField3.Text
            newInformation.Field5 = txtField4.Text
            newInformation.Field6 = txtField5.Text
            newInformation.Field7 = txtField6.Text
            newInformation.Field8 = IIf(CheckBox2.Checked = True, "X", "")
            newInformation.Field9 = txtField8.Text
            newInformation.Field10 = txtField9.Text
            newInformation.Field11 = txtField10.Text
            newInformation.Field12 = ""
            newInformation.Field13 = txtField12.Text
            newInformation.Field15 = txtField14.Text
            newInformation.Field16 = txtField15_1.Text
            newInformation.Field17 = txtField16_1.Text
            newInformation.Field18 = txtField17_1.Text
            newInformation.Field19 = txtField15_2.Text
            newInformation.Field20 = txtField16_2.Text
            newInformation.Field21 = txtField17_2.Text
            newInformation.Field22 = IIf(CheckBox3.Checked = True, "X", "")
            newInformation.Field23 = TextBox1.Text + ""
            ' From 2025 txtField13 is hidden on load, so its Field14 is stored blank instead.
            If g_strYear < 2025 Then
                newInformation.Field14 = txtField13.Text
            Else
                newInformation.Field14 = ""
            End If


            ' Box 4 is kept apart as FederalAmount and is left out of TotalAmount below.
            newInformation.FederalAmount = ToDecimal(txtField4.Text)  'Box 4: Federal income tax withheld         
            newInformation.VendorBoxAmount = GetBoxAmount()
            If g_strYear > 2024 Then
                ' ToDecimal returns 0 for empty text, so blank boxes add nothing. For example, "100.00"
                ' + "" + "50.25" gives 150.25.
                newInformation.TotalAmount = ToDecimal(txtField1.Text) + _
                                             ToDecimal(txtField2.Text) + _
                                             ToDecimal(txtField3.Text) + _
                                             ToDecimal(txtField5.Text) + _
                                             ToDecimal(txtField6.Text) + _
                                             ToDecimal(txtField8.Text) + _
                                             ToDecimal(txtField9.Text) + _
                                             ToDecimal(txtField10.Text) + _
                                             ToDecimal(TextBox1.Text)
            Else
                ' Before 2025 the total also adds txtField13, e.g. 100 in txtField1 and 40 in
                ' txtField13 give 140. txtField4, txtField12, txtField14 and the state boxes are
                ' never summed.
                newInformation.TotalAmount = ToDecimal(txtField1.Text) + _
                                             ToDecimal(txtField2.Text) + _
                                             ToDecimal(txtField3.Text) + _
                                             ToDecimal(txtField5.Text) + _
                                             ToDecimal(txtField6.Text) + _
                                             ToDecimal(txtField8.Text) + _
                                             ToDecimal(txtField9.Text) + _
                                             ToDecimal(txtField10.Text) + _
                                             ToDecimal(TextBox1.Text) + _
                                             ToDecimal(txtField13.Text)
            End If

            ' Inserts stamp CreateDate, while UpdateInfo stamps ChangedDate instead.
            newInformation.CreateDate = Now()
            db.Main_1099.InsertOnSubmit(newInformation)
            db.SubmitChanges()
            Me.Close()

        Catch ex As Exception
            MsgBox("There was an error updating the record: " + ex.Message(), MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the amount of the box chosen in cmbBoxNumber, read through ToDecimal. From box 7 on,
    ''' the box number is one below the text box name, so box "7" reads txtField8. A box with no
    ''' Case, such as "4" or "10", returns 0.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        Dim dblBoxAmount As Decimal = 0D
        Dim sBoxNumber = cmbBoxNumber.SelectedItem.ToString().ToUpper()
        Select Case sBoxNumber
            Case "1"
                dblBoxAmount = ToDecimal(txtField1.Text)
            Case "2"
                dblBoxAmount = ToDecimal(txtField2.Text)
            Case "3"
                dblBoxAmount = ToDecimal(txtField3.Text)
            Case "5"
                dblBoxAmount = ToDecimal(txtField5.Text)
            Case "6"
                dblBoxAmount = ToDecimal(txtField6.Text)
            Case "7"
                dblBoxAmount = ToDecimal(txtField8.Text)
            Case "8"
                dblBoxAmount = ToDecimal(txtField9.Text)
            Case "9"
                dblBoxAmount = ToDecimal(txtField10.Text)
            Case "13"
                ' Box "13" reads txtField13 whatever the year.
                dblBoxAmount = ToDecimal(txtField13.Text)
            Case Else
        End Select

        Return dblBoxAmount
    End Function

    ''' <summary>
    ''' Loads the row for g_My1099EntriesID with change tracking on, overwrites the entry fields,
    ''' totals and ChangedDate, and writes them with SubmitChanges. VendorID, Year, Type1099 and
    ''' CreateDate are left as they were.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim db As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
            Dim lngEntriesID As Long = g_My1099EntriesID

            ' First throws when no row has this Id, which lands in the Catch, so the Nothing test
            ' below is reached only with a row.
            Dim q = (From u In db.Main_1099 _
                     Where u.Id.Equals(lngEntriesID) _
                         Select u).First

            If Not q Is Nothing Then
                With q

                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString().ToUpper()
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = IIf(CheckBox1.Checked = True, "X", "")
                    .Field2 = txtField1.Text
                    .Field3 = txtField2.Text
                    .Field4 = txtField3.Text
                    .Field5 = txtField4.Text
                    .Field6 = txtField5.Text
                    .Field7 = txtField6.Text
                    .Field8 = IIf(CheckBox2.Checked = True, "X", "")
                    .Field9 = txtField8.Text
                    .Field10 = txtField9.Text
                    .Field11 = txtField10.Text
                    .Field12 = ""
                    .Field13 = txtField12.Text
                    .Field15 = txtField14.Text
                    .Field16 = txtField15_1.Text
                    .Field17 = txtField16_1.Text
                    .Field18 = txtField17_1.Text
                    .Field19 = txtField15_2.Text
                    .Field20 = txtField16_2.Text
                    .Field21 = txtField17_2.Text
                    .Field22 = IIf(CheckBox3.Checked = True, "X", "")
                    .Field23 = TextBox1.Text + ""

                    
                    .FederalAmount = ToDecimal(txtField4.Text)  'Box 4: Federal income tax withheld         
                    .VendorBoxAmount = GetBoxAmount()

                    ' Same year rule as AddNewInfo: from 2025 Field14 is blanked and txtField13
                    ' leaves the total.
                    If g_strYear > 2024 Then
                        .TotalAmount = ToDecimal(txtField1.Text) + _
                                       ToDecimal(txtField2.Text) + _
                                       ToDecimal(txtField3.Text) + _
                                       ToDecimal(txtField5.Text) + _
                                       ToDecimal(txtField6.Text) + _
                                       ToDecimal(txtField8.Text) + _
                                       ToDecimal(txtField9.Text) + _
                                       ToDecimal(txtField10.Text) + _
                                       ToDecimal(TextBox1.Text)
                        .Field14 = ""
                    Else
                        .Field14 = txtField13.Text
                        .TotalAmount = ToDecimal(txtField1.Text) + _
                                       ToDecimal(txtField2.Text) + _
                                       ToDecimal(txtField3.Text) + _
                                       ToDecimal(txtField5.Text) + _
                                       ToDecimal(txtField6.Text) + _
                                       ToDecimal(txtField8.Text) + _
                                       ToDecimal(txtField9.Text) + _
                                       ToDecimal(txtField10.Text) + _
                                       ToDecimal(TextBox1.Text) + _
                                       ToDecimal(txtField13.Text)
                    End If
                    .ChangedDate = Now()

                End With
                db.SubmitChanges()

            End If
            ' Closes after a save. An exception skips this and keeps the form open with its
            ' entries.
            Me.Close()
        Catch ex As Exception
            MsgBox("There was an error updating the record: " + ex.Message(), MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the company and vendor panels from Module_1099 hashtables keyed by position. It then
    ''' copies the saved row's fields into the controls, using the reverse of the save mapping.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            'Retrieve Company Information
            Dim htCompany As New Hashtable
            ' The called routine fills the passed hashtable, and keys 0 to 12 are read by number
            ' below.
            Call Module_1099.RetrieveCompanyInfomation(htCompany)

            txtName.Text = htCompany(1)
            txtAddress1.Text = htCompany(3)
            txtAddress2.Text = htCompany(4)
            txtAddress3.Text = htCompany(5) & ", " & htCompany(6) & " " & htCompany(7)
            txtPhone.Text = htCompany(8)

            ' The ID is shown with its hyphens as stored, and only the emptiness test strips them.
            ' For example "12-3456789" shows as is, while "-" or blanks fall back to htCompany(0).
            Dim sFederalTaxID As String = htCompany(12)
            sFederalTaxID = sFederalTaxID.Replace("-", "").Trim()
            If sFederalTaxID.Length > 0 Then
                txtFederalID.Text = htCompany(12)
            Else
                txtFederalID.Text = htCompany(0)
            End If

            'Retrieve Vendor Information
            Dim htVendor As New Hashtable
            Call Module_1099.RetrieveVendorInfomation(htVendor)

            txtVendorID.Text = htVendor(0)
            txtVendorName.Text = htVendor(1)
            txtVendorFederalID.Text = htVendor(2)
            txtVendorAddress1.Text = htVendor(3)
            txtVendorAddress2.Text = htVendor(4)
            txtVendorAddress3.Text = htVendor(5) + ", " + htVendor(6) + " " + htVendor(7)


            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' The row is only read here, so change tracking is turned off for this context.
            db.ObjectTrackingEnabled = False
            Dim lngEntriesID As Long = g_My1099EntriesID
            ' When no row matches, First throws. In add mode that is the expected path into the
            ' Catch.
            Dim q = (From u In db.Main_1099 _
                         Where u.Id.Equals(lngEntriesID) _
                             Select u).First

            If Not q Is Nothing Then
                With q
                    cmbBoxNumber.Text = q.BoxNumber

                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    CheckBox1.Checked = IIf(q.Field1 = "X", True, False)
                    txtField1.Text = .Field2
                    txtField2.Text = .Field3
                    txtField3.Text = .Field4
                    txtField4.Text = .Field5
                    txtField5.Text = .Field6
                    txtField6.Text = .Field7
                    CheckBox2.Checked = IIf(q.Field8 = "X", True, False)
                    txtField8.Text = .Field9
                    txtField9.Text = .Field10
                    txtField10.Text = .Field11
                    txtField12.Text = .Field13
                    ' From 2025 txtField13 is hidden and stays empty.
                    If g_strYear < 2025 Then
                        txtField13.Text = .Field14
                    End If
                    txtField14.Text = .Field15
                    txtField15_1.Text = .Field16
                    txtField16_1.Text = .Field17
                    txtField17_1.Text = .Field18
                    txtField15_2.Text = .Field19
                    txtField16_2.Text = .Field20
                    txtField17_2.Text = .Field21
                    CheckBox3.Checked = IIf(q.Field22 = "X", True, False)
                    TextBox1.Text = .Field23

                End With
            End If

            ' Reached only when a row loaded, so OK then updates that row even if the caller had
            ' set add mode.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' Starts the box list at its first entry. The error message shows only in update mode,
            ' where OK is also disabled so no save can run from a blank form.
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
    ''' <summary>
    ''' Order matters here: the box list must be filled before RetrieveInfomation, which sets its
    ''' text or selects index 0.
    ''' </summary>
    Private Sub Form_1099_MISC_24_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        TextBox2.Text = g_strYear
        Select Case g_strYear
            ' 2025 hides txtField13 to match the year rule in the save paths. Years other than
            ' 2024 and 2025 keep the panel's existing background.
            Case 2025
                txtField13.Visible = False
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099msc_25
            Case 2024
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099msc_24
        End Select
        Call Module_1099.Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)

        Call RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' g_blnAddNewInformation is read at click time, after RetrieveInfomation may have cleared it.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

        If g_blnAddNewInformation Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub

    ''' <summary>
    ''' Lets through digits, control keys such as Backspace, and ".", so a minus sign or comma is
    ''' refused. Several dots still get through and are cleared on Leave. txtField16_1 and
    ''' txtField16_2 are not in this list and take any character.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1.KeyPress, txtField2.KeyPress, txtField3.KeyPress, txtField4.KeyPress, txtField5.KeyPress, txtField6.KeyPress, txtField8.KeyPress, txtField9.KeyPress, txtField10.KeyPress, txtField12.KeyPress, txtField13.KeyPress, txtField14.KeyPress, txtField15_1.KeyPress, txtField17_1.KeyPress, txtField15_2.KeyPress, txtField17_2.KeyPress
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) AndAlso CStr(e.KeyChar) <> "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField1.Leave, txtField2.Leave, txtField3.Leave, txtField4.Leave, txtField5.Leave, txtField6.Leave, txtField8.Leave, txtField9.Leave, txtField10.Leave, txtField12.Leave, txtField13.Leave, txtField14.Leave, txtField15_1.Leave, txtField17_1.Leave, txtField15_2.Leave, txtField17_2.Leave
        Try
            ' The text converts implicitly to Decimal and is written back rounded to two places,
            ' e.g. "12.346" becomes "12.35".
            Dim d As Decimal = sender.Text()
            sender.Text = Math.Round(d, 2).ToString("F")
        Catch ex As Exception
            ' Empty or unconvertible text, such as "1.2.3", leaves the box blank. ToDecimal then reads
            ' it as 0.
            sender.Text = ""
            Exit Sub
        End Try
    End Sub


    'Enter Key Tab 
    Private Sub Form_1099_MISC_24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves focus as Tab would, so leaving an amount box this way also runs the Leave
        ' formatting.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub

End Class
