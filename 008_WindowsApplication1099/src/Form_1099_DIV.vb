' Lets the user enter or edit one 1099-DIV record for a vendor and tax year in the Main_1099
' table, over a form image chosen by year. On load the box-number list is filled, company and
' vendor details are shown, and the row whose Id is g_My1099EntriesID is read into the boxes. A
' successful read switches the shared flag g_blnAddNewInformation to update mode. OK then inserts
' a new row or rewrites that row, copying the same 26 text fields plus three derived amounts, and
' closes the form only when the save succeeds. While typing, amount boxes accept only digits,
' control keys and dots, and they are reformatted to two decimals when focus leaves them.
Option Explicit On

Imports C1.C1Pdf
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Data.SqlServerCe
Imports WELSANOR
Imports System.Linq
Imports System.Data.Linq
Imports System.Collections

''' <summary>
''' Shared state travels through globals: the connection string, vendor ID, year, form type, entry
''' ID and g_blnAddNewInformation are read here, and only g_blnAddNewInformation is written by this
''' form.
''' </summary>
Friend Class Form_1099_DIV

    ''' <summary>
    ''' Builds a new Main_1099 row from the form and inserts it through its own data context. Any
    ''' failure, such as a conversion error on the global vendor ID or year, is shown in a message
    ''' box. The form then stays open with its input intact, because Close comes after
    ''' SubmitChanges.
    ''' </summary>
    Private Sub AddNewInfo()

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim WriteNew_1099_Vendor_BOX As Main_1099
            WriteNew_1099_Vendor_BOX = New Main_1099

            WriteNew_1099_Vendor_BOX.VendorID = CLng(g_MyVendorID)
            WriteNew_1099_Vendor_BOX.Year = CInt(g_strYear)
            WriteNew_1099_Vendor_BOX.Type1099 = g_My1099Form
            ' If no box number is selected, SelectedItem is Nothing and ToString throws, so the
            ' Catch reports it and nothing is inserted.
            WriteNew_1099_Vendor_BOX.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            ' IIf returns Object, so 1 or 0 is converted to the property's type here, and
            ' RetrieveInfomation turns it back into a check state.
            WriteNew_1099_Vendor_BOX.Void = IIf(chkVoid.Checked = True, 1, 0)
            WriteNew_1099_Vendor_BOX.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
            ' Check boxes are stored as "X" or an empty string, and RetrieveInfomation treats only
            ' exactly "X" as checked.
            WriteNew_1099_Vendor_BOX.Field1 = IIf(CheckBox1.Checked = True, "X", "")
            WriteNew_1099_Vendor_BOX.Field2 = txtField1a.Text 'Total Ordinary Dividends
            WriteNew_1099_Vendor_BOX.Field3 = txtField1b.Text 'Qualified Dividends
            WriteNew_1099_Vendor_BOX.Field4 = txtField2a.Text '2a.	Total Capital Gain Distr
            WriteNew_1099_Vendor_BOX.Field5 = txtField2b.Text ' Unrecapture Sec 1250 Gain 
            WriteNew_1099_Vendor_BOX.Field6 = txtField2e.Text
            WriteNew_1099_Vendor_BOX.Field7 = txtField2f.Text
            WriteNew_1099_Vendor_BOX.Field8 = txtField3.Text '3. Nondivident Distributions
            WriteNew_1099_Vendor_BOX.Field9 = txtField4.Text '4. Federal Income tax withheld
            WriteNew_1099_Vendor_BOX.Field10 = txtField5.Text ' Section 199A Divident
            WriteNew_1099_Vendor_BOX.Field11 = txtField6.Text
            ' Field12 takes box 8 and Field13 takes box 7, the reverse of box order. UpdateInfo
            ' and RetrieveInfomation use the same crossing, so a change must be made in all three
            ' places or the two boxes swap on reload.
            WriteNew_1099_Vendor_BOX.Field12 = txtField8.Text
            WriteNew_1099_Vendor_BOX.Field13 = txtField7.Text
            WriteNew_1099_Vendor_BOX.Field14 = txtField9.Text '9. Cash liquidation
            WriteNew_1099_Vendor_BOX.Field15 = txtField10.Text
            WriteNew_1099_Vendor_BOX.Field16 = txtField12.Text
            WriteNew_1099_Vendor_BOX.Field17 = txtField14_1.Text '14.State name
            WriteNew_1099_Vendor_BOX.Field18 = txtField15_1.Text '15.State ID Nr
            WriteNew_1099_Vendor_BOX.Field19 = txtField16_1.Text '16. State tax withheld
            WriteNew_1099_Vendor_BOX.Field20 = txtField14_2.Text '14. State name
            WriteNew_1099_Vendor_BOX.Field21 = txtField15_2.Text '15. State ID Nr
            WriteNew_1099_Vendor_BOX.Field22 = txtField16_2.Text '16. State tax withheld
            WriteNew_1099_Vendor_BOX.Field23 = IIf(CheckBox2.Checked = True, "X", "")
            WriteNew_1099_Vendor_BOX.Field24 = txtField13.Text
            WriteNew_1099_Vendor_BOX.Field25 = txtField2c.Text
            WriteNew_1099_Vendor_BOX.Field26 = txtField2d.Text
            With WriteNew_1099_Vendor_BOX

                .Payroll = False
                ' ToDecimal reads the box text in the current culture, as Leave formats it and the
                ' print reads it.
                .FederalAmount = ToDecimal(txtField4.Text)
                ' VendorBoxAmount is the amount of the one box picked in cmbBoxNumber, so changing
                ' the selection changes this value even when no amount changes.
                .VendorBoxAmount = GetBoxAmount()
                ' Only boxes 1a, 2a, 3, 9, 10 and 12 are summed. For example, 1a 100.00, 2a 50.00,
                ' 3 10.00, 9 25.00, 10 0.00 and 12 0.00 give 185.00. Box 4 goes to FederalAmount
                ' alone, and 1b, 2b to 2f, 5 to 8, 13 and the state amounts are left out.
                .TotalAmount = ToDecimal(txtField1a.Text) + ToDecimal(txtField2a.Text) + ToDecimal(txtField3.Text) + ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField12.Text)
                .CreateDate = Now()
            End With

            ' InsertOnSubmit only queues the row; nothing reaches the database until
            ' SubmitChanges.
            db.Main_1099.InsertOnSubmit(WriteNew_1099_Vendor_BOX)

            db.SubmitChanges()
            Me.Close()
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    ''' <summary>
    ''' Maps the selected box label to the text box holding its amount. Each If is tested in turn
    ''' with no Else, so a later match would overwrite an earlier one. Boxes 8, 2c, 2d and 13 have
    ''' no test, and a label equal to none of the constants returns 0.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal

        Dim strSelected As String
        Dim curAmount As Decimal = 0
        strSelected = cmbBoxNumber.SelectedItem.ToString.ToUpper

        If strSelected = BOXTYPE_DIV_1A Then curAmount = ToDecimal(txtField1a.Text)
        If strSelected = BOXTYPE_DIV_1B Then curAmount = ToDecimal(txtField1b.Text)
        If strSelected = BOXTYPE_DIV_2A Then curAmount = ToDecimal(txtField2a.Text)
        If strSelected = BOXTYPE_DIV_2B Then curAmount = ToDecimal(txtField2b.Text)
        If strSelected = BOXTYPE_DIV_2E Then curAmount = ToDecimal(txtField2e.Text)
        If strSelected = BOXTYPE_DIV_2F Then curAmount = ToDecimal(txtField2f.Text)

        If strSelected = BOXTYPE_DIV_3 Then
            curAmount = ToDecimal(txtField3.Text)
        End If
        If strSelected = BOXTYPE_DIV_4 Then curAmount = ToDecimal(txtField4.Text)
        If strSelected = BOXTYPE_DIV_5 Then curAmount = ToDecimal(txtField5.Text)

        If strSelected = BOXTYPE_DIV_6 Then
            curAmount = ToDecimal(txtField6.Text)
        End If
        If strSelected = BOXTYPE_DIV_7 Then curAmount = ToDecimal(txtField7.Text)

        If strSelected = BOXTYPE_DIV_9 Then
            curAmount = ToDecimal(txtField9.Text)
        End If
        If strSelected = BOXTYPE_DIV_10 Then curAmount = ToDecimal(txtField10.Text)
        If strSelected = BOXTYPE_DIV_12 Then curAmount = ToDecimal(txtField12.Text)
        Return curAmount
    End Function

    ''' <summary>
    ''' Rewrites the stored row through a tracking data context, so SubmitChanges detects and sends
    ''' the property changes below. VendorID, Year, Type1099, Payroll and CreateDate are not touched
    ''' and keep their stored values, and ChangedDate is stamped instead.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim entryId As Long = CLng(g_My1099EntriesID)
            Dim UpdateVendor As Main_1099
            ' First throws when no row has this Id, so that case ends in the Catch message and the
            ' form stays open.
            UpdateVendor = (From c In db.Main_1099 Where c.Id.Equals(entryId) Select c).First
            If Not UpdateVendor Is Nothing Then
                With UpdateVendor

                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper

                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = IIf(CheckBox1.Checked = True, "X", "")
                    .Field2 = txtField1a.Text 'Total Ordinary Dividends
                    .Field3 = txtField1b.Text 'Qualified Dividends
                    .Field4 = txtField2a.Text '2a.	Total Capital Gain Distr
                    .Field5 = txtField2b.Text ' Unrecapture Sec 1250 Gain 
                    .Field6 = txtField2e.Text
                    .Field7 = txtField2f.Text
                    .Field8 = txtField3.Text '3. Nondivident Distributions
                    .Field9 = txtField4.Text '4. Federal Income tax withheld
                    .Field10 = txtField5.Text ' Section 199A Divident
                    .Field11 = txtField6.Text
                    .Field12 = txtField8.Text
                    .Field13 = txtField7.Text
                    .Field14 = txtField9.Text '9. Cash liquidation
                    .Field15 = txtField10.Text
                    .Field16 = txtField12.Text
                    .Field17 = txtField14_1.Text '14.State name
                    .Field18 = txtField15_1.Text '15.State ID Nr
                    .Field19 = txtField16_1.Text '16. State tax withheld
                    .Field20 = txtField14_2.Text '14. State name
                    .Field21 = txtField15_2.Text '15. State ID Nr
                    .Field22 = txtField16_2.Text '16. State tax withheld
                    .Field23 = IIf(CheckBox2.Checked = True, "X", "")
                    .Field24 = txtField13.Text
                    .Field25 = txtField2c.Text
                    .Field26 = txtField2d.Text
                    ' The three derived amounts are recomputed from the boxes exactly as in
                    ' AddNewInfo, so both paths store the same totals for the same input.
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1a.Text) + ToDecimal(txtField2a.Text) + ToDecimal(txtField3.Text) + ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField12.Text)
                    .ChangedDate = Now()

                End With
                db.SubmitChanges()

            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the payer and recipient panels from hashtables keyed by position, then loads the
    ''' stored record into the boxes. It also settles the mode for ActOk_Click through
    ''' g_blnAddNewInformation. Company key 2 is not read.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim myhash As New Hashtable
            RetrieveCompanyInfomation(myhash)
            txtFederalID.Text = myhash.Item(0)
            txtName.Text = myhash.Item(1)
            txtAddress1.Text = myhash.Item(3)
            txtAddress2.Text = myhash.Item(4)
            ' Items 5, 6 and 7 are joined with no separator, so any spacing must already be inside
            ' the stored values.
            txtAddress3.Text = myhash.Item(5) & "" & myhash.Item(6) & "" & myhash.Item(7)
            txtPhone.Text = myhash.Item(8)
            Dim VendorInfo As New Hashtable
            RetrieveVendorInfomation(VendorInfo)
            txtVendorID.Text = VendorInfo.Item(0)
            txtVendorName.Text = VendorInfo.Item(1)
            txtVendorFederalID.Text = VendorInfo.Item(2)
            txtVendorAddress1.Text = VendorInfo.Item(3)
            txtVendorAddress2.Text = VendorInfo.Item(4)
            txtVendorAddress3.Text = VendorInfo.Item(5) + "" + VendorInfo.Item(6) + "" + VendorInfo.Item(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads; UpdateInfo loads the row again in
            ' its own context in order to save it.
            db.ObjectTrackingEnabled = False

            Dim entryId As Long = CLng(g_My1099EntriesID)
            Dim UpdateBOX As Main_1099
            UpdateBOX = (From c In db.Main_1099 Where c.Id.Equals(entryId) Select c).First
            If Not UpdateBOX Is Nothing Then
                With UpdateBOX

                    ' Load fills the box list before this method runs, so the stored label can be
                    ' matched against the list's items.
                    cmbBoxNumber.Text = UpdateBOX.BoxNumber
                    ' Void and Corrected were stored as 1 or 0, and they are converted implicitly
                    ' so that 1 checks the box.
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    CheckBox1.Checked = IIf(UpdateBOX.Field1 = "X", True, False)
                    txtField1a.Text = .Field2 'Total Ordinary Dividends
                    txtField1b.Text = .Field3 'Qualified Dividends
                    txtField2a.Text = .Field4 '2a.	Total Capital Gain Distr
                    txtField2b.Text = .Field5 ' Unrecapture Sec 1250 Gain 
                    txtField2e.Text = .Field6
                    txtField2f.Text = .Field7
                    txtField3.Text = .Field8 '3. Nondivident Distributions
                    txtField4.Text = .Field9 '4. Federal Income tax withheld
                    txtField5.Text = .Field10 ' Section 199A Divident
                    txtField6.Text = .Field11
                    txtField8.Text = .Field12
                    txtField7.Text = .Field13
                    txtField9.Text = .Field14 '9. Cash liquidation
                    txtField10.Text = .Field15
                    txtField12.Text = .Field16
                    txtField14_1.Text = .Field17 '14.State name
                    txtField15_1.Text = .Field18 '15.State ID Nr
                    txtField16_1.Text = .Field19 '16. State tax withheld
                    txtField14_2.Text = .Field20 '14. State name
                    txtField15_2.Text = .Field21 '15. State ID Nr
                    txtField16_2.Text = .Field22 '16. State tax withheld
                    CheckBox2.Checked = IIf(UpdateBOX.Field23 = "X", True, False)
                    txtField13.Text = .Field24
                    txtField2c.Text = .Field25
                    txtField2d.Text = .Field26

                End With

            End If
            ' Reaching this line means a row with this Id was read, so OK will call UpdateInfo
            ' even if the form was opened to add.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In add mode a missing row is expected and no message is shown. In edit mode the
            ' failure is reported and OK is disabled, so the partly filled form cannot be saved.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Either way the first box label is selected. This needs a non-empty list, because
            ' SelectedIndex 0 on an empty combo box throws, and here that is outside any Try.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub
    ''' <summary>
    ''' Closes without saving; rows are written only from ActOk_Click.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' g_strYear is compared with numeric cases, so the string "2023" matches Case 2022, 2023.
    ''' Years outside 2020 to 2026 keep whatever image the panel already has. The box list must be
    ''' filled before RetrieveInfomation, which reads and selects from it.
    ''' </summary>
    Private Sub Form_1099_DIV_18_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        Select Case g_strYear
            Case 2024, 2025, 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099div_24
                TextBox1.Visible = True
                TextBox1.Text = g_strYear
            Case 2022, 2023
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099div_22
                TextBox1.Visible = True
                ' Mid from position 3 keeps the last two digits, so "2023" shows as "23", while
                ' 2024 onward shows the full year.
                TextBox1.Text = Mid(g_strYear, 3)
            Case 2021
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099div_21

            Case 2020
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099div_20
        End Select

        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' The flag may have been switched off by RetrieveInfomation during Load, and it decides
        ' between inserting and updating.
        If g_blnAddNewInformation = True Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1a.KeyPress, _
                                                                                                                             txtField1b.KeyPress, _
                                                                                                                             txtField2a.KeyPress, _
                                                                                                                             txtField2b.KeyPress, _
                                                                                                                             txtField2c.KeyPress, _
                                                                                                                             txtField2d.KeyPress, _
                                                                                                                             txtField2e.KeyPress, _
                                                                                                                             txtField2f.KeyPress, _
                                                                                                                             txtField3.KeyPress, _
                                                                                                                             txtField4.KeyPress, _
                                                                                                                             txtField5.KeyPress, _
                                                                                                                             txtField6.KeyPress, _
                                                                                                                             txtField7.KeyPress, _
                                                                                                                             txtField9.KeyPress, _
                                                                                                                             txtField10.KeyPress, _
                                                                                                                             txtField13.KeyPress, _
                                                                                                                             txtField12.KeyPress, _
                                                                                                                             txtField16_1.KeyPress, _
                                                                                                                             txtField16_2.KeyPress

        ' Lets through digits, control keys such as Backspace, and the dot; every other key is
        ' swallowed by setting Handled. A minus or comma cannot be typed, but a second dot can,
        ' and pasted text is not filtered here. Leave clears whatever CDec cannot read.
        Select Case Char.IsNumber(e.KeyChar) = True OrElse _
                     Char.IsControl(e.KeyChar) = True OrElse _
                     e.KeyChar = "."
            Case True

            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField1a.Leave, _
                                                                                                txtField1b.Leave, _
                                                                                                txtField2a.Leave, _
                                                                                                txtField2b.Leave, _
                                                                                                txtField2c.Leave, _
                                                                                                txtField2d.Leave, _
                                                                                                txtField2e.Leave, _
                                                                                                txtField2f.Leave, _
                                                                                                txtField3.Leave, _
                                                                                                txtField4.Leave, _
                                                                                                txtField5.Leave, _
                                                                                                txtField6.Leave, _
                                                                                                txtField7.Leave, _
                                                                                                txtField9.Leave, _
                                                                                                txtField10.Leave, _
                                                                                                txtField13.Leave, _
                                                                                                txtField12.Leave, _
                                                                                                txtField16_1.Leave, _
                                                                                                txtField16_2.Leave
        ' sender is Object, so .Text is resolved late at run time, and the same handler serves
        ' every amount box in the list.
        Try
            ' CDec parses in the current culture and throws on an empty box or text like "1.2.3",
            ' which sends control to the Catch.
            Dim temp As Decimal = CDec(sender.Text)

            ' Decimal.Round uses banker's rounding, so 2.345 becomes 2.34 and 2.355 becomes 2.36.
            ' The "F2" format has no group separator, which Val would stop at, so 1234.5 shows as
            ' "1234.50".
            sender.Text = Decimal.Round(temp, 2).ToString("F2")

        Catch ex As Exception
            ' Unreadable or empty input becomes an empty string rather than zero, and that empty
            ' text is what gets saved.
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_DIV_18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Turns Enter into Tab, which moves focus to the next control and so also fires Leave,
        ' formatting the amount just typed. The form receives keys from its child controls only
        ' when KeyPreview is on.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
