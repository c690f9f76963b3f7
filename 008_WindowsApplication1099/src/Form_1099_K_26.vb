
''' <summary>
''' Edits one 1099-K entry for a vendor. On load it fills the company and vendor blocks from helper
''' lookups and, when a Main_1099 row with g_My1099EntriesID exists, copies that row's Field1 to
''' Field32 into the form's boxes. OK then either inserts a new row or updates that one, depending
''' on g_blnAddNewInformation, which a successful load sets to False. AddNewInfo, UpdateInfo and
''' RetrieveInfomation share one fixed mapping between controls and FieldN columns, so a change to
''' one must be made in all three. While typing, amount boxes accept only digits, control keys and
''' dots, and they are reformatted to two decimals on leaving; Enter moves focus like Tab.
''' </summary>
Friend Class Form_1099_K_26

    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Builds a fresh Main_1099 row from the form and inserts it through a new data context. Only
    ''' this method sets VendorID, Year, Type1099, Payroll and CreateDate, so UpdateInfo leaves
    ''' those columns as stored.
    ''' </summary>
    Private Sub AddNewInfo()
        Try
            Dim _DataContext As New MyDatabaseContext(g_strConnectionString)
            Dim tbRecord As New Main_1099

            With tbRecord
                .VendorID = g_MyVendorID
                ' CInt throws if g_strYear is not numeric; the Catch below then reports it and
                ' nothing is inserted.
                .Year = CInt(g_strYear)
                .Type1099 = g_My1099Form
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
                ' Void and Corrected are stored as 1 or 0, while the check boxes below go into
                ' text fields as "1" or empty; RetrieveInfomation reads both forms back.
                .Void = IIf(chkVoid.Checked = True, 1, 0)
                .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                .Field1 = IIf(CheckBox1.Checked = True, "1", "")
                .Field2 = txtField1a.Text
                .Field3 = txtField1b.Text
                .Field4 = txtField2.Text
                .Field5 = txtField3.Text
                .Field6 = txtField4.Text
                .Field7 = txtField5a.Text
                .Field8 = txtField5b.Text
                .Field9 = txtField5c.Text
                .Field10 = txtField5d.Text
                .Field11 = txtField5e.Text
                .Field12 = txtField5f.Text
                .Field13 = txtField5g.Text
                .Field14 = txtField5h.Text
                .Field15 = txtField5i.Text
                .Field16 = txtField5j.Text
                .Field17 = txtField5k.Text
                .Field18 = txtField5l.Text
                ' Fields 19 to 24 take the two rows of boxes 6, 7 and 8 row by row, not box by
                ' box, and RetrieveInfomation reverses this same order.
                .Field19 = txtField6_1.Text
                .Field20 = txtField7_1.Text
                .Field21 = txtField8_1.Text
                .Field22 = txtField6_2.Text
                .Field23 = txtField7_2.Text
                .Field24 = txtField8_2.Text
                .Field25 = IIf(CheckBox2.Checked = True, "1", "")
                .Field26 = IIf(CheckBox3.Checked = True, "1", "")
                .Field27 = IIf(CheckBox4.Checked = True, "1", "")
                .Field28 = IIf(CheckBox5.Checked = True, "1", "")
                .Field29 = TextBox1.Text
                .Field30 = txtField1c.Text
                .Field31 = txtField1d_1.Text
                .Field32 = txtField1d_2.Text

                .Payroll = False
                ' ToDecimal reads the box text in the current culture, as Leave formats it and the
                ' print reads it.
                .FederalAmount = ToDecimal(txtField4.Text)
                ' Only a 1A box number carries an amount here; any other box stores 0.
                .VendorBoxAmount = GetBoxAmount()
                .TotalAmount = ToDecimal(txtField1a.Text)
                .CreateDate = Now
            End With
            _DataContext.Main_1099.InsertOnSubmit(tbRecord)
            ' The form closes only after SubmitChanges succeeds. On any exception the message is
            ' shown and the form stays open with the user's entries, so OK can be pressed again.
            _DataContext.SubmitChanges()

            Me.Close()
        Catch ex As Exception
            MsgBox("Error while adding new Information" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the box 1a amount when the selected box number is 1A in any case, else 0. For
    ''' example, box "1a" with 1a text "250.00" yields 250.00, while box "2" yields 0. With no item
    ''' selected, SelectedItem is Nothing and the call throws into the caller's Catch.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0
        Dim strBoxNumber As String = cmbBoxNumber.SelectedItem.ToString.ToUpper
        If strBoxNumber = "1A" Then
            GetBoxAmount = ToDecimal(txtField1a.Text)
        End If
    End Function

    ''' <summary>
    ''' Rewrites the stored row whose ID is g_My1099EntriesID, using the same control-to-field
    ''' mapping as AddNewInfo, and stamps ChangedDate instead of CreateDate.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim _DataContext As New MyDatabaseContext(g_strConnectionString)
            Dim lngID As Long = g_My1099EntriesID

            ' First throws when no row has this ID, so that case ends in the Catch below rather
            ' than in the If.
            Dim _UpdateData = (From _infor In _DataContext.Main_1099 Where _infor.Id.Equals(lngID)).First

            If Not _UpdateData Is Nothing Then
                With _UpdateData
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = IIf(CheckBox1.Checked = True, "1", "")
                    .Field2 = txtField1a.Text
                    .Field3 = txtField1b.Text
                    .Field4 = txtField2.Text
                    .Field5 = txtField3.Text
                    .Field6 = txtField4.Text
                    .Field7 = txtField5a.Text
                    .Field8 = txtField5b.Text
                    .Field9 = txtField5c.Text
                    .Field10 = txtField5d.Text
                    .Field11 = txtField5e.Text
                    .Field12 = txtField5f.Text
                    .Field13 = txtField5g.Text
                    .Field14 = txtField5h.Text
                    .Field15 = txtField5i.Text
                    .Field16 = txtField5j.Text
                    .Field17 = txtField5k.Text
                    .Field18 = txtField5l.Text
                    .Field19 = txtField6_1.Text
                    .Field20 = txtField7_1.Text
                    .Field21 = txtField8_1.Text
                    .Field22 = txtField6_2.Text
                    .Field23 = txtField7_2.Text
                    .Field24 = txtField8_2.Text
                    .Field25 = IIf(CheckBox2.Checked = True, "1", "")
                    .Field26 = IIf(CheckBox3.Checked = True, "1", "")
                    .Field27 = IIf(CheckBox4.Checked = True, "1", "")
                    .Field28 = IIf(CheckBox5.Checked = True, "1", "")
                    .Field29 = TextBox1.Text
                    .Field30 = txtField1c.Text
                    .Field31 = txtField1d_1.Text
                    .Field32 = txtField1d_2.Text

                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1a.Text)
                    .ChangedDate = Now

                End With
                ' The row was loaded by this tracking context, so SubmitChanges writes the edits
                ' as an update of that row.
                _DataContext.SubmitChanges()
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("Error while updating information" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the company and vendor blocks, then loads the stored entry. A run that gets through
    ''' every step sets g_blnAddNewInformation to False, which makes the next OK an update.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            'Company and vendor address
            Dim strStreet As String = String.Empty
            Dim strRoom As String = String.Empty

            ' Both lookups return values under integer keys: the company uses keys 0, 1 and 3 to
            ' 8, and the vendor uses 0 to 7. In both, keys 3 and 4 go to
            ' RetrieveRoomFromAddressLine, whose street and room results fill the boxes.
            Dim hashCompany As New Hashtable
            RetrieveCompanyInfomation(hashCompany)
            txtCompanyTIN.Text = hashCompany(0)
            txtCompanyName.Text = hashCompany(1)
            RetrieveRoomFromAddressLine(strStreet, strRoom, hashCompany(3), hashCompany(4))
            txtCompanyStreet.Text = strStreet
            txtCompanyRoom.Text = strRoom
            txtCompanyCity.Text = hashCompany(5)
            txtCompanyState.Text = hashCompany(6)
            txtCompanyZip.Text = hashCompany(7)
            txtCompanyPhone.Text = hashCompany(8)

            Dim hashVendor As New Hashtable
            RetrieveVendorInfomation(hashVendor)
            txtVendorID.Text = hashVendor(0)
            txtVendorName.Text = hashVendor(1)
            txtVendorTIN.Text = hashVendor(2)
            ' strStreet and strRoom are shared with the company call, so the company boxes are
            ' filled before this call reuses them.
            RetrieveRoomFromAddressLine(strStreet, strRoom, hashVendor(3), hashVendor(4))
            txtVendorStreet.Text = strStreet
            txtVendorRoom.Text = strRoom
            txtVendorCity.Text = hashVendor(5)
            txtVendorState.Text = hashVendor(6)
            txtVendorZip.Text = hashVendor(7)

            'From Main_1099 table
            Dim _DataContext As New MyDatabaseContext(g_strConnectionString)
            ' This context only reads and never calls SubmitChanges, so change tracking is turned
            ' off.
            _DataContext.ObjectTrackingEnabled = False
            Dim lngID As Long = g_My1099EntriesID

            Dim _myInfomation = (From _infor In _DataContext.Main_1099 Where _infor.Id.Equals(lngID)).First

            If Not _myInfomation Is Nothing Then
                With _myInfomation
                    cmbBoxNumber.Text = .BoxNumber
                    ' Void and Corrected come back as numbers, and any nonzero value checks the
                    ' box.
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    CheckBox1.Checked = IIf(.Field1 = "1", True, False)
                    txtField1a.Text = .Field2
                    txtField1b.Text = .Field3
                    txtField2.Text = .Field4
                    txtField3.Text = .Field5
                    txtField4.Text = .Field6
                    txtField5a.Text = .Field7
                    txtField5b.Text = .Field8
                    txtField5c.Text = .Field9
                    txtField5d.Text = .Field10
                    txtField5e.Text = .Field11
                    txtField5f.Text = .Field12
                    txtField5g.Text = .Field13
                    txtField5h.Text = .Field14
                    txtField5i.Text = .Field15
                    txtField5j.Text = .Field16
                    txtField5k.Text = .Field17
                    txtField5l.Text = .Field18
                    txtField6_1.Text = .Field19
                    txtField7_1.Text = .Field20
                    txtField8_1.Text = .Field21
                    txtField6_2.Text = .Field22
                    txtField7_2.Text = .Field23
                    txtField8_2.Text = .Field24
                    CheckBox2.Checked = IIf(.Field25 = "1", True, False)
                    CheckBox3.Checked = IIf(.Field26 = "1", True, False)
                    CheckBox4.Checked = IIf(.Field27 = "1", True, False)
                    CheckBox5.Checked = IIf(.Field28 = "1", True, False)
                    TextBox1.Text = .Field29
                    txtField1c.Text = .Field30
                    txtField1d_1.Text = .Field31
                    txtField1d_2.Text = .Field32
                End With
            End If

            ' Reached only when every lookup and the row load succeed; from here OK updates
            ' instead of inserting.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In add mode a failure here, such as no row for the ID, passes silently and the flag
            ' stays True, so OK inserts. In edit mode the user is told and OK is disabled, so the
            ' blank form cannot be saved as an update.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Either way the box list gets a first selection, so GetBoxAmount and the save methods
            ' have an item to read.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_K_26_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Only the year matched here gets the form image and the year caption; other years leave
        ' the panel and TextBox3 as they are.
        Select Case g_strYear
            Case 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099k_26
                TextBox3.Visible = True
                TextBox3.Text = g_strYear
        End Select
        ' The box list is filled before RetrieveInfomation so that a stored BoxNumber can match an
        ' entry and the fallback SelectedIndex = 0 has an item to select.
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' The flag, cleared by a successful RetrieveInfomation, picks insert or update.
        If g_blnAddNewInformation Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub

    ''' <summary>
    ''' Blocks every key except digits, control keys such as Backspace, and the dot, so minus signs
    ''' and commas cannot be typed. Several dots can still be typed, and the Leave handler then
    ''' clears the box.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1a.KeyPress, txtField1b.KeyPress, txtField1c.KeyPress, _
    txtField4.KeyPress, txtField5a.KeyPress, txtField5b.KeyPress, txtField5c.KeyPress, txtField5d.KeyPress, txtField5e.KeyPress, txtField5f.KeyPress, _
    txtField5g.KeyPress, txtField5h.KeyPress, txtField5i.KeyPress, txtField5j.KeyPress, txtField5k.KeyPress, txtField5l.KeyPress, _
    txtField8_1.KeyPress, txtField8_2.KeyPress

        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Runs for the same amount boxes as the KeyPress handler and reads Text from sender late-bound
    ''' as Object, so every listed control must expose Text.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField1a.Leave, txtField1b.Leave, txtField1c.Leave, _
    txtField4.Leave, txtField5a.Leave, txtField5b.Leave, txtField5c.Leave, txtField5d.Leave, txtField5e.Leave, txtField5f.Leave, _
    txtField5g.Leave, txtField5h.Leave, txtField5i.Leave, txtField5j.Leave, txtField5k.Leave, txtField5l.Leave, _
    txtField8_1.Leave, txtField8_2.Leave
        Try
            ' Any text CDec cannot parse, including an empty box, is cleared rather than kept.
            ' Decimal.Round rounds halves to the even digit, so 2.345 becomes 2.34 and 2.355
            ' becomes 2.36; "1234.5" is shown as "1234.50".
            Dim dblValue As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(dblValue, 2).ToString("0.00")
        Catch es As Exception
            sender.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Enter sends a Tab keystroke, so pressing Enter moves focus to the next control in tab order.
    ''' </summary>
    Private Sub Form_1099_K_26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
