' Runs a data-entry form for one 1099-R record, stored as a Main_1099 row with thirty text fields
' plus derived amounts. On load it picks the year's background image, fills the box-number list,
' shows company and vendor details and, when a row with g_My1099EntriesID exists, copies that row
' into the controls. OK either inserts a new row or updates the loaded one, depending on
' g_blnAddNewInformation, which the load step can switch from True to False. The amount boxes
' share a key filter and a leave handler that reformats their text.
Imports System.Drawing.Printing
Imports System.Linq.Expressions

Partial Friend Class Form_1099_R
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Add information
    ''' </summary>
    Private Sub AddNewInfo()
        ' A failure anywhere, including the box list having no selection, shows the message and
        ' keeps the form open; the form closes only after SubmitChanges succeeds.
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim vendorInfo As New Main_1099()
            vendorInfo.VendorID = g_MyVendorID
            vendorInfo.Year = g_strYear
            vendorInfo.Type1099 = g_My1099Form
            vendorInfo.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            vendorInfo.Void = IIf(chkVoid.Checked, 1, 0)
            vendorInfo.Corrected = IIf(chkCorrected.Checked, 1, 0)
            ' The FieldN numbers do not follow the control names: Field3, Field4, Field10 and
            ' Field29 hold the check boxes as "X" or empty, so txtField3 lands in Field5 and so
            ' on. RetrieveInfomation and UpdateInfo use the same mapping, so change all three
            ' together.
            vendorInfo.Field1 = txtField1.Text
            vendorInfo.Field2 = txtField2a.Text
            vendorInfo.Field3 = IIf(CheckBox1.Checked, "X", "")
            vendorInfo.Field4 = IIf(CheckBox2.Checked, "X", "")
            vendorInfo.Field5 = txtField3.Text
            vendorInfo.Field6 = txtField4.Text
            vendorInfo.Field7 = txtField5.Text
            vendorInfo.Field8 = txtField6.Text
            vendorInfo.Field9 = txtField7.Text
            vendorInfo.Field10 = IIf(CheckBox3.Checked, "X", "")
            vendorInfo.Field11 = txtField8.Text
            vendorInfo.Field12 = txtField8p.Text
            vendorInfo.Field13 = txtField9a.Text
            vendorInfo.Field14 = txtField9b.Text
            vendorInfo.Field15 = txtField12_1.Text
            vendorInfo.Field16 = txtField13_1.Text
            vendorInfo.Field17 = txtField14_1.Text
            vendorInfo.Field18 = txtField12_2.Text
            vendorInfo.Field19 = txtField13_2.Text
            vendorInfo.Field20 = txtField14_2.Text

            vendorInfo.Field21 = txtField15_1.Text
            vendorInfo.Field22 = txtField16_1.Text
            vendorInfo.Field23 = txtField17_1.Text
            vendorInfo.Field24 = txtField15_2.Text
            vendorInfo.Field25 = txtField16_2.Text
            vendorInfo.Field26 = txtField17_2.Text

            vendorInfo.Field27 = txtField10.Text
            vendorInfo.Field28 = txtField11.Text
            vendorInfo.Field29 = IIf(CheckBox4.Checked, "X", "")
            vendorInfo.Field30 = txtFieldDateOfPayment.Text & ""

            ' Payroll, VendorID, Year and Type1099 are set only here, so UpdateInfo leaves them as
            ' they were first stored.
            vendorInfo.Payroll = False
            ' The federal amount comes from box 4 and the total from box 1, read in the current
            ' culture as the Leave handler formats them.
            vendorInfo.FederalAmount = ToDecimal(txtField4.Text)
            vendorInfo.VendorBoxAmount = GetBoxAmount()
            vendorInfo.TotalAmount = ToDecimal(txtField1.Text)
            ' CreateDate is local time from Now; UpdateInfo sets ChangedDate instead and never
            ' touches CreateDate.
            vendorInfo.CreateDate = Now
            db.Main_1099.InsertOnSubmit(vendorInfo)
            db.SubmitChanges()
            Me.Close()
        Catch ex As Exception
            MsgBox("Add 1099 Information Error:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    '''  Get the box number amount.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        ' Returns 0 for any box not listed below, for example "7" or "9A", so VendorBoxAmount is
        ' zero for those. The value is upper-cased first, so a list item "2a" still matches "2A".
        GetBoxAmount = 0
        Dim strBoxNumber As String = cmbBoxNumber.SelectedItem.ToString.ToUpper
        Select Case strBoxNumber
            Case "1"
                GetBoxAmount = ToDecimal(txtField1.Text)
            Case "2A"
                GetBoxAmount = ToDecimal(txtField2a.Text)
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
            Case "9B"
                GetBoxAmount = ToDecimal(txtField9b.Text)
            Case "10"
                GetBoxAmount = ToDecimal(txtField10.Text)
        End Select
    End Function
    ''' <summary>
    '''  Update 
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim lngEntriesID As Long = g_My1099EntriesID
            ' Each call opens a new context, so the row is tracked here and SubmitChanges writes
            ' only the changed columns. First throws when no row has this Id, and the catch
            ' reports it.
            Dim my1099Entries As Main_1099 = db.Main_1099.Where(Function(w) w.Id.Equals(lngEntriesID)).First
            If Not my1099Entries Is Nothing Then
                With my1099Entries
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked, 1, 0)
                    .Field1 = txtField1.Text
                    .Field2 = txtField2a.Text
                    .Field3 = IIf(CheckBox1.Checked, "X", "")
                    .Field4 = IIf(CheckBox2.Checked, "X", "")
                    .Field5 = txtField3.Text
                    .Field6 = txtField4.Text
                    .Field7 = txtField5.Text
                    .Field8 = txtField6.Text
                    .Field9 = txtField7.Text
                    .Field10 = IIf(CheckBox3.Checked, "X", "")
                    .Field11 = txtField8.Text
                    .Field12 = txtField8p.Text
                    .Field13 = txtField9a.Text
                    .Field14 = txtField9b.Text
                    .Field15 = txtField12_1.Text
                    .Field16 = txtField13_1.Text
                    .Field17 = txtField14_1.Text
                    .Field18 = txtField12_2.Text
                    .Field19 = txtField13_2.Text
                    .Field20 = txtField14_2.Text

                    .Field21 = txtField15_1.Text
                    .Field22 = txtField16_1.Text
                    .Field23 = txtField17_1.Text
                    .Field24 = txtField15_2.Text
                    .Field25 = txtField16_2.Text
                    .Field26 = txtField17_2.Text

                    .Field27 = txtField10.Text
                    .Field28 = txtField11.Text
                    .Field29 = IIf(CheckBox4.Checked, "X", "")
                    .Field30 = txtFieldDateOfPayment.Text & ""

                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1.Text)
                    .ChangedDate = Now
                End With
                db.SubmitChanges()
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("Update 1099 Information Error:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' The company and vendor tables are read by integer keys; company key 2 is never shown. Keys
    ''' 5, 6 and 7 are joined with a comma and two spaces into the third address line.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim company As New Collections.Hashtable
            RetrieveCompanyInfomation(company)
            Me.txtFederalID.Text = company.Item(0)
            Me.txtName.Text = company.Item(1)
            Me.txtAddress1.Text = company.Item(3)
            Me.txtAddress2.Text = company.Item(4)
            Me.txtAddress3.Text = company.Item(5) & "," & company.Item(6) & "  " & company.Item(7)
            Me.txtPhone.Text = company.Item(8)

            Dim vendor As New Collections.Hashtable
            RetrieveVendorInfomation(vendor)
            Me.txtVendorID.Text = vendor.Item(0)
            Me.txtVendorName.Text = vendor.Item(1)
            Me.txtVendorFederalID.Text = vendor.Item(2)
            Me.txtVendorAddress1.Text = vendor.Item(3)
            Me.txtVendorAddress2.Text = vendor.Item(4)
            Me.txtVendorAddress3.Text = vendor.Item(5) + "," + vendor.Item(6) + "  " + vendor.Item(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads; saving goes through the new context
            ' in UpdateInfo.
            db.ObjectTrackingEnabled = False
            Dim lngEntriesID As Long = g_My1099EntriesID
            ' In add mode there is usually no row with this Id, so First throws and the catch
            ' leaves the form empty apart from the first box number.
            Dim my1099Entries As Main_1099 = db.Main_1099.Where(Function(w) w.Id.Equals(lngEntriesID)).First
            If my1099Entries IsNot Nothing Then
                With my1099Entries
                    cmbBoxNumber.Text = my1099Entries.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    txtField1.Text = .Field1
                    txtField2a.Text = .Field2
                    CheckBox1.Checked = IIf(my1099Entries.Field3 = "X", True, False)
                    CheckBox2.Checked = IIf(my1099Entries.Field4 = "X", True, False)
                    txtField3.Text = .Field5
                    txtField4.Text = .Field6
                    txtField5.Text = .Field7
                    txtField6.Text = .Field8
                    txtField7.Text = .Field9
                    CheckBox3.Checked = IIf(my1099Entries.Field10 = "X", True, False)
                    txtField8.Text = .Field11
                    txtField8p.Text = .Field12
                    txtField9a.Text = .Field13
                    txtField9b.Text = .Field14
                    txtField12_1.Text = .Field15
                    txtField13_1.Text = .Field16
                    txtField14_1.Text = .Field17
                    txtField12_2.Text = .Field18
                    txtField13_2.Text = .Field19
                    txtField14_2.Text = .Field20

                    txtField15_1.Text = .Field21
                    txtField16_1.Text = .Field22
                    txtField17_1.Text = .Field23
                    txtField15_2.Text = .Field24
                    txtField16_2.Text = .Field25
                    txtField17_2.Text = .Field26

                    txtField10.Text = .Field27
                    txtField11.Text = .Field28
                    CheckBox4.Checked = IIf(my1099Entries.Field29 = "X", True, False)
                    txtFieldDateOfPayment.Text = .Field30
                End With
            End If
            ' Reached only when a row was found and loaded, so a form opened for adding turns into
            ' an edit of that row and OK will call UpdateInfo.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In edit mode a failed load is reported and OK is disabled so the empty controls
            ' cannot overwrite the stored row; in add mode the failure is silent.
            If g_blnAddNewInformation = False Then
                MsgBox("Retrieve 1099 Information Error:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Defaults the box list so GetBoxAmount has a selection even when nothing was loaded.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_R_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' The year is compared with integer cases through VB conversion; a year outside 2020 to
        ' 2025 leaves the panel without a background image.
        Select Case g_strYear
            Case 2025
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099r_25
            Case 2024
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099r_24
            Case 2023
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099r_23
            Case 2022
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099r_22
            Case 2021
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099r_21
            Case 2020
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099r_20
        End Select
        ' The list must be filled before RetrieveInfomation, which sets the combo text from the
        ' stored box number or falls back to index 0.
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' The flag is read at click time, after RetrieveInfomation may have cleared it.
        If g_blnAddNewInformation Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField12_1.KeyPress, txtField12_2.KeyPress, txtField14_1.KeyPress, txtField14_2.KeyPress, txtField15_1.KeyPress, txtField15_2.KeyPress, txtField17_1.KeyPress, txtField17_2.KeyPress, txtField1.KeyPress, txtField2a.KeyPress, txtField3.KeyPress, txtField4.KeyPress, txtField5.KeyPress, txtField6.KeyPress, txtField8.KeyPress, txtField9b.KeyPress
        ' Only digits, control keys such as Backspace, and "." get through; "-" and "," are
        ' dropped, so negative or grouped amounts cannot be typed. Pasted text is not filtered
        ' here, and the Leave handler clears any that fails to convert.
        If Not (Char.IsNumber(e.KeyChar)) AndAlso (Not (Char.IsControl(e.KeyChar))) AndAlso (Not (e.KeyChar = ".")) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField12_1.Leave, txtField12_2.Leave, txtField14_1.Leave, txtField14_2.Leave, txtField15_1.Leave, txtField15_2.Leave, txtField17_1.Leave, txtField17_2.Leave, txtField1.Leave, txtField2a.Leave, txtField3.Leave, txtField4.Leave, txtField5.Leave, txtField6.Leave, txtField8.Leave, txtField9b.Leave
        Try
            Dim dblAmount As Decimal
            ' Late-bound conversion of the text to Decimal; empty text, "1.2.3" or other
            ' non-numbers throw and the box is cleared.
            dblAmount = sender.Text
            ' The text is rounded to two places without group separators, for example "1234.5"
            ' becomes "1234.50" and "0" becomes "0.00".
            sender.Text = CDec(Math.Round(dblAmount, 2)).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub
    Private Sub Form_1099_R_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves focus to the next control as Tab would; the form sees child keys here only
        ' when its key preview routes them to it.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
