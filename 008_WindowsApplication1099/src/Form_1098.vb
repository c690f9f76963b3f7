' Edits one 1099-type record (Main_1099) for the current vendor, year and form type, which are
' held in global settings. The form's background image depends on the year. On load the box list
' is filled first, then RetrieveInfomation shows the company and vendor details. If the row named
' by g_My1099EntriesID exists, it also shows that row's values and switches the shared
' g_blnAddNewInformation flag to update mode. ActOk then either inserts a new row or updates the
' loaded one, each through its own database context, and the form closes only when the save does
' not throw. Amount boxes accept only digits, control keys and periods.
Imports System.Linq
Friend Class Form_1098
    ''' <summary>
    ''' Builds a new row from the global vendor, year and form type plus the form's controls, then
    ''' inserts it. Any failure, including an empty box selection whose SelectedItem is Nothing,
    ''' goes to the catch. The catch shows the message and leaves the form open with its entries
    ''' intact.
    ''' </summary>
    Private Sub AddNewInfo()

        Dim objMain_1099 As Main_1099

        Try
            Using dbContext As New MyDatabaseContext(g_strConnectionString)

                objMain_1099 = New Main_1099
                objMain_1099.VendorID = g_MyVendorID
                objMain_1099.Year = g_strYear
                objMain_1099.Type1099 = g_My1099Form
                ' Box names are stored upper-cased, which is the same casing GetBoxAmount compares
                ' against.
                objMain_1099.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""

                ' Void and Corrected are saved as 1 or 0 rather than as Booleans.
                ' RetrieveInfomation assigns them straight back to the Checked properties.
                objMain_1099.Void = IIf(chkVoid.Checked = True, 1, 0)
                objMain_1099.Corrected = IIf(chkCorrected.Checked = True, 1, 0)

                objMain_1099.Field1 = txtField1.Text & ""
                objMain_1099.Field2 = txtField2.Text & ""
                objMain_1099.Field3 = txtField3.Text & ""
                objMain_1099.Field4 = txtField4.Text & ""

                objMain_1099.Field5 = txtField5.Text & ""
                objMain_1099.Field6 = txtField6.Text & ""
                objMain_1099.Field8 = txtField8.Text & ""
                objMain_1099.Field9 = txtField9.Text & ""
                objMain_1099.Field10 = txtField10.Text & ""
                objMain_1099.Field11 = txtField11.Text & ""
                objMain_1099.Field12 = txtField12.Text & ""
                objMain_1099.Field13 = txtField13.Text & ""
                objMain_1099.Field14 = txtField14.Text & ""

                ' New rows store "X" as the marker for this checkbox.
                objMain_1099.Field7 = IIf(CheckBox1.Checked = True, "X", "")
                objMain_1099.Payroll = False

                objMain_1099.FederalAmount = 0
                objMain_1099.VendorBoxAmount = GetBoxAmount()
                ' The total is always the sum of the first and sixth amount boxes, whichever box
                ' is selected. For example, 1200.50 and 300.00 give 1500.50.
                objMain_1099.TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField6.Text)
                objMain_1099.CreateDate = Now

                dbContext.Main_1099.InsertOnSubmit(objMain_1099)
                dbContext.SubmitChanges()

                Me.Close()

            End Using

        Catch ex As Exception
            MsgBox("There was an error updating this information." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the amount of the box chosen in cmbBoxNumber: FIELD1 reads txtField1, FIELD6 reads
    ''' txtField6, and any other choice yields 0. The item is upper-cased first, so an entry
    ''' "Field6" still matches. A missing selection throws, and the callers' catch blocks report it.
    ''' </summary>
    Private Function GetBoxAmount() As Decimal

        Dim cmbBoxNumber1 As Decimal = 0

        Select Case cmbBoxNumber.SelectedItem.ToString.ToUpper
            Case "FIELD1"
                cmbBoxNumber1 = ToDecimal(txtField1.Text)
            Case "FIELD6"
                cmbBoxNumber1 = ToDecimal(txtField6.Text)
        End Select

        Return cmbBoxNumber1

    End Function

    ''' <summary>
    ''' Loads the row named by g_My1099EntriesID through a context with tracking on, so
    ''' SubmitChanges writes the property changes made below. If no row has that Id, First throws,
    ''' control moves to the catch, and the form stays open.
    ''' </summary>
    Private Sub UpdateInfo()

        Dim objMain_1099 As Main_1099

        Try

            Dim My1099EntriesID As Long

            Using dbContext As New MyDatabaseContext(g_strConnectionString)

                My1099EntriesID = g_My1099EntriesID

                objMain_1099 = dbContext.Main_1099.Where(Function(p) p.Id.Equals(My1099EntriesID)).First

                If objMain_1099 IsNot Nothing Then

                    objMain_1099.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper

                    objMain_1099.Void = IIf(chkVoid.Checked = True, 1, 0)
                    objMain_1099.Corrected = IIf(chkCorrected.Checked = True, 1, 0)

                    objMain_1099.Field1 = (txtField1.Text)
                    objMain_1099.Field2 = (txtField2.Text)
                    objMain_1099.Field3 = (txtField3.Text)
                    objMain_1099.Field4 = (txtField4.Text)

                    objMain_1099.Field5 = txtField5.Text & ""
                    objMain_1099.Field6 = txtField6.Text & ""
                    objMain_1099.Field8 = txtField8.Text & ""
                    objMain_1099.Field9 = txtField9.Text & ""
                    objMain_1099.Field10 = txtField10.Text & ""
                    objMain_1099.Field11 = txtField11.Text & ""
                    objMain_1099.Field12 = txtField12.Text & ""
                    objMain_1099.Field13 = txtField13.Text & ""
                    objMain_1099.Field14 = txtField14.Text & ""

                    ' Updated rows store "STATE" instead of the "X" written on insert. Loading
                    ' treats either value as checked.
                    objMain_1099.Field7 = IIf(CheckBox1.Checked = True, "STATE", "")
                    objMain_1099.FederalAmount = 0.0
                    objMain_1099.VendorBoxAmount = GetBoxAmount()
                    objMain_1099.TotalAmount = (ToDecimal(txtField1.Text) + ToDecimal(txtField6.Text))
                    ' Only ChangedDate is set here, so CreateDate keeps the value written at
                    ' insert.
                    objMain_1099.ChangedDate = Now

                    dbContext.SubmitChanges()

                End If

            End Using

            Me.Close()

        Catch ex As Exception
            MsgBox("There was an error updating this information." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the company and vendor panels from the hashtables that Module_1099 populates, then
    ''' fills the record fields from the stored row. A successful load sets g_blnAddNewInformation
    ''' to False, so ActOk will update. If anything throws, the message and the disabled OK button
    ''' appear only when not in add mode, and in every case the box list falls back to its first
    ''' item.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Dim objMain_1099 As Main_1099
        Dim My1099EntriesID As Long

        Try

            Dim companyInfo As New Hashtable

            Call Module_1099.RetrieveCompanyInfomation(companyInfo)

            ' Company key 2 is not displayed. Keys 5 to 7 are joined with commas into the third
            ' address line.
            txtFederalID.Text = companyInfo.Item(0)
            txtName.Text = companyInfo.Item(1)
            txtAddress1.Text = companyInfo.Item(3)
            txtAddress2.Text = companyInfo.Item(4)
            txtAddress3.Text = companyInfo.Item(5) & ", " & companyInfo.Item(6) & ", " & companyInfo.Item(7)
            txtPhone.Text = companyInfo.Item(8)

            Dim vendorInfo As New Hashtable

            Call Module_1099.RetrieveVendorInfomation(vendorInfo)

            txtVendorID.Text = vendorInfo.Item(0)
            txtVendorName.Text = vendorInfo.Item(1)
            txtVendorFederalID.Text = vendorInfo.Item(2)
            txtVendorAddress1.Text = vendorInfo.Item(3)
            txtVendorAddress2.Text = vendorInfo.Item(4)
            txtVendorAddress3.Text = vendorInfo.Item(5) + ", " + vendorInfo.Item(6) + ", " + vendorInfo.Item(7)

            Using dbContext As New MyDatabaseContext(g_strConnectionString)

                ' The row is only read here, so change tracking is turned off for this context.
                dbContext.ObjectTrackingEnabled = False

                My1099EntriesID = g_My1099EntriesID

                ' If no row has this Id, First throws and control goes to the catch below. There,
                ' add mode suppresses the error message.
                objMain_1099 = dbContext.Main_1099.Where(Function(p) p.Id.Equals(My1099EntriesID)).First

                If objMain_1099 IsNot Nothing Then

                    cmbBoxNumber.Text = objMain_1099.BoxNumber

                    chkVoid.Checked = objMain_1099.Void
                    chkCorrected.Checked = objMain_1099.Corrected

                    txtField1.Text = objMain_1099.Field1
                    txtField2.Text = objMain_1099.Field2
                    txtField3.Text = objMain_1099.Field3
                    txtField4.Text = objMain_1099.Field4
                    txtField5.Text = objMain_1099.Field5 & ""

                    txtField6.Text = objMain_1099.Field6 & ""
                    txtField8.Text = objMain_1099.Field8 & ""
                    txtField9.Text = objMain_1099.Field9 & ""
                    txtField10.Text = objMain_1099.Field10 & ""
                    txtField11.Text = objMain_1099.Field11 & ""
                    txtField12.Text = objMain_1099.Field12 & ""
                    txtField13.Text = objMain_1099.Field13 & ""
                    txtField14.Text = objMain_1099.Field14 & ""

                    CheckBox1.Checked = IIf(objMain_1099.Field7 = "STATE" OrElse objMain_1099.Field7 = "X", True, False)

                End If

            End Using

            g_blnAddNewInformation = False

        Catch ex As Exception
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            cmbBoxNumber.SelectedIndex = 0
        End Try

    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab keystroke so that Enter moves focus to the next control in tab order.
    ''' </summary>
    Private Sub Form_1098_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Picks the printed-form background for the tax year. 2025–2026, 2022–2024, 2021 and 2020 each
    ''' have their own image, and only the two newer groups also show the year in TextBox1. Any
    ''' other year keeps the background set in the designer.
    ''' </summary>
    Private Sub Form_1098_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.VisualStyle = g_ProgramVisualStyle

        Select g_strYear

            Case 2025, 2026

                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098_25
                TextBox1.Visible = True
                TextBox1.Text = g_strYear

            Case 2024, 2023, 2022

                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098_22
                TextBox1.Visible = True
                TextBox1.Text = g_strYear

            Case 2021
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098_21

            Case 2020
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1098_20

        End Select


        ' The box list must be filled before RetrieveInfomation runs, because its catch sets
        ' SelectedIndex to 0, which fails on an empty list.
        Call Module_1099.Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)
        Call RetrieveInfomation()

    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' RetrieveInfomation clears this flag after loading an existing row, so a found record is
    ''' updated rather than inserted a second time.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation = True Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If
    End Sub

    ''' <summary>
    ''' Discards any typed character that is not a digit, a control key such as Backspace, or a
    ''' period. More than one period can still be typed, for example "1.2.3". The Leave handler then
    ''' cannot parse that text and clears it.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtField1.KeyPress, txtField2.KeyPress, _
    txtField4.KeyPress, txtField5.KeyPress, txtField6.KeyPress

        If (Char.IsNumber(e.KeyChar)) OrElse (Char.IsControl(e.KeyChar)) OrElse (e.KeyChar = ".") Then
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtField1.Leave, txtField2.Leave, txtField4.Leave, txtField5.Leave, txtField6.Leave
        Try
            ' Rounds to two places in the current culture, as the save reads it with ToDecimal. Text
            ' CDec cannot parse, including empty text, is cleared.
            Dim dblVal As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(dblVal, 2).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

End Class
