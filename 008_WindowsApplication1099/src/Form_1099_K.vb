
''' <summary>
''' A form for entering or editing one Main_1099 row, tied to the current vendor, year and form type
''' held in globals. On load it picks a background image by year, fills the box list, and
''' RetrieveInfomation shows company and vendor details plus the row whose Id is g_My1099EntriesID.
''' OK calls AddNewInfo when g_blnAddNewInformation is set and UpdateInfo otherwise. Both save the
''' same controls into Field1 to Field30, work out FederalAmount, VendorBoxAmount and TotalAmount,
''' then close the form. The amount boxes share a KeyPress filter and a Leave handler, so their text
''' is normally stored as two-decimal numbers.
''' </summary>
Class Form_1099_K
    Private Sub AddNewInfo()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            Dim qry As New Main_1099
            qry.VendorID = g_MyVendorID
            qry.Year = g_strYear
            qry.Type1099 = g_My1099Form
            ' If no box is selected, SelectedItem is Nothing and ToString throws, so the Catch
            ' shows the message, nothing is inserted and the form stays open.
            qry.BoxNumber = cmbBoxNumber.SelectedItem.ToString().ToUpper() + ""
            qry.Void = IIf(chkVoid.Checked, 1, 0)
            qry.Corrected = IIf(chkCorrected.Checked, 1, 0)
            ' A checked box is saved as "X" and an unchecked one as "". RetrieveInfomation
            ' reverses this by comparing with "X", so any other stored value shows as unchecked.
            qry.Field1 = IIf(CheckBox1.Checked, "X", "")
            qry.Field2 = txtField1a.Text
            qry.Field3 = txtField1b.Text
            qry.Field4 = txtField2.Text
            qry.Field5 = txtField3.Text
            qry.Field6 = txtField4.Text
            qry.Field7 = txtField5a.Text
            qry.Field8 = txtField5b.Text
            qry.Field9 = txtField5c.Text
            qry.Field10 = txtField5d.Text
            qry.Field11 = txtField5e.Text
            qry.Field12 = txtField5f.Text
            qry.Field13 = txtField5g.Text
            qry.Field14 = txtField5h.Text
            qry.Field15 = txtField5i.Text
            qry.Field16 = txtField5j.Text
            qry.Field17 = txtField5k.Text
            qry.Field18 = txtField5l.Text
            qry.Field19 = txtField6_1.Text
            qry.Field20 = txtField7_1.Text
            qry.Field21 = txtField8_1.Text
            qry.Field22 = txtField6_2.Text
            qry.Field23 = txtField7_2.Text
            qry.Field24 = txtField8_2.Text
            qry.Field25 = IIf(CheckBox2.Checked, "X", "")
            qry.Field26 = IIf(CheckBox3.Checked, "X", "")
            qry.Field27 = IIf(CheckBox4.Checked, "X", "")
            qry.Field28 = IIf(CheckBox5.Checked, "X", "")
            qry.Field29 = TextBox1.Text
            qry.Field30 = TextBox2.Text

            With qry
                .Payroll = 0 ' Default to False
                ' The three amounts come from the text fields already saved above: box 4 gives
                ' FederalAmount and box 1a gives both TotalAmount and, only when box 1A is
                ' selected, VendorBoxAmount.
                .FederalAmount = ToDecimal(txtField4.Text)
                .VendorBoxAmount = GetBoxAmount()
                .TotalAmount = ToDecimal(txtField1a.Text)
                .CreateDate = Now
            End With

            db.Main_1099.InsertOnSubmit(qry)
            db.SubmitChanges()
            ' The form closes only after SubmitChanges succeeds. Any failure goes to the Catch and
            ' leaves the form open with the user's input.
            Me.Close()
        Catch ex As Exception
            MsgBox("Error: " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Only the "1A" selection gives a non-zero result. For example, "1a" upper-cases to "1A" and
    ''' returns the box 1a amount, while "1B" returns 0.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        Dim lvarTotal As Decimal
        lvarTotal = 0.0
        Dim var As String = cmbBoxNumber.SelectedItem.ToString().ToUpper()

        If var = "1A" Then
            ' ToDecimal reads the box text in the current culture, as Leave formats it, so
            ' "1234.50" gives 1234.5 and "" gives 0.
            lvarTotal = ToDecimal(txtField1a.Text)
        End If

        Return lvarTotal

    End Function

    Private Sub UpdateInfo()
        Try

            Dim db As New MyDatabaseContext(g_strConnectionString)

            Dim entryID As Long = g_My1099EntriesID

            ' First throws when no row has this Id. The Catch then reports the error, nothing is
            ' saved and the form stays open.
            Dim qry As Main_1099 = (From tb1 In db.Main_1099 Where tb1.Id.Equals(entryID)).First

            If Not qry Is Nothing Then
                With qry
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString().ToUpper()
                    .Void = IIf(chkVoid.Checked, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked, 1, 0)
                    .Field1 = IIf(CheckBox1.Checked, "X", "")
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
                    .Field25 = IIf(CheckBox2.Checked, "X", "")
                    .Field26 = IIf(CheckBox3.Checked, "X", "")
                    .Field27 = IIf(CheckBox4.Checked, "X", "")
                    .Field28 = IIf(CheckBox5.Checked, "X", "")
                    .Field29 = TextBox1.Text
                    .Field30 = TextBox2.Text
                    .FederalAmount = ToDecimal(txtField4.Text)
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField1a.Text)
                    ' Only ChangedDate is stamped here, so the row keeps its CreateDate, VendorID,
                    ' Year and Type1099. SubmitChanges writes the changes the context has tracked
                    ' on the loaded row.
                    .ChangedDate = Now
                End With
                db.SubmitChanges()

            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("Error: " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub RetrieveInfomation()
        Try
            Dim h As New Hashtable()
            ' Both lookups fill the Hashtable under integer keys 0, 1, 2 and so on. Company key 2
            ' is not shown. Keys 5, 6 and 7 are joined into one line shaped "a, b c".
            RetrieveCompanyInfomation(h)
            txtFederalID.Text = h(0)
            txtName.Text = h(1)
            txtAddress1.Text = h(3)
            txtAddress2.Text = h(4)
            txtAddress3.Text = h(5) & ", " & h(6) & " " & h(7)
            txtPhone.Text = h(8)

            Dim h1 As New Hashtable()
            RetrieveVendorInfomation(h1)
            txtVendorID.Text = h1(0)
            txtVendorName.Text = h1(1)
            txtVendorFederalID.Text = h1(2)
            txtVendorAddress1.Text = h1(3)
            txtVendorAddress2.Text = h1(4)
            txtVendorAddress3.Text = h1(5) + ", " + h1(6) + " " + h1(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is switched off because this context only reads. Saving happens in a new
            ' context in AddNewInfo or UpdateInfo.
            db.ObjectTrackingEnabled = False

            Dim entryID As Long = g_My1099EntriesID

            Dim qry As Main_1099 = (From tb1 In db.Main_1099 Where tb1.Id.Equals(entryID)).First

            If Not qry Is Nothing Then
                With qry
                    cmbBoxNumber.Text = qry.BoxNumber
                    ' The stored Void and Corrected values are assigned straight to Checked and
                    ' depend on implicit conversion to Boolean.
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected

                    CheckBox1.Checked = IIf(qry.Field1 = "X", True, False)
                    txtField1a.Text = qry.Field2
                    txtField1b.Text = qry.Field3
                    txtField2.Text = qry.Field4
                    txtField3.Text = qry.Field5
                    txtField4.Text = qry.Field6
                    txtField5a.Text = qry.Field7
                    txtField5b.Text = qry.Field8
                    txtField5c.Text = qry.Field9
                    txtField5d.Text = qry.Field10
                    txtField5e.Text = qry.Field11
                    txtField5f.Text = qry.Field12
                    txtField5g.Text = qry.Field13
                    txtField5h.Text = qry.Field14
                    txtField5i.Text = qry.Field15
                    txtField5j.Text = qry.Field16
                    txtField5k.Text = qry.Field17
                    txtField5l.Text = qry.Field18
                    txtField6_1.Text = qry.Field19
                    txtField7_1.Text = qry.Field20
                    txtField8_1.Text = qry.Field21
                    txtField6_2.Text = qry.Field22
                    txtField7_2.Text = qry.Field23
                    txtField8_2.Text = qry.Field24
                    CheckBox2.Checked = IIf(qry.Field25 = "X", True, False)
                    CheckBox3.Checked = IIf(qry.Field26 = "X", True, False)
                    CheckBox4.Checked = IIf(qry.Field27 = "X", True, False)
                    CheckBox5.Checked = IIf(qry.Field28 = "X", True, False)
                    TextBox1.Text = qry.Field29
                    TextBox2.Text = qry.Field30

                End With
            End If
            ' This line is reached only when the row was found and loaded. From then on OK takes
            ' the UpdateInfo path, even if the form was opened to add.
            g_blnAddNewInformation = False
        Catch ex As Exception
            ' In add mode the lookup usually finds no row and First throws. The message is then
            ' suppressed and only the first box is selected. In edit mode the failure is shown and
            ' OK is disabled, so nothing can be saved.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' This needs the list filled by Get1099BoxNumberList in Load, which runs before
            ' RetrieveInfomation. With an empty list, setting index 0 would throw.
            cmbBoxNumber.SelectedIndex = 0
        End Try

    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_K_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        ' g_strYear is compared with integer cases. Any year not listed keeps the designer's image
        ' and TextBox3 settings. For example, 2023 shows Mid("2023", 3) = "23", while 2024 shows
        ' "2024" in full.
        Select Case g_strYear
            Case 2024, 2025
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099k_24
                Me.TextBox3.Visible = True
                Me.TextBox3.Text = g_strYear
            Case 2022, 2023
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099k_22
                Me.TextBox3.Visible = True
                Me.TextBox3.Text = Mid(g_strYear, 3)

            Case 2021
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099k_21
            Case 2020
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099k_20
        End Select

        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)

        RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' The same flag that RetrieveInfomation clears after a successful load decides between
        ' inserting a new row and updating the loaded one.
        If g_blnAddNewInformation Then
            AddNewInfo()
        Else
            UpdateInfo()
        End If

    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField1a.KeyPress, txtField1b.KeyPress, txtField4.KeyPress, txtField5a.KeyPress, txtField5b.KeyPress, txtField5c.KeyPress, txtField5d.KeyPress, txtField5e.KeyPress, txtField5f.KeyPress, txtField5g.KeyPress, txtField5h.KeyPress, txtField5i.KeyPress, txtField5j.KeyPress, txtField5k.KeyPress, txtField5l.KeyPress, txtField8_1.KeyPress, txtField8_2.KeyPress
        ' Only digits, control keys such as Backspace, and "." get through. Extra dots can still
        ' be typed, and the Leave handler clears any text that does not parse.
        If Not (Char.IsNumber(e.KeyChar) OrElse _
            Char.IsControl(e.KeyChar) OrElse _
            e.KeyChar = ".") Then
            e.Handled = True
        End If

    End Sub


    Private Sub TextaAmountBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtField1a.Leave, txtField1b.Leave, txtField4.Leave, txtField5a.Leave, txtField5b.Leave, txtField5c.Leave, txtField5d.Leave, txtField5e.Leave, txtField5f.Leave, txtField5g.Leave, txtField5h.Leave, txtField5i.Leave, txtField5j.Leave, txtField5k.Leave, txtField5l.Leave, txtField8_1.Leave, txtField8_2.Leave

        Try
            ' CDec parses using the current culture. Decimal.Round rounds to even, so "12.345"
            ' becomes "12.34" and "7" becomes "7.00". Empty or unparsable text such as "1.2.3"
            ' throws, and the box is emptied.
            Dim temp As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(temp, 2).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try

    End Sub

    Private Sub Form_1099_K_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so the user moves to the next field instead of triggering
        ' anything else.
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
    End Sub
End Class
