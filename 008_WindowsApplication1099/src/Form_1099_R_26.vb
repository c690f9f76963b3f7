' Backs a data-entry form for one 1099-R record in the Main_1099 table. On load it fills the
' box-number list and shows company and vendor details. When g_My1099EntriesID matches a stored
' row, it also copies that row into the controls. OK either inserts a new row or updates the
' loaded one, chosen by g_blnAddNewInformation, which a successful load sets to False. Saving and
' loading share one fixed mapping between controls and the Field1 to Field32 columns, so
' AddNewInfo, UpdateInfo and RetrieveInfomation must change together. Amount boxes are filtered as
' keys are typed and reformatted to two decimals when focus leaves them.
Imports WELSANOR
Partial Class Form_1099_R_26

#Region "Private routines/functions"
    ''' <summary>
    ''' It has to handle the AddNewInfo scenario.
    ''' </summary>
    Private Sub AddNewInfo()
        Dim mcontext As MyDatabaseContext
        Dim newEntries As Main_1099
        Try
            ' Each save opens its own LINQ to SQL context on g_strConnectionString and shares
            ' nothing with the context RetrieveInfomation used to load.
            mcontext = New MyDatabaseContext(g_strConnectionString)
            newEntries = New Main_1099
            ' VendorID, Year and Type1099 come from globals and are written only on insert;
            ' UpdateInfo leaves them unchanged.
            newEntries.VendorID = g_MyVendorID
            newEntries.Year = g_strYear
            newEntries.Type1099 = g_My1099Form
            ' Upper-casing makes the stored box number match the cases in GetBoxAmount, so an item
            ' "2a" is saved as "2A". With nothing selected, SelectedItem is Nothing, ToString
            ' throws, and the Catch reports it without saving.
            newEntries.BoxNumber = String.Format("{0}", cmbBoxNumber.SelectedItem.ToString.ToUpper)
            ' Void and Corrected are stored as 1 or 0, and RetrieveInfomation turns them back into
            ' Checked.
            newEntries.Void = IIf(chkVoid.Checked = True, 1, 0)
            newEntries.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
            newEntries.Field1 = txtField1.Text
            newEntries.Field2 = txtField2a.Text
            ' A ticked check box is stored as "X" and an unticked one as an empty string; on load
            ' only an exact "X" ticks the box again.
            newEntries.Field3 = IIf(CheckBox1.Checked = True, "X", "")
            newEntries.Field4 = IIf(CheckBox2.Checked = True, "X", "")
            ' Column numbers run ahead of the text box numbers because Field3 and Field4 hold
            ' check marks, so txtField3 goes to Field5 and txtField4 to Field6. RetrieveInfomation
            ' reads the same columns back into the same boxes, so both lists must be edited
            ' together.
            newEntries.Field5 = txtField3.Text
            newEntries.Field6 = txtField4.Text
            newEntries.Field7 = txtField5.Text
            newEntries.Field8 = txtField6.Text
            newEntries.Field9 = txtField7a.Text
            newEntries.Field10 = IIf(CheckBox3.Checked = True, "X", "")
            newEntries.Field11 = txtField8.Text
            newEntries.Field12 = txtField8p.Text
            newEntries.Field13 = txtField9a.Text
            newEntries.Field14 = txtField9b.Text
            newEntries.Field15 = txtField12_1.Text
            newEntries.Field16 = txtField13_1.Text
            newEntries.Field17 = txtField14_1.Text
            newEntries.Field18 = txtField12_2.Text
            newEntries.Field19 = txtField13_2.Text
            newEntries.Field20 = txtField14_2.Text
            newEntries.Field21 = txtField15_1.Text
            newEntries.Field22 = txtField16_1.Text
            newEntries.Field23 = txtField17_1.Text
            newEntries.Field24 = txtField15_2.Text
            newEntries.Field25 = txtField16_2.Text
            newEntries.Field26 = txtField17_2.Text
            newEntries.Field27 = txtField10.Text
            newEntries.Field28 = txtField11.Text
            newEntries.Field29 = IIf(CheckBox4.Checked = True, "X", "")
            newEntries.Field30 = String.Format("{0}", txtFieldDateOfPayment.Text)
            newEntries.Field31 = IIf(CheckBox5.Checked = True, "X", "")
            newEntries.Field32 = String.Format("{0}", txtField7d.Text)
            ' Rows entered through this form are always marked as not from payroll.
            newEntries.Payroll = False
            ' ToDecimal reads the text in the current culture and gives 0 for empty text. For
            ' example, "1234.50" gives 1234.5 and "" gives 0.
            newEntries.FederalAmount = ToDecimal(txtField4.Text)
            ' The stored box amount follows whichever box is chosen in cmbBoxNumber, so changing
            ' the selection changes this value even when no amount text changes.
            newEntries.VendorBoxAmount = GetBoxAmount()
            newEntries.TotalAmount = ToDecimal(txtField1.Text)
            newEntries.CreateDate = Now
            mcontext.Main_1099.InsertOnSubmit(newEntries)
            mcontext.SubmitChanges()
            ' The form closes only after SubmitChanges succeeds. On an exception it stays open
            ' with the entered values so the user can correct them and press OK again.
            Me.Close()
        Catch ex As Exception
            MsgBox("Failed to add new 1099 entries: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' It will get box amount value based on selected box number.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0.0
        ' The selection is upper-cased so "9b" matches "9B". For example, box "2A" with txtField2a
        ' holding "150.00" returns 150, and a box outside these cases keeps the default 0. A
        ' missing selection throws, and the callers' Catch blocks handle it.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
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
    ''' It has to handle the UpdateInfo scenario.
    ''' </summary>
    Private Sub UpdateInfo()
        Dim myID As Long
        Dim mcontext As MyDatabaseContext
        Dim updateEntries As Main_1099
        Try
            mcontext = New MyDatabaseContext(g_strConnectionString)
            ' The row to overwrite is chosen by the same global entry ID that RetrieveInfomation
            ' used to load the form.
            myID = g_My1099EntriesID
            Dim query = From p In mcontext.Main_1099 Where p.Id.Equals(myID)
            ' This context tracks the entity, so the property changes in the With block become an
            ' UPDATE when SubmitChanges runs.
            updateEntries = query.First
            If Not updateEntries Is Nothing Then
                With updateEntries
                    ' The control-to-column mapping is the same as in AddNewInfo and kept in the
                    ' same order. VendorID, Year, Type1099, Payroll and CreateDate are left as
                    ' stored, and ChangedDate records the edit.
                    .BoxNumber = String.Format("{0}", cmbBoxNumber.SelectedItem.ToString.ToUpper)
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = txtField1.Text
                    .Field2 = txtField2a.Text
                    .Field3 = IIf(CheckBox1.Checked = True, "X", "")
                    .Field4 = IIf(CheckBox2.Checked = True, "X", "")
                    .Field5 = txtField3.Text
                    .Field6 = txtField4.Text
                    .Field7 = txtField5.Text
                    .Field8 = txtField6.Text
                    .Field9 = txtField7a.Text
                    .Field10 = IIf(CheckBox3.Checked = True, "X", "")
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
                    .Field29 = IIf(CheckBox4.Checked = True, "X", "")
                    .Field30 = String.Format("{0}", txtFieldDateOfPayment.Text)
                    .Field31 = IIf(CheckBox5.Checked = True, "X", "")
                    .Field32 = String.Format("{0}", txtField7d.Text)
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1.Text)
                    .ChangedDate = Now
                End With
                mcontext.SubmitChanges()
            End If
            ' The form closes after the update, while a failure goes to the Catch and leaves the
            ' form open.
            Me.Close()
        Catch ex As Exception
            MsgBox("Failed to update 1099 entries: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' It will retrieve 1099 information
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim myID As Long
        Dim hshCompanyTable As Hashtable
        Dim hshVendorTable As Hashtable
        Dim mcontext As MyDatabaseContext
        Dim query As Main_1099
        Dim strRoom As String
        Dim strStreet As String
        Try
            strStreet = String.Empty
            strRoom = String.Empty
            hshCompanyTable = New Hashtable
            ' Company details arrive in a Hashtable keyed by position. Key 0 is the TIN, 1 the
            ' name, 3 and 4 the two address lines, and 5 to 8 city, state, ZIP and phone. Key 2 is
            ' not read here.
            Call RetrieveCompanyInfomation(hshCompanyTable)
            txtCompanyTIN.Text = hshCompanyTable(0)
            txtCompanyName.Text = hshCompanyTable(1)
            ' The two address lines are split into street and room, and the text boxes take
            ' whatever strStreet and strRoom hold after the call.
            Call RetrieveRoomFromAddressLine(strStreet, strRoom, hshCompanyTable(3), hshCompanyTable(4))
            txtCompanyStreet.Text = strStreet
            txtCompanyRoom.Text = strRoom
            txtCompanyCity.Text = hshCompanyTable(5)
            txtCompanyState.Text = hshCompanyTable(6)
            txtCompanyZip.Text = hshCompanyTable(7)
            txtCompanyPhone.Text = hshCompanyTable(8)
            hshVendorTable = New Hashtable
            ' Vendor keys 0 to 7 fill ID, name, TIN, the two address lines, city, state and ZIP,
            ' and no phone is read for the vendor.
            Call RetrieveVendorInfomation(hshVendorTable)
            txtVendorID.Text = hshVendorTable(0)
            txtVendorName.Text = hshVendorTable(1)
            txtVendorTIN.Text = hshVendorTable(2)
            ' strStreet and strRoom still hold the company values when passed in here, and the
            ' vendor boxes show what this second call leaves in them.
            Call RetrieveRoomFromAddressLine(strStreet, strRoom, hshVendorTable(3), hshVendorTable(4))
            txtVendorStreet.Text = strStreet
            txtVendorRoom.Text = strRoom
            txtVendorCity.Text = hshVendorTable(5)
            txtVendorState.Text = hshVendorTable(6)
            txtVendorZip.Text = hshVendorTable(7)

            mcontext = New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads. UpdateInfo loads the row again in
            ' its own tracking context before saving.
            mcontext.ObjectTrackingEnabled = False
            myID = g_My1099EntriesID
            query = (From p In mcontext.Main_1099 Where p.Id.Equals(myID)).First
            If Not query Is Nothing Then
                With query
                    ' The stored box number is put in as Text. The Load handler runs
                    ' Get1099BoxNumberList first, so the list is already filled when this happens.
                    cmbBoxNumber.Text = query.BoxNumber
                    ' Void and Corrected hold the 1 or 0 written on save and are converted
                    ' straight to Checked.
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    txtField1.Text = .Field1
                    txtField2a.Text = .Field2
                    CheckBox1.Checked = IIf(query.Field3 = "X", True, False)
                    CheckBox2.Checked = IIf(query.Field4 = "X", True, False)
                    txtField3.Text = .Field5
                    txtField4.Text = .Field6
                    txtField5.Text = .Field7
                    txtField6.Text = .Field8
                    txtField7a.Text = .Field9
                    CheckBox3.Checked = IIf(query.Field10 = "X", True, False)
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
                    CheckBox4.Checked = IIf(query.Field29 = "X", True, False)
                    txtFieldDateOfPayment.Text = .Field30
                    CheckBox5.Checked = IIf(query.Field31 = "X", True, False)
                    txtField7d.Text = .Field32
                End With
            End If
            ' Only a fully successful load switches OK to update mode.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' Reached when no row has this ID, since First throws on an empty result, or when the
            ' company or vendor lookup fails. The form then starts on the first box number, and
            ' g_blnAddNewInformation keeps its value, so OK inserts a new row. An entry opened for
            ' editing that fails to load is reported, and OK is turned off so it cannot be saved over.
            If g_blnAddNewInformation = False Then
                MsgBox("Failed to retrieve 1099 information: " & ex.Message, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Selecting the first box gives GetBoxAmount and the save routines a SelectedItem to
            ' read.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Cancel closes without writing anything, since only OK saves.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_R_26_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        ' Only year 2026 gets the printed-form background image, and for any other g_strYear the
        ' panel keeps its existing background.
        Select Case g_strYear
            Case 2026
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099r_26
        End Select

        ' The order matters here, because the box list must be filled before RetrieveInfomation
        ' sets its Text or SelectedIndex.
        Call Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        Call RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' g_blnAddNewInformation starts as the caller set it and becomes False after a successful
        ' load, so a loaded row is updated and anything else is inserted.
        If g_blnAddNewInformation = True Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField8.KeyPress, txtField5.KeyPress, txtField4.KeyPress, txtField3.KeyPress, txtField2a.KeyPress, txtField17_2.KeyPress, txtField17_1.KeyPress, txtField15_2.KeyPress, txtField15_1.KeyPress, txtField14_2.KeyPress, txtField14_1.KeyPress, txtField12_2.KeyPress, txtField12_1.KeyPress, txtField10.KeyPress, txtField1.KeyPress, txtField9b.KeyPress, txtField6.KeyPress, txtField7d.KeyPress
        ' Digits, control keys such as Backspace, and the period are let through, and every other
        ' key is dropped. More than one period can still be typed, and the Leave handler clears
        ' such text.
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ".") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' It will handle formating change once leaving textbox.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField8.Leave, txtField5.Leave, txtField4.Leave, txtField3.Leave, txtField2a.Leave, txtField17_2.Leave, txtField17_1.Leave, txtField15_2.Leave, txtField15_1.Leave, txtField14_2.Leave, txtField14_1.Leave, txtField12_2.Leave, txtField12_1.Leave, txtField10.Leave, txtField1.Leave, txtField9b.Leave, txtField6.Leave, txtField7d.Leave
        Dim dbAmount As Decimal
        Try
            ' This is a late-bound conversion of the text to Decimal. Text that cannot convert,
            ' such as an empty box or "1.2.3", throws, and the box is then cleared.
            dbAmount = sender.Text
            ' Math.Round on a Decimal rounds half to even, so "12.345" becomes "12.34", "12.355"
            ' becomes "12.36" and "7" becomes "7.00".
            sender.Text = Math.Round(dbAmount, 2).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_R_26_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control as Tab would, so the user can step through the
            ' boxes with Enter.
            SendKeys.Send("{tab}")
        End If
    End Sub

#End Region

End Class
