' Lets the user add or edit one 1099 entry for the current vendor, year and form type, held as a
' Main_1099 row. On load the form sets its style and fills the box-number list. RetrieveInfomation
' then fills the company and vendor text boxes and, if the row with the global entry ID exists,
' copies its fields into the controls. OK calls AddNewInfo or UpdateInfo according to the global
' add-new flag, which RetrieveInfomation sets to False once a row loads. Both methods write the
' same control values, and the form closes only after a save succeeds.
Imports C1.Win.C1Ribbon

Friend Class Form_1099_Q

#Region "Procedure Declarations"

    Private Sub AddNewInfo()
        Dim dbContext As MyDatabaseContext
        Try
            dbContext = New MyDatabaseContext(g_strConnectionString)

            'Main Part
            Dim newMain_1099 As New Main_1099
            With newMain_1099
                .VendorID = CType(g_MyVendorID, Long)
                .Year = g_strYear
                .Type1099 = g_My1099Form
                ' If no box number is selected, SelectedItem is Nothing and this throws, so
                ' nothing is inserted and the Catch shows the message.
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
                .Void = IIf(Me.chkVoid.Checked = True, 1, 0)
                .Corrected = IIf(Me.chkCorrected.Checked = True, 1, 0)

                .Field1 = txtField1.Text
                .Field2 = txtField2.Text
                .Field3 = txtField3.Text

                ' A ticked check box is stored as "X" and an unticked one as empty text;
                ' RetrieveInfomation ticks a box again only when it reads exactly "X".
                .Field4 = IIf(CheckBox1.Checked = True, "X", "")
                .Field5 = IIf(CheckBox2.Checked = True, "X", "")
                .Field6 = IIf(CheckBox3.Checked = True, "X", "")
                .Field7 = IIf(CheckBox4.Checked = True, "X", "")
                .Field8 = IIf(CheckBox5.Checked = True, "X", "")
                '------------------------------------------------------------------
                .Payroll = False
                .FederalAmount = 0
                ' VendorBoxAmount follows the selected box, but TotalAmount always comes from the
                ' first field. For example, box "2" with first field 100 and second field 25 gives
                ' a VendorBoxAmount of 25 and a TotalAmount of 100.
                .VendorBoxAmount = GetBoxAmount()
                .TotalAmount = ToDecimal(txtField1.Text)
                .CreateDate = Now()

                dbContext.Main_1099.InsertOnSubmit(newMain_1099)
                dbContext.SubmitChanges()
            End With

            ' This line is reached only if SubmitChanges did not throw, so a failed insert leaves
            ' the form open with its values kept.
            Me.Close()

        Catch ex As Exception
            MsgBox("Error adding new info: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub 'AddNewInfo

    ''' <summary>
    ''' Returns the amount of the text box matching the selected box number, or 0 for any other box.
    ''' ToDecimal gives 0 for empty text.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        Dim ValueGet As Decimal = 0


        ' Only the items "1", "2" and "3" match a case; any other box number returns the starting
        ' value of 0.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1"
                ValueGet = ToDecimal(txtField1.Text)
            Case "2"
                ValueGet = ToDecimal(txtField2.Text)
            Case "3"
                ValueGet = ToDecimal(txtField3.Text)
        End Select

        Return ValueGet
    End Function 'GetBoxAmount

    Private Sub UpdateInfo()
        Dim dbContext As MyDatabaseContext
        Try
            '-------------------------------------------------------
            dbContext = New MyDatabaseContext(g_strConnectionString)
            Dim entryID As Long = CLng(g_My1099EntriesID)

            ' First throws when no row has this Id, so a missing entry goes straight to the Catch.
            Dim getMain_1099 = (From bank As Main_1099 In dbContext.Main_1099 Where bank.Id.Equals(entryID)).First

            '-------------------------------------------------------
            If Nothing IsNot getMain_1099 Then
                ' Only the values taken from the form and ChangedDate are rewritten; VendorID,
                ' Year, Type1099, Payroll and CreateDate keep what was stored.
                With getMain_1099
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(Me.chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(Me.chkCorrected.Checked = True, 1, 0)
                    .Field1 = txtField1.Text
                    .Field2 = txtField2.Text
                    .Field3 = txtField3.Text

                    .Field4 = IIf(CheckBox1.Checked = True, "X", "")
                    .Field5 = IIf(CheckBox2.Checked = True, "X", "")
                    .Field6 = IIf(CheckBox3.Checked = True, "X", "")
                    .Field7 = IIf(CheckBox4.Checked = True, "X", "")
                    .Field8 = IIf(CheckBox5.Checked = True, "X", "")
                    '------------------------------------------------------------------
                    .FederalAmount = 0
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1.Text)
                    .ChangedDate = Now()
                End With
                ' This context tracks the row that was just queried, so SubmitChanges writes back
                ' only the edited properties.
                dbContext.SubmitChanges()
            End If
            Me.Close()

        Catch ex As Exception
            MsgBox("Error updating banking info: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub 'UpdateInfo

    Private Sub RetrieveInfomation()
        Try
            Dim dbConText As MyDatabaseContext
            Dim HashTableCompany As New Hashtable
            RetrieveCompanyInfomation(HashTableCompany)

            ' The hashtables are keyed by integer positions filled by the Retrieve helpers. A
            ' missing key gives Nothing, which leaves the text box empty.
            txtFederalID.Text = HashTableCompany.Item(0)
            txtName.Text = HashTableCompany.Item(1)
            '=====================================================
            txtAddress1.Text = HashTableCompany.Item(3)
            txtAddress2.Text = HashTableCompany.Item(4)
            txtAddress3.Text = HashTableCompany.Item(5) & ", " & HashTableCompany.Item(6) & " " & HashTableCompany.Item(7)
            txtPhone.Text = HashTableCompany.Item(8)

            Dim HashTableVendor As New Hashtable
            RetrieveVendorInfomation(HashTableVendor)
            txtVendorID.Text = HashTableVendor.Item(0)
            txtVendorName.Text = HashTableVendor.Item(1)
            txtVendorFederalID.Text = HashTableVendor.Item(2)
            txtVendorAddress1.Text = HashTableVendor.Item(3)
            txtVendorAddress2.Text = HashTableVendor.Item(4)
            txtVendorAddress3.Text = HashTableVendor.Item(5) + ", " + HashTableVendor.Item(6) + " " + HashTableVendor.Item(7)


            '----------------------

            dbConText = New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because this context only reads. UpdateInfo queries again
            ' with its own tracking context before it saves.
            dbConText.ObjectTrackingEnabled = False

            Dim entryID As Long = CLng(g_My1099EntriesID)

            Dim getMain_1099 = ( _
                From bank As Main_1099 In dbConText.Main_1099 _
                Where bank.Id.Equals(entryID)
            ).First()
            If getMain_1099 IsNot Nothing Then
                With getMain_1099
                    cmbBoxNumber.Text = getMain_1099.BoxNumber
                    ' Void and Corrected are stored as 1 or 0 and converted back to Boolean here,
                    ' so any nonzero value ticks the box.
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected

                    txtField1.Text = .Field1
                    txtField2.Text = .Field2
                    txtField3.Text = .Field3

                    CheckBox1.Checked = IIf(getMain_1099.Field4 = "X", True, False)
                    CheckBox2.Checked = IIf(getMain_1099.Field5 = "X", True, False)
                    CheckBox3.Checked = IIf(getMain_1099.Field6 = "X", True, False)
                    CheckBox4.Checked = IIf(getMain_1099.Field7 = "X", True, False)
                    CheckBox5.Checked = IIf(getMain_1099.Field8 = "X", True, False)

                End With
            End If
            ' Control reaches here only if every lookup and the First call succeeded, so OK will
            ' now update this row instead of adding a new one.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' Any failure while loading, including company or vendor lookup, lands here and leaves
            ' the flag unchanged. An entry opened for editing that fails to load is reported.
            If g_blnAddNewInformation = False Then
                MsgBox("Error retrieving 1099 info: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' This needs the box-number list to be filled already, which the Load handler does
            ' before it calls this method.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub 'RetrieveInfomation

#End Region

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_Q_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        ' This takes the third and fourth characters of the year, so 2023 becomes "23".
        TextBox1.Text = Mid(CStr(g_strYear), 3, 2)

        ' Only the years 2020 to 2024 get this background image; any other year keeps the panel's
        ' default.
        Select Case g_strYear
            Case 2020, 2021, 2022, 2023, 2024
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099q_24
        End Select

        ' The list must be filled before RetrieveInfomation runs, because that method sets the box
        ' number and may select index 0.
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)

        Call RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1.KeyPress, txtField3.KeyPress, txtField2.KeyPress
        ' Digits, control keys such as Backspace, and "." get through. A second "." is not blocked
        ' here; the Leave handler deals with text that will not parse.
        If Char.IsNumber(e.KeyChar) = False AndAlso Char.IsControl(e.KeyChar) = False AndAlso CStr(e.KeyChar) <> "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField1.Leave, txtField3.Leave, txtField2.Leave
        Try
            ' The sender is late-bound to the text box that lost focus. Text that cannot convert,
            ' such as empty text or "1.2.3", throws and the box is cleared.
            Dim intValue As Decimal = CDecimal(sender.Text)
            ' Decimal.Round rounds to even by default, so "12.345" becomes 12.34 before it is
            ' formatted with the program's amount format.
            sender.Text = CDecimal(Decimal.Round(intValue, 2)).ToString(g_AmountFormat)
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_Q_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into a Tab key press, so it moves focus to the next control instead
            ' of doing anything else.
            SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
