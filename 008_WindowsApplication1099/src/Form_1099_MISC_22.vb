' Edits a single 1099 entry on a form: the load handler fills the box-number list, shows company
' and vendor headings, and loads any existing row into the controls. OK then either inserts a new
' Main_1099 row or updates the loaded one, depending on the shared flag g_blnAddNewInformation.
' Both write paths use the same control-to-field mapping, and GetBoxAmount picks the vendor's box
' amount for each. The amount boxes share one keystroke filter and one leave handler, which rounds
' the entry to two decimals.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.Linq
Imports System.Data.Sql
Imports System.Linq
Imports System.Data.SqlServerCe
Imports System.Data.Linq.Mapping
Imports System.Xml.Linq


Partial Class Form_1099_MISC_22

    ''' <summary>
    ''' Builds a new row from the shared vendor, year and form globals plus the controls, then
    ''' inserts it. The form closes only after SubmitChanges succeeds; any error, including no box
    ''' number being selected, shows a message and leaves the form open.
    ''' </summary>
    Private Sub AddNewInfo()

        Try
            Dim OpenData As New MyDatabaseContext(g_strConnectionString)

            Dim NewInfo As New Main_1099
            With NewInfo
                .VendorID = g_MyVendorID
                .Year = g_strYear
                .Type1099 = g_My1099Form
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper + ""
                .Void = IIf(chkVoid.Checked = True, 1, 0)
                .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                ' Each check box is stored as "X" or an empty string, and RetrieveInfomation tests
                ' for exactly "X" when reading it back.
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
                ' Field numbers run one ahead of the text-box numbers, so Field12 is written as
                ' empty and txtField12 goes into Field13.
                .Field12 = ""
                .Field13 = txtField12.Text
                .Field14 = txtField13.Text
                .Field15 = txtField14.Text
                .Field16 = txtField15_1.Text
                .Field17 = txtField16_1.Text
                .Field18 = txtField17_1.Text
                .Field19 = txtField15_2.Text
                .Field20 = txtField16_2.Text
                .Field21 = txtField17_2.Text
                .Field22 = IIf(CheckBox3.Checked = True, "X", "")
                .Field23 = TextBox1.Text + ""
                .Payroll = 0
                ' ToDecimal reads the box in the current culture and returns 0 for an empty box, so a blank amount
                ' saves as 0.
                .FederalAmount = ToDecimal(txtField4.Text)
                ' TotalAmount sums nine amount boxes but leaves out txtField4, which is kept apart
                ' as FederalAmount. For example, 100.00 in txtField1 and 50.00 in txtField4 gives
                ' a total of 100.00.
                .VendorBoxAmount = GetBoxAmount()
                .TotalAmount = (ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField3.Text) + ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text) + ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField13.Text))
                .CreateDate = Now
            End With
            OpenData.Main_1099.InsertOnSubmit(NewInfo)
            OpenData.SubmitChanges()
            Me.Close()
        Catch err As Exception
            MsgBox("Unable to complete the operation at this time." & vbCrLf & err.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the amount for the selected box number. Box 4 reads txtField5 because txtField4
    ''' holds the federal amount, so "6" reads txtField8. Any value outside "1" to "9" returns 0.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1"
                GetBoxAmount = ToDecimal(txtField1.Text)
            Case "2"
                GetBoxAmount = ToDecimal(txtField2.Text)
            Case "3"
                GetBoxAmount = ToDecimal(txtField3.Text)
            Case "4"
                GetBoxAmount = ToDecimal(txtField5.Text)
            Case "5"
                GetBoxAmount = ToDecimal(txtField6.Text)
            Case "6"
                GetBoxAmount = ToDecimal(txtField8.Text)
            Case "7"
                GetBoxAmount = ToDecimal(txtField9.Text)
            Case "8"
                GetBoxAmount = ToDecimal(txtField10.Text)
            Case "9"
                GetBoxAmount = ToDecimal(txtField13.Text)

        End Select
    End Function

    ''' <summary>
    ''' Overwrites the row with id g_My1099EntriesID using the same mapping as AddNewInfo. VendorID,
    ''' Year, Type1099, Payroll and CreateDate are left unchanged, and ChangedDate is stamped
    ''' instead.
    ''' </summary>
    Private Sub UpdateInfo()

        Try
            Dim OpenData As New MyDatabaseContext(g_strConnectionString)
            Dim UnpackID As Long = CLng(g_My1099EntriesID)
            ' First throws InvalidOperationException when no row matches, so a missing id ends in
            ' the Catch message rather than the Nothing check below.
            Dim getInfo = (From c In OpenData.Main_1099
                           Where c.Id.Equals(UnpackID)).First

            If getInfo IsNot Nothing Then
                With getInfo

                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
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
                    .Field14 = txtField13.Text
                    .Field15 = txtField14.Text
                    .Field16 = txtField15_1.Text
                    .Field17 = txtField16_1.Text
                    .Field18 = txtField17_1.Text
                    .Field19 = txtField15_2.Text
                    .Field20 = txtField16_2.Text
                    .Field21 = txtField17_2.Text
                    .Field22 = IIf(CheckBox3.Checked = True, "X", "")
                    .Field23 = TextBox1.Text + ""

                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = (ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField3.Text) + ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text) + ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField13.Text))
                    .ChangedDate = Now
                End With
                ' The context tracks the object it loaded, so SubmitChanges writes only the
                ' properties changed above.
                OpenData.SubmitChanges()
            End If
            Me.Close()
        Catch err As Exception
            MsgBox("Unable to complete the operation at this time." & vbCrLf & err.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the read-only company and vendor headings, then copies the saved entry back into the
    ''' controls using the reverse of the save mapping.
    ''' </summary>
    Private Sub RetrieveInfomation()
        '=============================================================================================================
        Try

            Dim oHash As New Hashtable

            Call RetrieveCompanyInfomation(oHash)
            ' Company values are read by integer keys, and key 2 is not shown. Keys 5, 6 and 7 are
            ' joined into one "city, state zip" style line.
            txtFederalID.Text = oHash(0)
            txtName.Text = oHash(1)
            txtAddress1.Text = oHash(3)
            txtAddress2.Text = oHash(4)
            txtAddress3.Text = oHash(5) & ", " & oHash(6) & " " & oHash(7)
            txtPhone.Text = oHash(8)

            Dim oHash_Vendor As New Hashtable

            Call RetrieveVendorInfomation(oHash_Vendor)
            txtVendorID.Text = oHash_Vendor(0)
            txtVendorName.Text = oHash_Vendor(1)
            txtVendorFederalID.Text = oHash_Vendor(2)
            txtVendorAddress1.Text = oHash_Vendor(3)
            txtVendorAddress2.Text = oHash_Vendor(4)
            txtVendorAddress3.Text = oHash_Vendor(5) + ", " + oHash_Vendor(6) + " " + oHash_Vendor(7)
            '=============================================================================================================
            Dim OpenData As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because this context only reads. UpdateInfo later reloads the
            ' row in its own context.
            OpenData.ObjectTrackingEnabled = False

            Dim UnpackID As Long = CLng(g_My1099EntriesID)

            Dim GetValue = (From c In OpenData.Main_1099
                                Where c.Id.Equals(UnpackID)).First
            If GetValue IsNot Nothing Then

                With GetValue
                    cmbBoxNumber.Text = GetValue.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    CheckBox1.Checked = IIf(GetValue.Field1 = "X", True, False)
                    txtField1.Text = .Field2
                    txtField2.Text = .Field3
                    txtField3.Text = .Field4
                    txtField4.Text = .Field5
                    txtField5.Text = .Field6
                    txtField6.Text = .Field7
                    CheckBox2.Checked = IIf(GetValue.Field8 = "X", True, False)
                    txtField8.Text = .Field9
                    txtField9.Text = .Field10
                    txtField10.Text = .Field11
                    txtField12.Text = .Field13
                    txtField13.Text = .Field14
                    txtField14.Text = .Field15
                    txtField15_1.Text = .Field16
                    txtField16_1.Text = .Field17
                    txtField17_1.Text = .Field18
                    txtField15_2.Text = .Field19
                    txtField16_2.Text = .Field20
                    txtField17_2.Text = .Field21
                    CheckBox3.Checked = IIf(GetValue.Field22 = "X", True, False)
                    TextBox1.Text = .Field23
                End With
            End If
            ' Reaching this point means an existing row was loaded, so OK will update it rather
            ' than insert a new one.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' A failed load, such as no row for a new entry, defaults to the first box number. The
            ' error is shown and OK is disabled only when the flag was already False, meaning an
            ' existing entry was expected.
            cmbBoxNumber.SelectedIndex = 0
            If g_blnAddNewInformation = False Then
                MsgBox("Unable to complete the operation at this time." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If

        End Try

    End Sub
    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_MISC_22_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Mid from position 3 keeps the last two characters of the year, so "2022" shows "22".
        TextBox2.Text = Mid(g_strYear, 3)

        ' The year is compared with the numbers 2022 and 2023. Any other year keeps the designer's
        ' background image.
        Select Case g_strYear
            Case 2022, 2023
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099msc_22

        End Select
        ' The box list must be filled before RetrieveInfomation, which sets cmbBoxNumber.Text and
        ' may select index 0.
        Module_1099.Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        Call RetrieveInfomation()

    End Sub

    Private Sub ActOk_Click(sender As System.Object, e As System.EventArgs) Handles ActOk.Click

        ' The flag is set elsewhere for a new entry and cleared by RetrieveInfomation after a
        ' successful load.
        If g_blnAddNewInformation = True Then
            Call AddNewInfo()
            Exit Sub
        End If
        Call UpdateInfo()

    End Sub
    ''' <summary>
    ''' Lets through digits, control keys such as Backspace, and the period. A second period or a
    ''' pasted value is not stopped here; the Leave handler cleans up afterwards.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField12.KeyPress, txtField5.KeyPress, txtField4.KeyPress, txtField3.KeyPress, txtField2.KeyPress, txtField17_2.KeyPress, txtField17_1.KeyPress, txtField15_2.KeyPress, txtField15_1.KeyPress, txtField14.KeyPress, txtField13.KeyPress, txtField10.KeyPress, txtField8.KeyPress, txtField6.KeyPress, txtField9.KeyPress, txtField1.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Normalises an amount box when focus leaves it. Text that cannot convert to Decimal,
    ''' including an empty box, is cleared to "".
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField12.Leave, txtField5.Leave, txtField4.Leave, txtField3.Leave, txtField2.Leave, txtField17_2.Leave, txtField17_1.Leave, txtField15_2.Leave, txtField15_1.Leave, txtField14.Leave, txtField13.Leave, txtField10.Leave, txtField8.Leave, txtField6.Leave, txtField9.Leave, txtField1.Leave

        Try
            Dim Amount As Decimal = sender.Text
            ' Math.Round on a Decimal uses banker's rounding, so "12.345" becomes "12.34" and "7"
            ' becomes "7.00".
            sender.Text = Round(Amount, 2).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub


    Private Sub Form_1099_MISC_22_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into Tab so the user can move through the boxes with Enter.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
