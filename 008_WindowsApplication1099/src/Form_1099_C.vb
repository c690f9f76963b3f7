' Shows, creates or edits one 1099-C entry. On load it picks a background image by year, fills the
' box list, then loads company, vendor and any saved entry into the controls. OK either inserts a
' new Main_1099 row or updates the existing one, depending on g_blnAddNewInformation. Both paths
' map the same controls to Field1 to Field9 and derive VendorBoxAmount through GetBoxAmount.
' Shared state comes from globals: the connection string, year, vendor, form type and entry id.
Imports WELSANOR
Imports WELSANOR.IxroliaClass

Class Form_1099_C

    ''' <summary>
    ''' Builds the row from globals and controls, inserts and submits it in one context, then
    ''' closes. Any exception, including no box being selected, shows the message and leaves the
    ''' form open.
    ''' </summary>
    Private Sub AddNewInfo()
        Dim newMain As Main_1099

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)

            newMain = New Main_1099
            newMain.VendorID = g_MyVendorID
            newMain.Year = g_strYear
            newMain.Type1099 = g_My1099Form
            newMain.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""
            ' Void and Corrected are stored as 1 or 0, matching the check boxes.
            newMain.Void = IIf(chkVoid.Checked = True, 1, 0)
            newMain.Corrected = IIf(chkCorrected.Checked = True, 1, 0)
            newMain.Field1 = txtField1.Text
            newMain.Field2 = txtField2.Text
            newMain.Field3 = txtField3.Text
            newMain.Field4 = txtField4_1.Text
            newMain.Field5 = txtField4_2.Text
            newMain.Field6 = txtField4_3.Text
            newMain.Field7 = txtField6.Text
            ' Field8 holds "Yes" when CheckBox1 is ticked and an empty string otherwise;
            ' RetrieveInfomation reads it back by comparing with "Yes".
            newMain.Field8 = CStr(IIf(CheckBox1.Checked = True, "Yes", ""))
            newMain.Field9 = txtField7.Text
            With newMain
                .Payroll = False
                .FederalAmount = 0
                ' Only boxes 2, 3 and 7 give an amount; any other box stores 0. ToDecimal reads
                ' the box text in the current culture, as Leave formats it, so "125.50" gives 125.50.
                .VendorBoxAmount = GetBoxAmount()
                ' TotalAmount always comes from txtField2, whatever box is selected.
                .TotalAmount = ToDecimal(txtField2.Text)
                .CreateDate = Now
            End With
            db.Main_1099.InsertOnSubmit(newMain)
            db.SubmitChanges()
            Me.Close()

        Catch ex As Exception
            MsgBox("Error in Adding 1099 Information." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Matches the upper-cased selection text exactly: "2" reads txtField2, "3" reads txtField3 and
    ''' "7" reads txtField7, so box "5" gives 0 even if txtField2 holds 125.50.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal
        Dim decAmount As New Decimal

        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "2"
                decAmount = ToDecimal(txtField2.Text)
            Case "3"
                decAmount = ToDecimal(txtField3.Text)
            Case "7"
                decAmount = ToDecimal(txtField7.Text)
        End Select

        GetBoxAmount = decAmount
    End Function

    ''' <summary>
    ''' Loads the row whose Id equals g_My1099EntriesID in a tracked context, then overwrites the
    ''' same fields AddNewInfo sets. VendorID, Year, Type1099, Payroll and CreateDate are kept, and
    ''' ChangedDate is stamped. If no row has that id, First throws and the catch shows the message
    ''' with the form still open.
    ''' </summary>
    Private Sub UpdateInfo()
        Try
            Dim entryID As Long
            Dim db As New MyDatabaseContext(g_strConnectionString)

            entryID = g_My1099EntriesID

            Dim query = (From inv In db.Main_1099 _
                         Where inv.Id.Equals(entryID)).First()

            If query Is Nothing = False Then
                With query
                    .BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                    .Void = IIf(chkVoid.Checked = True, 1, 0)
                    .Corrected = IIf(chkCorrected.Checked = True, 1, 0)
                    .Field1 = txtField1.Text
                    .Field2 = txtField2.Text
                    .Field3 = txtField3.Text
                    .Field4 = txtField4_1.Text
                    .Field5 = txtField4_2.Text
                    .Field6 = txtField4_3.Text
                    .Field7 = txtField6.Text
                    .Field8 = CStr(IIf(CheckBox1.Checked = True, "Yes", ""))
                    .Field9 = txtField7.Text
                    .FederalAmount = 0
                    .VendorBoxAmount = GetBoxAmount()
                    .TotalAmount = ToDecimal(txtField2.Text)
                    .ChangedDate = Now
                End With
                db.SubmitChanges()
            End If

            Me.Close()

        Catch ex As Exception
            MsgBox("Error in Update 1099 Information." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub


    ''' <summary>
    ''' Fills company and vendor boxes from position-keyed hashtables, then reads the saved entry.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Try
            Dim entryID As Long
            Dim hash As New Hashtable

            RetrieveCompanyInfomation(hash)

            Me.txtFederalID.Text = hash(0)
            Me.txtName.Text = hash(1)
            Me.txtAddress1.Text = hash(3)
            Me.txtAddress2.Text = hash(4)
            ' Keys 5, 6 and 7 are joined into one line in the form "5, 6 7".
            Me.txtAddress3.Text = hash(5) & ", " & hash(6) & " " & hash(7)
            Me.txtPhone.Text = hash(8)

            Dim h As New Hashtable
            RetrieveVendorInfomation(h)
            txtVendorID.Text = h(0)
            txtVendorName.Text = h(1)
            txtVendorFederalID.Text = h(2)
            txtVendorAddress1.Text = h(3)
            txtVendorAddress2.Text = h(4)
            txtVendorAddress3.Text = h(5) + ", " + h(6) + " " + h(7)

            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is off because this context only reads the row.
            db.ObjectTrackingEnabled = False
            entryID = g_My1099EntriesID


            Dim InfoDetail = (From inv In db.Main_1099 _
                         Where inv.Id.Equals(entryID)).First()


            If Not (InfoDetail Is Nothing) Then
                With InfoDetail
                    cmbBoxNumber.Text = InfoDetail.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected
                    txtField1.Text = .Field1
                    txtField2.Text = .Field2
                    txtField3.Text = .Field3
                    txtField4_1.Text = .Field4
                    txtField4_2.Text = .Field5
                    txtField4_3.Text = .Field6
                    txtField6.Text = .Field7
                    CheckBox1.Checked = IIf(InfoDetail.Field8 = "Yes", True, False)
                    txtField7.Text = .Field9
                End With
            End If
            ' The flag is cleared only after a row was found, so a later OK updates that row
            ' instead of inserting.
            g_blnAddNewInformation = False

        Catch ex As Exception
            ' When adding new, a missing row is expected and no message appears. When editing, the
            ' load failure is reported and OK is disabled so nothing is saved.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            ' Selects the first box so GetBoxAmount and the save paths have a selection.
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_C_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        ' 2025 and 2026 show the full year, and 2022 to 2024 show the last two digits, so "2023"
        ' becomes "23". 2020 and 2021 only swap the image, and other years keep the existing
        ' image.
        Select Case g_strYear
            Case 2025, 2026
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099c_25
                Me.TextBox1.Visible = True
                Me.TextBox1.Text = g_strYear
            Case 2022 To 2024
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099c_22
                Me.TextBox1.Visible = True
                Me.TextBox1.Text = Mid(g_strYear, 3)
            Case 2021
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099c_21
            Case 2020
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099c_20
        End Select

        ' The list must be filled before RetrieveInfomation sets cmbBoxNumber.Text or
        ' SelectedIndex.
        Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        RetrieveInfomation()
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation = True Then
            AddNewInfo()
        Else : UpdateInfo()
        End If
    End Sub

    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField2.KeyPress, txtField7.KeyPress, txtField3.KeyPress
        ' Digits, control keys such as Backspace, and the dot pass through; Handled swallows every
        ' other key. Repeated dots still get through and are dealt with on Leave.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then Exit Sub
        e.Handled = True
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField2.Leave, txtField7.Leave, txtField3.Leave
        Try
            Dim decQty As Decimal

            ' Converts the text to Decimal in the current culture. Text that fails, such as
            ' "1.2.3" or an empty box, lands in the catch and is cleared.
            decQty = sender.Text
            ' Decimal.Round rounds to even, so 12.345 becomes "12.34" and 12.355 becomes "12.36".
            sender.Text = System.Decimal.Round(decQty, 2).ToString("0.00")

        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Enter is sent on as Tab so it moves focus to the next control.
    ''' </summary>
    Private Sub Form_1099_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
