' Lets the user enter or edit one 1099-B entry for the current vendor and year, stored as a
' Main_1099 row. On load, the box list is filled, company and vendor details are shown, and the
' row with g_My1099EntriesID is copied into the controls. ActOk then inserts a new row or updates
' that row, depending on g_blnAddNewInformation, which a successful load sets to False. Text boxes
' map to Field1 to Field32, plus Field33 for years after 2018, and check boxes map to fixed token
' strings, so AddNewInfo, UpdateInfo and RetrieveInfomation must keep the same control-to-field
' mapping. Amount boxes are filtered to digits as keys are typed and reformatted to two decimals
' when focus leaves them.
Partial Class Form_1099_B_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Global"


    ''' <summary>
    ''' Builds a new Main_1099 row from the controls, keyed by the global vendor, year and form
    ''' type, and inserts it through a fresh context. The form closes only after SubmitChanges
    ''' succeeds. Any exception, such as a missing combo selection or a database error, shows a
    ''' message and leaves the form open with its input intact.
    ''' </summary>
    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Each check box is saved as its own token string when checked and as an empty string
            ' when not, and Void and Corrected become 1 or 0. RetrieveInfomation compares against
            ' the same tokens, so changing a token here means changing it in UpdateInfo and
            ' RetrieveInfomation too.
            Dim tabEntries As New Main_1099 With {.VendorID = g_MyVendorID,
                                                  .Year = g_strYear,
                                                  .Type1099 = g_My1099Form,
                                                  .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & "",
                                                  .Void = IIf(chkVoid.Checked, 1, 0),
                                                  .Corrected = IIf(chkCorrected.Checked, 1, 0),
                                                  .Field1 = txtField0.Text,  '// box a
                                                  .Field2 = txtField1.Text,  '// box b1
                                                  .Field3 = txtField1a.Text,  '// box b2
                                                  .Field4 = txtField1b.Text,  '// box b3
                                                  .Field5 = txtField1c.Text,  '// box b4
                                                  .Field6 = txtField1d.Text,  '// box b5
                                                  .Field7 = IIf(CheckBox3.Checked, "checkbox1", ""),   '/// box c cusip
                                                  .Field8 = IIf(CheckBox4.Checked, "checkbox2", ""),   '//// box d foreign
                                                  .Field9 = txtField1e.Text,  '/// box e
                                                  .Field10 = txtField1f.Text,   '/// box f
                                                  .Field11 = txtField1g.Text,   '/// box g
                                                  .Field12 = txtField4.Text,   '/// box 1
                                                  .Field13 = txtField8.Text,   '// box 2
                                                  .Field14 = txtField9.Text,   '/// box 3 
                                                  .Field15 = txtField10.Text,   '/// box 4
                                                  .Field16 = txtField11.Text,   '// box 5
                                                  .Field17 = txtField13.Text}  '/// box 6

            With tabEntries
                ' Payroll, VendorID, Year and Type1099 are set only on insert; UpdateInfo leaves
                ' them as stored.
                .Payroll = False
                .Field18 = IIf(CheckBox5.Checked, "checkbox3", "")  '/// box 7 State checkbox
                .Field19 = IIf(CheckBox6.Checked, "checkbox4", "") '/// box 7 payer checkbox
                .Field20 = IIf(CheckBox7.Checked, "checkbox5", "")  '/// box 7 State Income Tax
                .Field21 = IIf(CheckBox8.Checked, "checkbox6", "")   '/// box 8 direct sale 
                .Field22 = IIf(CheckBox1.Checked, "checkbox7", "")    '/// box 10 direct sale 
                .Field23 = IIf(CheckBox2.Checked, "checkbox8", "")    '/// box 11  
                .Field24 = txtField14_1.Text  '/// box 14 quantity
                .Field25 = txtField15_1.Text  '/// box 15 state name
                .Field26 = txtField16_1.Text  '/// box 16 state ID

                .Field27 = txtField14_2.Text  '/// box 14 quantity
                .Field28 = txtField15_2.Text  '/// box 15 state name
                .Field29 = txtField16_2.Text  '/// box 16 state ID

                .Field30 = IIf(CheckBox9.Checked, "checkbox9", "")   '/// Bitcoin
                .Field31 = IIf(CheckBox10.Checked, "checkbox10", "")   '/// CUSIP Number on File
                .Field32 = IIf(CheckBox11.Checked, "checkbox11", "")   '/// FATCA Filing Requirement
                ' ToDecimal reads the box text in the current culture, as Leave formats it and the
                ' print reads it.
                .FederalAmount = ToDecimal(txtField4.Text)
                ' VendorBoxAmount holds the amount of the single box picked in cmbBoxNumber, or 0
                ' when that box has no case in GetBoxAmount.
                .VendorBoxAmount = GetBoxAmount()
                ' Sums txtField1d and txtField13, for example "250.00" and "12.50" give 262.5. An
                ' empty box counts as 0 through ToDecimal.
                .TotalAmount = ToDecimal(txtField1d.Text) + ToDecimal(txtField13.Text)
                ' CreateDate is stamped only here; UpdateInfo stamps ChangedDate instead.
                .CreateDate = Now
                ' Field33 is assigned only for years after 2018; for earlier years the new row
                ' keeps whatever default the entity gives it.
                If g_strYear > 2018 Then
                    .Field33 = IIf(CheckBox12.Checked, "checkbox12", "")
                End If
            End With
            ' InsertOnSubmit only queues the row, and nothing reaches the database until
            ' SubmitChanges; if that throws, Me.Close is skipped.
            db.Main_1099.InsertOnSubmit(tabEntries)
            db.SubmitChanges()
            Me.Close()
        Catch ex As Exception
            MsgBox("Error in add new information 1099 B form - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the amount of the box chosen in cmbBoxNumber, read with ToDecimal from the matching
    ''' text box.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        ' Starting at 0 means any selection without a case below returns 0 rather than a stale
        ' value.
        GetBoxAmount = 0
        ' The selection is upper-cased before matching, so an item "1e" selects case "1E" and
        ' reads txtField1e. A null SelectedItem throws here, and the calling method's Catch
        ' reports it.
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1D"
                GetBoxAmount = ToDecimal(txtField1d.Text)
            Case "1E"
                GetBoxAmount = ToDecimal(txtField1e.Text)
            Case "1G"
                GetBoxAmount = ToDecimal(txtField1g.Text)
            Case "1"
                GetBoxAmount = ToDecimal(txtField4.Text)
            Case "2"
                GetBoxAmount = ToDecimal(txtField8.Text)
            Case "3"
                GetBoxAmount = ToDecimal(txtField9.Text)
            Case "4"
                GetBoxAmount = ToDecimal(txtField10.Text)
            Case "5"
                GetBoxAmount = ToDecimal(txtField11.Text)
            Case "6"
                GetBoxAmount = ToDecimal(txtField13.Text)
        End Select
    End Function

    ''' <summary>
    ''' Loads the row with g_My1099EntriesID through a tracking context, overwrites its box number,
    ''' flags and fields from the controls, stamps ChangedDate and submits.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim lngEntryID As Long = g_My1099EntriesID

            ' First throws when no row has this Id, so a missing entry ends in the Catch message
            ' and the form stays open.
            Dim tabEntries = db.Main_1099.Where(Function(p) p.Id.Equals(lngEntryID)).First
            If Not tabEntries Is Nothing Then
                With tabEntries
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked, 1, 0)
                    .Field1 = txtField0.Text  '// box a
                    .Field2 = txtField1.Text  '// box b1
                    .Field3 = txtField1a.Text  '// box b2
                    .Field4 = txtField1b.Text  '// box b3
                    .Field5 = txtField1c.Text  '// box b4
                    .Field6 = txtField1d.Text   '// box b5
                    .Field7 = IIf(CheckBox3.Checked, "checkbox1", "")   '/// box c cusip
                    .Field8 = IIf(CheckBox4.Checked, "checkbox2", "")   '//// box d foreign
                    .Field9 = txtField1e.Text  '/// box e
                    .Field10 = txtField1f.Text   '/// box f
                    .Field11 = txtField1g.Text   '/// box g
                    .Field12 = txtField4.Text   '/// box 1
                    .Field13 = txtField8.Text   '// box 2
                    .Field14 = txtField9.Text   '/// box 3 
                    .Field15 = txtField10.Text   '/// box 4
                    .Field16 = txtField11.Text   '// box 5
                    .Field17 = txtField13.Text  '/// box 6
                    .Field18 = IIf(CheckBox5.Checked, "checkbox3", "")  '/// box 7 State checkbox
                    .Field19 = IIf(CheckBox6.Checked, "checkbox4", "") '/// box 7 payer checkbox
                    .Field20 = IIf(CheckBox7.Checked, "checkbox5", "")  '/// box 7 State Income Tax
                    .Field21 = IIf(CheckBox8.Checked, "checkbox6", "")   '/// box 8 direct sale 
                    .Field22 = IIf(CheckBox1.Checked, "checkbox7", "")    '/// box 10 direct sale 
                    .Field23 = IIf(CheckBox2.Checked, "checkbox8", "")     '/// box 11  
                    .Field24 = txtField14_1.Text  '/// box 14 quantity
                    .Field25 = txtField15_1.Text  '/// box 15 state name
                    .Field26 = txtField16_1.Text  '/// box 16 state ID

                    .Field27 = txtField14_2.Text  '/// box 14 quantity
                    .Field28 = txtField15_2.Text  '/// box 15 state name
                    .Field29 = txtField16_2.Text  '/// box 16 state ID

                    .Field30 = IIf(CheckBox9.Checked, "checkbox9", "")   '/// Bitcoin
                    .Field31 = IIf(CheckBox10.Checked, "checkbox10", "")   '/// CUSIP Number on File
                    .Field32 = IIf(CheckBox11.Checked, "checkbox11", "")   '/// FATCA Filing Requirement
                    ' As in AddNewInfo, Field33 is touched only for years after 2018, so for
                    ' earlier years any stored value stays unchanged.
                    If g_strYear > 2018 Then
                        .Field33 = IIf(CheckBox12.Checked, "checkbox12", "")
                    End If
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1d.Text) + ToDecimal(txtField13.Text)
                    .ChangedDate = Now
                End With
                ' The context tracks the fetched entity, so the assignments above become an update
                ' at SubmitChanges without any explicit attach.
                db.SubmitChanges()
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("Error in update information 1099 History form - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the company and vendor boxes, then copies the stored entry into the controls. Only
    ''' when every step runs without throwing does it clear g_blnAddNewInformation, switching ActOk
    ''' to UpdateInfo.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim strAddress1 = String.Empty
            Dim strAddress2 = String.Empty

            ' The company table is read by integer keys 0, 1 and 3 to 8, with 3 and 4 as the two
            ' address lines; key 2 is not used here.
            Dim CompanyInfo As New Hashtable
            RetrieveCompanyInfomation(CompanyInfo)
            txtCompanyTIN.Text = CompanyInfo.Item(0)
            txtCompanyName.Text = CompanyInfo.Item(1)
            ' The two address lines come back as street and room through strAddress1 and
            ' strAddress2, and the same two variables are reused for the vendor address below.
            RetrieveRoomFromAddressLine(strAddress1, strAddress2, CompanyInfo.Item(3), CompanyInfo.Item(4))
            txtCompanyStreet.Text = strAddress1
            txtCompanyRoom.Text = strAddress2
            txtCompanyCity.Text = CompanyInfo.Item(5)
            txtCompanyState.Text = CompanyInfo.Item(6)
            txtCompanyZip.Text = CompanyInfo.Item(7)
            txtCompanyPhone.Text = CompanyInfo.Item(8)

            ' Vendor values are read from keys 0 to 7, where 2 is the TIN and 3 and 4 are the
            ' address lines.
            Dim VendorInfo As New Hashtable
            RetrieveVendorInfomation(VendorInfo)
            txtVendorID.Text = VendorInfo.Item(0)
            txtVendorName.Text = VendorInfo.Item(1)
            txtVendorTIN.Text = VendorInfo.Item(2)
            RetrieveRoomFromAddressLine(strAddress1, strAddress2, VendorInfo.Item(3), VendorInfo.Item(4))
            txtVendorStreet.Text = strAddress1
            txtVendorRoom.Text = strAddress2
            txtVendorCity.Text = VendorInfo.Item(5)
            txtVendorState.Text = VendorInfo.Item(6)
            txtVendorZip.Text = VendorInfo.Item(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads and is never used to save the row.
            db.ObjectTrackingEnabled = False
            Dim lngEntryID As Long = g_My1099EntriesID

            ' When no row has this Id, First throws and the Catch below runs, so
            ' g_blnAddNewInformation keeps its current value.
            Dim tabEntries = db.Main_1099.Where(Function(p) p.Id.Equals(lngEntryID)).First
            If Not tabEntries Is Nothing Then
                With tabEntries
                    ' cmbBoxNumber was filled in Load before this call, so the stored upper-cased
                    ' box number can match one of its items.
                    cmbBoxNumber.Text = tabEntries.BoxNumber
                    ' Void and Corrected were stored as 1 or 0, and nonzero converts back to a
                    ' checked box.
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    txtField0.Text = .Field1  '// box a
                    txtField1.Text = .Field2  '// box b1
                    txtField1a.Text = .Field3  '// box b2
                    txtField1b.Text = .Field4  '// box b3
                    txtField1c.Text = .Field5  '// box b4
                    txtField1d.Text = .Field6  '// box b5

                    txtField1e.Text = .Field9  '/// box e
                    txtField1f.Text = .Field10  '/// box f
                    txtField1g.Text = .Field11  '/// box g
                    txtField4.Text = .Field12  '/// box 1
                    txtField8.Text = .Field13  '// box 2
                    txtField9.Text = .Field14  '/// box 3 
                    txtField10.Text = .Field15  '/// box 4
                    txtField11.Text = .Field16  '// box 5
                    txtField13.Text = .Field17  '/// box 6

                    ' A check box is checked only when its field holds exactly the token that
                    ' AddNewInfo and UpdateInfo write; an empty or different value leaves it
                    ' unchecked.
                    CheckBox5.Checked = IIf(tabEntries.Field18 = "checkbox3", True, False)  '/// box 7 State checkbox
                    CheckBox6.Checked = IIf(tabEntries.Field19 = "checkbox4", True, False) '/// box 7 payer checkbox
                    CheckBox7.Checked = IIf(tabEntries.Field20 = "checkbox5", True, False)  '/// box 7 State Income Tax
                    CheckBox8.Checked = IIf(tabEntries.Field21 = "checkbox6", True, False)   '/// box 8 direct sale 
                    CheckBox3.Checked = IIf(tabEntries.Field7 = "checkbox1", True, False)   '/// cusip
                    CheckBox4.Checked = IIf(tabEntries.Field8 = "checkbox2", True, False)   '/// foreign

                    CheckBox1.Checked = IIf(tabEntries.Field22 = "checkbox7", True, False)   '/// box 10 direct sale 
                    CheckBox2.Checked = IIf(tabEntries.Field23 = "checkbox8", True, False)   '/// box 11 direct sale 
                    txtField14_1.Text = .Field24  '/// box 14 quantity
                    txtField15_1.Text = .Field25  '/// box 15 state name
                    txtField16_1.Text = .Field26  '/// box 16 state ID

                    txtField14_2.Text = .Field27  '/// box 14 quantity
                    txtField15_2.Text = .Field28  '/// box 15 state name
                    txtField16_2.Text = .Field29  '/// box 16 state ID

                    CheckBox9.Checked = IIf(tabEntries.Field30 = "checkbox9", True, False)   '/// Bitcoin
                    CheckBox10.Checked = IIf(tabEntries.Field31 = "checkbox10", True, False)   '/// Cusip number
                    CheckBox11.Checked = IIf(tabEntries.Field32 = "checkbox11", True, False)   '/// foreign
                    If g_strYear > 2018 Then
                        CheckBox12.Checked = IIf(tabEntries.Field33 = "checkbox12", True, False)
                    End If
                End With
            End If
            ' Reached only when no step above threw; from here on, ActOk saves through UpdateInfo.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In add mode a failure is silent and the form stays usable. In edit mode the message
            ' is shown and ActOk is disabled, so a partly loaded entry cannot be saved over the
            ' stored one.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' In both modes the box combo falls back to its first item, which relies on Load
            ' having filled the list first.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_B_26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'SEND TAB
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab, so pressing it moves focus to the next control.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' Order matters here: the style and year-specific background are set first, and the box list
    ''' must be filled before RetrieveInfomation sets or defaults cmbBoxNumber.
    ''' </summary>
    Private Sub Form_1099_B_26_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Select Case g_strYear
            ' Only year 2026 has a case, so any other year leaves BackgroundImage unchanged.
            Case 2026
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.F1099b_26
        End Select
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()
    End Sub

#End Region

    ''' <summary>
    ''' g_blnAddNewInformation picks insert or update. RetrieveInfomation clears it after loading an
    ''' existing entry, so a form opened for add that finds a matching entry saves as an update.
    ''' </summary>
    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits and control keys and rejects everything else, including the decimal point and
    ''' the minus sign. The handler list also covers the two state ID boxes. Keys are filtered only
    ''' as typed, so pasted or code-set text is not checked here.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtField4.KeyPress, txtField16_1.KeyPress, txtField16_2.KeyPress, txtField13.KeyPress, txtField11.KeyPress, txtField10.KeyPress, txtField9.KeyPress, txtField1d.KeyPress, txtField1e.KeyPress, txtField1f.KeyPress, txtField1g.KeyPress
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse (e.KeyChar) = (vbBack)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Box 2 differs only in also allowing "-", so "-12" passes here and Leave formats it as
    ''' "-12.00".
    ''' </summary>
    Private Sub txtField8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtField8.KeyPress
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse (e.KeyChar) = (vbBack) OrElse (e.KeyChar) = "-") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the box in two-decimal form using Decimal.Round's default rounding of midpoints to
    ''' even, so "12.345" becomes "12.34" and "7" becomes "7.00". When CDec fails on empty or
    ''' unparsable text, the box is cleared, and ToDecimal later reads it as 0.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(sender As Object, e As EventArgs) Handles txtField10.Leave, txtField11.Leave, txtField13.Leave, txtField16_1.Leave, txtField16_2.Leave, txtField4.Leave, txtField8.Leave, txtField9.Leave, txtField1d.Leave, txtField1e.Leave, txtField1f.Leave, txtField1g.Leave
        Try
            Dim myvalue = CDec(sender.Text)
            sender.Text = Decimal.Round(myvalue, 2).ToString("F2")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

End Class
