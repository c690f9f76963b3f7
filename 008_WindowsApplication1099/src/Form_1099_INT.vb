' Keeps one 1099-INT entry row in the Main_1099 table, read and written through a database context
' built from the global connection string. On load, the form picks a background image by year and
' fills the box number list. It then calls RetrieveInfomation, which shows company and vendor
' details and, if a row with the global entry id exists, copies that row into the controls and
' clears the add flag. OK then either inserts a new row through AddNewInfo or rewrites the loaded
' row through UpdateInfo. Both map the same controls to Field1 to Field23 and derive the federal,
' box and total amounts the same way.
Imports C1.Win.C1Ribbon
Imports System.Data.SqlServerCe

Friend Class Form_1099_INT
    Inherits C1RibbonForm

    '-------------
    'Add New Information to database
    '-------------
    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim NewInfo As New Main_1099()

            '-----------------
            'Insert data to data table
            '-----------------

            With NewInfo
                .VendorID = g_MyVendorID
                .Year = g_strYear
                .Type1099 = g_My1099Form
                ' SelectedItem must not be Nothing; otherwise the call throws, the Catch shows the
                ' message and the form stays open.
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString().ToUpper() & ""
                ' Void and Corrected are stored as 1 or 0, and RetrieveInfomation turns them back
                ' into check states.
                .Void = IIf(chkVoid.Checked, 1, 0)
                .Corrected = IIf(chkCorrected.Checked, 1, 0)
                .Field1 = IIf(CheckBox1.Checked, "X", "")
                ' Each txtFieldN goes to Field(N+2) up to txtField11, then txtField13 goes to
                ' Field14 and txtField14 to Field15, while txtField12 is kept in Field23.
                ' RetrieveInfomation and UpdateInfo use the same mapping, so any change must be
                ' made in all three.
                .Field2 = txtField0.Text
                .Field3 = txtField1.Text
                .Field4 = txtField2.Text
                .Field5 = txtField3.Text
                .Field6 = txtField4.Text
                .Field7 = txtField5.Text
                .Field8 = txtField6.Text
                .Field9 = txtField7.Text
                .Field10 = txtField8.Text
                .Field11 = txtField9.Text
                .Field12 = txtField10.Text
                .Field13 = txtField11.Text
                .Field14 = txtField13.Text
                .Field15 = txtField14.Text
                .Field16 = txtField15_1.Text
                .Field17 = txtField16_1.Text
                .Field18 = txtField17_1.Text
                .Field19 = txtField15_2.Text
                .Field20 = txtField16_2.Text
                .Field21 = txtField17_2.Text
                .Field22 = IIf(CheckBox2.Checked, "X", "")
                .Field23 = txtField12.Text & ""
                ' Payroll and CreateDate are set only on insert; UpdateInfo leaves them as stored
                ' and sets ChangedDate instead.
                .Payroll = False
                ' FederalAmount always comes from txtField4, whatever box number is selected.
                .FederalAmount = ToDecimal(txtField4.Text)
                .VendorBoxAmount = GetBoxAmount()
                ' TotalAmount adds boxes 1, 3, 8, 10, 11 and 13. ToDecimal reads the box text in the
                ' current culture, as Leave formats it, and turns an empty box into 0, so "100.00"
                ' and "25.50" give 125.5.
                .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField3.Text) + ToDecimal(txtField8.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField11.Text) + ToDecimal(txtField13.Text)
                .CreateDate = Now
            End With

            ' The form closes only after SubmitChanges succeeds; on failure the message is shown
            ' and the entered values stay on screen.
            db.Main_1099.InsertOnSubmit(NewInfo)
            db.SubmitChanges()
            Me.Close()

        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the amount typed in the text box whose number matches the selected box, so box "3"
    ''' with txtField3 "40.00" gives 40. Box numbers with no case here, such as 7 or 12, leave the
    ''' result 0.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0

        Select Case cmbBoxNumber.SelectedItem.ToString().ToUpper
            Case "1"
                GetBoxAmount = ToDecimal(txtField1.Text)
            Case "2"
                GetBoxAmount = ToDecimal(txtField2.Text)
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
            Case "9"
                GetBoxAmount = ToDecimal(txtField9.Text)
            Case "10"
                GetBoxAmount = ToDecimal(txtField10.Text)
            Case "11"
                GetBoxAmount = ToDecimal(txtField11.Text)
            Case "13"
                GetBoxAmount = ToDecimal(txtField13.Text)

        End Select

    End Function

    Private Sub UpdateInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim EntryID As Long = g_My1099EntriesID

            ' First throws when no row matches, so the exception goes to the Catch, which shows
            ' the message and leaves the form open.
            Dim NewInfo = (From t In db.Main_1099 Where t.Id.Equals(EntryID)).First()

            If Not NewInfo Is Nothing Then
                With NewInfo
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString().ToUpper
                    .Void = IIf(chkVoid.Checked, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked, 1, 0)
                    .Field1 = IIf(CheckBox1.Checked, "X", "")
                    .Field2 = txtField0.Text
                    .Field3 = txtField1.Text
                    .Field4 = txtField2.Text
                    .Field5 = txtField3.Text
                    .Field6 = txtField4.Text
                    .Field7 = txtField5.Text
                    .Field8 = txtField6.Text
                    .Field9 = txtField7.Text
                    .Field10 = txtField8.Text
                    .Field11 = txtField9.Text
                    .Field12 = txtField10.Text
                    .Field13 = txtField11.Text
                    .Field14 = txtField13.Text
                    .Field15 = txtField14.Text
                    .Field16 = txtField15_1.Text
                    .Field17 = txtField16_1.Text
                    .Field18 = txtField17_1.Text
                    .Field19 = txtField15_2.Text
                    .Field20 = txtField16_2.Text
                    .Field21 = txtField17_2.Text
                    .Field22 = IIf(CheckBox2.Checked, "X", "")
                    .Field23 = txtField12.Text & ""
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField3.Text) + ToDecimal(txtField8.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField11.Text) + ToDecimal(txtField13.Text)
                    .ChangedDate = Now
                End With

                ' The row was fetched by this tracking context, so SubmitChanges writes the
                ' changed values back to it.
                db.SubmitChanges()
            End If

            Me.Close()

        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    Private Sub RetrieveInfomation()

        Try

            ' The hashtable is filled under integer keys; key 2 is not shown, and keys 5, 6 and 7
            ' are joined as "a, b c" into the third address line.
            Dim h As New Hashtable

            'Retrieve Company Information
            RetrieveCompanyInfomation(h)
            txtFederalID.Text = h(0)
            txtName.Text = h(1)
            txtAddress1.Text = h(3)
            txtAddress2.Text = h(4)
            txtAddress3.Text = h(5) & ", " & h(6) & " " & h(7)
            txtPhone.Text = h(8)

            Dim v2 As New Hashtable
            RetrieveVendorInfomation(v2)
            txtVendorID.Text = v2(0)
            txtVendorName.Text = v2(1)
            txtVendorFederalID.Text = v2(2)
            txtVendorAddress1.Text = v2(3)
            txtVendorAddress2.Text = v2(4)
            txtVendorAddress3.Text = v2(5) + ", " + v2(6) + " " + v2(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because this context only reads and never submits.
            db.ObjectTrackingEnabled = False
            Dim EntryID As Long = g_My1099EntriesID

            ' If no entry is found, FirstOrDefault returns Nothing. The first box number is then
            ' selected and the add flag is left set, so OK adds a new record.
            Dim NewInfo = (From t In db.Main_1099 Where t.Id.Equals(EntryID)).FirstOrDefault()
            If Not NewInfo Is Nothing Then
                With NewInfo
                    ' Setting Text selects the list entry that matches the stored box string, so
                    ' the list must already be filled.
                    cmbBoxNumber.Text = NewInfo.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    CheckBox1.Checked = IIf(NewInfo.Field1 = "X", True, False)
                    txtField0.Text = .Field2
                    txtField1.Text = .Field3
                    txtField2.Text = .Field4
                    txtField3.Text = .Field5
                    txtField4.Text = .Field6
                    txtField5.Text = .Field7
                    txtField6.Text = .Field8
                    txtField7.Text = .Field9
                    txtField8.Text = .Field10
                    txtField9.Text = .Field11
                    txtField10.Text = .Field12
                    txtField11.Text = .Field13
                    txtField13.Text = .Field14
                    txtField14.Text = .Field15
                    txtField15_1.Text = .Field16
                    txtField16_1.Text = .Field17
                    txtField17_1.Text = .Field18
                    txtField15_2.Text = .Field19
                    txtField16_2.Text = .Field20
                    txtField17_2.Text = .Field21
                    CheckBox2.Checked = IIf(NewInfo.Field22 = "X", True, False)
                    txtField12.Text = .Field23
                End With

                ' Clearing the flag makes OK call UpdateInfo for this row.
                g_blnAddNewInformation = False
            Else
                cmbBoxNumber.SelectedIndex = 0
            End If

        Catch ex As Exception
            ' When the flag is already False, the error is reported and OK is disabled, so a form
            ' that did not load fully cannot be saved over the row. In add mode the error is not
            ' shown.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' A box number is always selected after loading, so GetBoxAmount and AddNewInfo have
            ' an item to read.
            cmbBoxNumber.SelectedIndex = 0

        End Try

    End Sub

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_INT_16_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' g_strYear is compared with integer cases through conversion. Years 2024 to 2026 show the
        ' full year in TextBox1, while 2022 and 2023 show only the last two digits, so "2023"
        ' becomes "23". Any other year keeps the designer's image.
        Select Case g_strYear
            Case 2024, 2025, 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099int_24
                TextBox1.Visible = True
                TextBox1.Text = g_strYear
            Case 2022, 2023
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099int_22
                TextBox1.Visible = True
                TextBox1.Text = Mid(g_strYear, 3)
            Case 2021
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099int_21
            Case 2020
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099int_20
        End Select

        ' The list has to be filled before RetrieveInfomation, which selects from it.
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()

    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        ' The flag comes from the caller and is cleared by RetrieveInfomation when an existing row
        ' is loaded.
        If g_blnAddNewInformation Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtField1.KeyPress, txtField10.KeyPress, txtField11.KeyPress, txtField12.KeyPress, txtField13.KeyPress, txtField17_1.KeyPress, txtField17_2.KeyPress, txtField2.KeyPress, txtField3.KeyPress, txtField4.KeyPress, txtField5.KeyPress, txtField6.KeyPress, txtField8.KeyPress, txtField9.KeyPress
        ' Only digits, control keys such as Backspace, and "." get through. More than one dot can
        ' still be typed; the Leave handler clears text that does not convert.
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ".") Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(sender As Object, e As EventArgs) Handles txtField1.Leave, txtField10.Leave, txtField11.Leave, txtField12.Leave, txtField13.Leave, txtField17_1.Leave, txtField17_2.Leave, txtField2.Leave, txtField3.Leave, txtField4.Leave, txtField5.Leave, txtField6.Leave, txtField8.Leave, txtField9.Leave
        Try
            ' The late-bound Text converts to Decimal, and text that does not convert throws, so
            ' the box becomes empty. Decimal.Round rounds a midpoint to the even digit: "12.345"
            ' gives "12.34" and "12.355" gives "12.36".
            Dim Amounts As Decimal = sender.Text
            sender.Text = Decimal.Round(Amounts, 2).ToString("0.00")
        Catch
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_INT_16_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus like Tab, which also runs the Leave formatting of an amount box.
            SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
