''' <summary>
''' Dialog for one 1099-SA entry. On Load it fills the payer and vendor details, then loads the
''' saved entry for g_My1099EntriesID. OK then inserts a new Main_1099 row or updates the loaded
''' one, chosen by g_blnAddNewInformation, which RetrieveInfomation clears only after a successful
''' load. The three amount boxes let through only digits, control keys and dots as they are typed.
''' On leaving, each box is reformatted to two decimals, and the save routines read it back through
''' ToDecimal, with GetBoxAmount choosing which amount becomes VendorBoxAmount.
''' </summary>
Friend Class Form_1099_SA

    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim addnew1099 As New Main_1099
            With addnew1099
                .VendorID = g_MyVendorID
                .Year = g_strYear
                .Type1099 = g_My1099Form
                ' cmbBoxNumber must have a selection, because this line and GetBoxAmount both call
                ' ToString on it. With no selection the call throws, the catch shows a message,
                ' and nothing is inserted.
                .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
                .Void = IIf(chkVoid.Checked, 1, 0)
                .Corrected = IIf(chkCorrected.Checked, 1, 0)
                .Field1 = txtField1.Text
                .Field2 = txtField2.Text
                .Field3 = txtField3.Text
                .Field4 = txtField4.Text
                ' A checked box is stored as the padded marker "   X   " and an unchecked one as
                ' empty text. RetrieveInfomation re-checks a box only on an exact match, so the
                ' marker must stay the same in all three methods.
                .Field5 = IIf(CheckBox1.Checked, "   X   ", "")
                .Field6 = IIf(CheckBox2.Checked, "   X   ", "")
                .Field7 = IIf(CheckBox3.Checked, "   X   ", "")
                .Payroll = False
                .FederalAmount = 0.0
                .VendorBoxAmount = GetBoxAmount()
                ' ToDecimal reads the box text in the current culture, as Leave formats it and the
                ' print reads it. "1,234.50" gives 1234.5, and empty text gives 0.
                .TotalAmount = ToDecimal(txtField1.Text)
                .CreateDate = Now
            End With
            ' The row is written only by SubmitChanges, and the form closes only after that
            ' succeeds. On failure the catch keeps the dialog open with its input.
            db.Main_1099.InsertOnSubmit(addnew1099)
            db.SubmitChanges()
            Me.Close()
        Catch ex As Exception
            MsgBox("Error while adding new information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Maps box "1", "2" or "4" to the matching amount text box, and any other box, such as "3", to
    ''' 0. For example, box "2" with txtField2 at "1,234.50" returns 1234.5.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        GetBoxAmount = 0.0
        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "1"
                GetBoxAmount = ToDecimal(txtField1.Text)
            Case "2"
                GetBoxAmount = ToDecimal(txtField2.Text)
            Case "4"
                GetBoxAmount = ToDecimal(txtField4.Text)
        End Select
    End Function

    Private Sub UpdateInfo()
        Try
            Dim field1099ID As Long = g_My1099EntriesID
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' First throws when no row has this ID, so that case reaches the catch below and the
            ' dialog stays open.
            Dim update1099 = db.Main_1099.Where(Function(p) p.Id.Equals(field1099ID)).First
            If Not update1099 Is Nothing Then
                With update1099
                    ' Unlike the insert, VendorID, Year, Type1099, Payroll and CreateDate are left
                    ' untouched and keep their stored values.
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked, 1, 0)
                    .Field1 = txtField1.Text
                    .Field2 = txtField2.Text
                    .Field3 = txtField3.Text
                    .Field4 = txtField4.Text
                    .Field5 = IIf(CheckBox1.Checked, "   X   ", "")
                    .Field6 = IIf(CheckBox2.Checked, "   X   ", "")
                    .Field7 = IIf(CheckBox3.Checked, "   X   ", "")
                    .FederalAmount = 0.0
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1.Text)
                    .ChangedDate = Now
                    ' SubmitChanges saves the edits to the loaded row, because this context tracks
                    ' objects by default.
                    db.SubmitChanges()
                End With
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("While updating record got error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Reads Hashtable entries by integer keys, not positions. The payer uses keys 0, 1 and 3 to 8,
    ''' and the vendor uses keys 0 to 7.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim CompanyInfo As New Hashtable
            RetrieveCompanyInfomation(CompanyInfo)

            txtFederalID.Text = CompanyInfo.Item(0)
            txtName.Text = CompanyInfo.Item(1)
            txtAddress1.Text = CompanyInfo.Item(3)
            txtAddress2.Text = CompanyInfo.Item(4)
            ' Keys 5, 6 and 7 are joined into one line, as the first, a comma, the second, a
            ' space, then the third.
            txtAddress3.Text = CompanyInfo.Item(5) & ", " & CompanyInfo.Item(6) & " " & CompanyInfo.Item(7)
            txtPhone.Text = CompanyInfo.Item(8)

            Dim Retrieve1099VendorInfo As New Hashtable
            Call RetrieveVendorInfomation(Retrieve1099VendorInfo)
            txtVendorID.Text = Retrieve1099VendorInfo.Item(0)
            txtVendorName.Text = Retrieve1099VendorInfo.Item(1)
            txtVendorFederalID.Text = Retrieve1099VendorInfo.Item(2)
            txtVendorAddress1.Text = Retrieve1099VendorInfo.Item(3)
            txtVendorAddress2.Text = Retrieve1099VendorInfo.Item(4)
            txtVendorAddress3.Text = Retrieve1099VendorInfo.Item(5) + ", " + Retrieve1099VendorInfo.Item(6) + " " + Retrieve1099VendorInfo.Item(7)

            'Add From my1099 database.
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because this context only reads the entry and never saves it.
            db.ObjectTrackingEnabled = False
            Dim field1099ID As Long = g_My1099EntriesID
            Dim my1099Entries = db.Main_1099.Where(Function(p) p.Id.Equals(field1099ID)).First

            If my1099Entries IsNot Nothing Then
                cmbBoxNumber.Text = my1099Entries.BoxNumber
                chkVoid.Checked = my1099Entries.Void
                chkCorrected.Checked = my1099Entries.Corrected
                txtField1.Text = my1099Entries.Field1
                txtField2.Text = my1099Entries.Field2
                txtField3.Text = my1099Entries.Field3
                txtField4.Text = my1099Entries.Field4
                CheckBox1.Checked = IIf(my1099Entries.Field5 = "   X   ", True, False)
                CheckBox2.Checked = IIf(my1099Entries.Field6 = "   X   ", True, False)
                CheckBox3.Checked = IIf(my1099Entries.Field7 = "   X   ", True, False)
            End If
            ' Reached only when the entry loads, so that OK then updates this row rather than
            ' inserting a new one.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' When no row has the current ID, First throws and ends up here. The first box is
            ' selected, and g_blnAddNewInformation keeps its value, so OK inserts. An entry opened
            ' for editing that fails to load is reported, and OK is turned off.
            If g_blnAddNewInformation = False Then
                MsgBox("Error while retrieving information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_SA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Years 2025 and 2026 show the full year and the newer image. Years 2020 to 2024 show the
        ' last two digits, so "2024" gives "24". Any other year leaves both the image and the text
        ' unchanged.
        Select Case g_strYear
            Case 2025, 2026
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099sa_25
                TextBox1.Text = g_strYear
            Case 2020, 2021, 2022, 2023, 2024
                SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099sa_24
                TextBox1.Text = Mid(g_strYear, 3, 2)
        End Select
        ' The box list must be filled before RetrieveInfomation, so that setting cmbBoxNumber.Text
        ' or SelectedIndex 0 finds items.
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        Call RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField4.KeyPress, txtField2.KeyPress, txtField1.KeyPress
        ' Commas and minus signs are blocked, but several dots can still be typed, and Leave later
        ' clears any text that fails to parse.
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ".") Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField4.Leave, txtField2.Leave, txtField1.Leave
        Try
            ' CDec parses in the current culture, the value is rounded to two places, and it is
            ' formatted with group separators. For example, "1234.567" becomes "1,234.57" and ".5"
            ' becomes "0.50". Empty or unparsable text such as "1.2.3" throws and clears the box.
            sender.Text = Decimal.Round(CDec(sender.Text), 2).ToString("##,##0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_SA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into a Tab key press, so it moves focus to the next control.
            SendKeys.Send("{tab}")
        End If
    End Sub
End Class
