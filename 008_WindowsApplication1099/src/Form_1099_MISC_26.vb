
''' <summary>
''' A Windows Forms dialog that creates or edits one 1099 entry for the vendor, year and form type
''' held in global variables. On load it fills the box-number list, shows company and vendor
''' details, and reads the row whose Id is g_My1099EntriesID into the controls. OK then inserts a
''' new Main_1099 row or updates that row, depending on g_blnAddNewInformation. The controls map
''' onto Field1 to Field25 in a fixed order that loading reverses, so the save and load mappings
''' must change together. Amount boxes accept limited keystrokes and are reformatted to two decimals
''' when focus leaves them.
''' </summary>
Friend Class Form_1099_MISC_26

    ''' <summary>
    ''' The form closes only after SubmitChanges succeeds, so on any exception the message box
    ''' appears and the form stays open with its input intact. A box number must be selected, or
    ''' SelectedItem.ToString throws and the code goes to the catch.
    ''' </summary>
    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim objInfo As New Main_1099

            objInfo.VendorID = g_MyVendorID
            objInfo.Year = g_strYear
            objInfo.Type1099 = g_My1099Form
            objInfo.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            objInfo.Void = IIf(chkVoid.Checked = True, True, False)
            objInfo.Corrected = IIf(chkCorrected.Checked = True, True, False)

            ' A ticked checkbox stores g_chrJobTitle and an unticked one stores an empty string;
            ' RetrieveInfomation ticks the box again only when the stored value equals
            ' g_chrJobTitle.
            objInfo.Field1 = IIf(CheckBox1.Checked = True, g_chrJobTitle, "")
            ' Field numbers run ahead of the text box numbers: txtField1 goes to Field2, txtField8
            ' to Field9, txtField12 to Field13, and txtField14 to Field14.
            objInfo.Field2 = txtField1.Text
            objInfo.Field3 = txtField2.Text
            objInfo.Field4 = txtField3.Text
            objInfo.Field5 = txtField4.Text
            objInfo.Field6 = txtField5.Text
            objInfo.Field7 = txtField6.Text

            objInfo.Field8 = IIf(CheckBox2.Checked = True, g_chrJobTitle, "")
            objInfo.Field9 = txtField8.Text
            objInfo.Field10 = txtField9.Text
            objInfo.Field11 = txtField10.Text
            objInfo.Field12 = txtField11.Text & ""
            objInfo.Field13 = txtField12.Text
            objInfo.Field14 = txtField14.Text
            objInfo.Field15 = txtField15.Text

            objInfo.Field16 = txtField16_1.Text
            objInfo.Field17 = txtField17_1.Text
            objInfo.Field18 = txtField18_1.Text
            objInfo.Field19 = txtField16_2.Text
            objInfo.Field20 = txtField17_2.Text
            objInfo.Field21 = txtField18_2.Text

            objInfo.Field22 = IIf(CheckBox3.Checked = True, g_chrJobTitle, "")
            objInfo.Field23 = txtField13a.Text & ""
            objInfo.Field24 = txtField13b_1.Text & ""
            objInfo.Field25 = txtField13b_2.Text & ""
            ' Box 4 is stored on its own as FederalAmount and is added to TotalAmount in neither
            ' year branch.
            objInfo.FederalAmount = ToDecimal(txtField4.Text)
            objInfo.VendorBoxAmount = GetBoxAmount()
            If g_strYear > 2024 Then
                ' From 2025 on, txtField14 is left out of the total. Box 4 (txtField4, the federal
                ' amount) is never counted. Example: boxes 1=100.00, 2=50.00, 4=10.00 and
                ' txtField14=20.00 give 150.00 for 2025 and 170.00 for 2024. ToDecimal turns empty text
                ' into 0.
                objInfo.TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField3.Text) +
                                    ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text) +
                                    ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text)
            Else
                objInfo.TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField3.Text) +
                                    ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text) +
                                    ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField14.Text)
            End If
            ' CreateDate is set only on insert; UpdateInfo sets ChangedDate and leaves CreateDate
            ' unchanged.
            objInfo.CreateDate = Now

            ' InsertOnSubmit only queues the row; nothing is written until SubmitChanges runs.
            db.Main_1099.InsertOnSubmit(objInfo)
            db.SubmitChanges()

            Me.Close()
        Catch ex As Exception
            MsgBox("There was a proble with adding a entry to database: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the amount typed for the selected box, or 0 for any box not listed, such as "4". Box
    ''' "14" reads txtField11, so selecting 14 with txtField11 = 25.00 returns 25.00.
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
            Case "5"
                GetBoxAmount = ToDecimal(txtField5.Text)
            Case "6"
                GetBoxAmount = ToDecimal(txtField6.Text)
            Case "8"
                GetBoxAmount = ToDecimal(txtField8.Text)
            Case "9"
                GetBoxAmount = ToDecimal(txtField9.Text)
            Case "10"
                GetBoxAmount = ToDecimal(txtField10.Text)
            Case "14"
                GetBoxAmount = ToDecimal(txtField11.Text)
        End Select
    End Function
    ''' <summary>
    ''' Overwrites the same properties AddNewInfo sets, except VendorID, Year, Type1099 and
    ''' CreateDate, which keep their stored values. Any failure shows a message and leaves the form
    ''' open.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim Key As Long
            Dim db As New MyDatabaseContext(g_strConnectionString)

            Key = g_My1099EntriesID
            ' First throws when no row has this Id, so a missing row goes to the catch below.
            Dim sData As Main_1099 = (From d In db.Main_1099 Where d.Id.Equals(Key) Select d).First

            If Not sData Is Nothing Then
                With sData
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked = True, True, False)
                    .Corrected = IIf(chkCorrected.Checked = True, True, False)

                    ' This mapping must stay identical to the one in AddNewInfo and the reverse
                    ' mapping in RetrieveInfomation.
                    .Field1 = IIf(CheckBox1.Checked = True, g_chrJobTitle, "")
                    .Field2 = txtField1.Text
                    .Field3 = txtField2.Text
                    .Field4 = txtField3.Text
                    .Field5 = txtField4.Text
                    .Field6 = txtField5.Text
                    .Field7 = txtField6.Text

                    .Field8 = IIf(CheckBox2.Checked = True, g_chrJobTitle, "")
                    .Field9 = txtField8.Text
                    .Field10 = txtField9.Text
                    .Field11 = txtField10.Text
                    .Field12 = txtField11.Text & ""
                    .Field13 = txtField12.Text
                    .Field14 = txtField14.Text
                    .Field15 = txtField15.Text

                    .Field16 = txtField16_1.Text
                    .Field17 = txtField17_1.Text
                    .Field18 = txtField18_1.Text
                    .Field19 = txtField16_2.Text
                    .Field20 = txtField17_2.Text
                    .Field21 = txtField18_2.Text

                    .Field22 = IIf(CheckBox3.Checked = True, g_chrJobTitle, "")
                    .Field23 = txtField13a.Text & ""
                    .Field24 = txtField13b_1.Text & ""
                    .Field25 = txtField13b_2.Text & ""
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    If g_strYear > 2024 Then
                        .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField3.Text) +
                                    ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text) +
                                    ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text)
                    Else
                        .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) + ToDecimal(txtField3.Text) +
                                    ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text) +
                                    ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField14.Text)
                    End If
                    .ChangedDate = Now
                End With
                ' This context keeps the default object tracking, so changes made through the With
                ' block are detected and written here.
                db.SubmitChanges()
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("There was a proble with updating the entry to database: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the company and vendor panels from two Hashtables read by integer keys, then loads the
    ''' entry. It clears g_blnAddNewInformation only when the row loads, so OK then calls
    ''' UpdateInfo.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim Key As Long
            Dim strBoxNumber As String = String.Empty
            Dim strRoomNumber As String = String.Empty

            Dim hstCompanyInfo As New Hashtable
            Call RetrieveCompanyInfomation(hstCompanyInfo)
            txtCompanyTIN.Text = hstCompanyInfo.Item(0)
            txtCompanyName.Text = hstCompanyInfo.Item(1)
            ' The street and room come back through strBoxNumber and strRoomNumber. These
            ' variables are reused for the vendor call below, so the company text boxes must be
            ' filled before that call.
            Call RetrieveRoomFromAddressLine(strBoxNumber, strRoomNumber, hstCompanyInfo.Item(3), hstCompanyInfo.Item(4))
            txtCompanyStreet.Text = strBoxNumber
            txtCompanyRoom.Text = strRoomNumber
            txtCompanyCity.Text = hstCompanyInfo.Item(5)
            txtCompanyState.Text = hstCompanyInfo.Item(6)
            txtCompanyZip.Text = hstCompanyInfo.Item(7)
            txtCompanyPhone.Text = hstCompanyInfo.Item(8)

            Dim hstVendorInfo As New Hashtable
            Call RetrieveVendorInfomation(hstVendorInfo)
            txtVendorID.Text = hstVendorInfo.Item(0)
            txtVendorName.Text = hstVendorInfo.Item(1)
            txtVendorTIN.Text = hstVendorInfo.Item(2)
            Call RetrieveRoomFromAddressLine(strBoxNumber, strRoomNumber, hstVendorInfo.Item(3), hstVendorInfo.Item(4))
            txtVendorStreet.Text = strBoxNumber
            txtVendorRoom.Text = strRoomNumber
            txtVendorCity.Text = hstVendorInfo.Item(5)
            txtVendorState.Text = hstVendorInfo.Item(6)
            txtVendorZip.Text = hstVendorInfo.Item(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is switched off because this context only reads.
            db.ObjectTrackingEnabled = False

            Key = g_My1099EntriesID
            Dim sData As Main_1099 = (From d In db.Main_1099 Where d.Id.Equals(Key) Select d).First
            If Not sData Is Nothing Then
                With sData
                    cmbBoxNumber.Text = sData.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    ' If the row was saved with a different g_chrJobTitle, the box loads unticked,
                    ' and saving again writes an empty string.
                    CheckBox1.Checked = IIf(sData.Field1 = g_chrJobTitle, True, False)
                    txtField1.Text = .Field2
                    txtField2.Text = .Field3
                    txtField3.Text = .Field4
                    txtField4.Text = .Field5
                    txtField5.Text = .Field6
                    txtField6.Text = .Field7
                    CheckBox2.Checked = IIf(sData.Field8 = g_chrJobTitle, True, False)
                    txtField8.Text = .Field9
                    txtField9.Text = .Field10
                    txtField10.Text = .Field11
                    txtField11.Text = .Field12
                    txtField12.Text = .Field13
                    txtField14.Text = .Field14
                    txtField15.Text = .Field15

                    txtField16_1.Text = .Field16
                    txtField17_1.Text = .Field17
                    txtField18_1.Text = .Field18
                    txtField16_2.Text = .Field19
                    txtField17_2.Text = .Field20
                    txtField18_2.Text = .Field21
                    CheckBox3.Checked = IIf(sData.Field22 = g_chrJobTitle, True, False)
                    ' Appending "" turns Nothing from an empty column into an empty string.
                    txtField13a.Text = .Field23 & ""
                    txtField13b_1.Text = .Field24 & ""
                    txtField13b_2.Text = .Field25 & ""
                End With
            End If
            ' Reached only after a load succeeds. Even if the form was opened for adding, an
            ' existing row with this Id turns it into an edit of that row.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' Any failure, including First finding no row, lands here and selects the first box
            ' number. In add mode this is the normal path and stays silent. In edit mode OK is
            ' disabled, so nothing can be saved over a row that failed to load.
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
    ''' The box list must be filled before RetrieveInfomation runs, because its catch sets
    ''' SelectedIndex to 0 and both save paths read SelectedItem. For any year other than 2026, the
    ''' panel background is left unchanged.
    ''' </summary>
    Private Sub Form_1099_MISC_26_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' g_strYear is compared with numbers here and in the totals, so it must hold a value that
        ' converts to a number.
        TextBox2.Text = g_strYear
        Select Case g_strYear
            Case 2026
                SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099msc_26
        End Select
        Call Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()
    End Sub
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' RetrieveInfomation clears this flag after loading a row, which sends OK to UpdateInfo.
        If g_blnAddNewInformation = True Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub
    ''' <summary>
    ''' Allows digits, control characters such as Backspace and Ctrl+V, and '.', so letters and
    ''' minus signs cannot be typed. Pasted text and repeated dots still get through; the Leave
    ''' handler then clears any text that is not a number.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField13a.KeyPress,
        txtField12.KeyPress, txtField14.KeyPress, txtField16_1.KeyPress, txtField18_2.KeyPress, txtField16_2.KeyPress, txtField15.KeyPress, txtField18_1.KeyPress,
        txtField11.KeyPress, txtField10.KeyPress, txtField9.KeyPress, txtField8.KeyPress,
        txtField6.KeyPress, txtField5.KeyPress, txtField4.KeyPress, txtField3.KeyPress, txtField2.KeyPress, txtField1.KeyPress

        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
            ' ok
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField13a.Leave,
        txtField12.Leave, txtField14.Leave, txtField16_1.Leave, txtField18_2.Leave, txtField16_2.Leave, txtField15.Leave, txtField18_1.Leave,
        txtField11.Leave, txtField10.Leave, txtField9.Leave, txtField8.Leave,
        txtField6.Leave, txtField5.Leave, txtField4.Leave, txtField3.Leave, txtField2.Leave, txtField1.Leave

        Try
            ' The text converts through late binding to Decimal. Empty or invalid text such as
            ' "1.2.3" throws, and the catch clears the box.
            Dim dblTotal As Decimal = sender.Text
            ' Decimal.Round rounds halves to even, so "12.345" becomes "12.34" and "12.355"
            ' becomes "12.36"; F2 always writes two decimals, so "5" becomes "5.00".
            sender.Text = Decimal.Round(dblTotal, 2).ToString("F2")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub
    Private Sub Form_1099_MISC_26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is sent on as Tab, so Enter moves focus to the next field.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
