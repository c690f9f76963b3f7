
''' <summary>
''' Lets the user enter, edit and save one Main_1099 row for the vendor, year and form type held in
''' globals. On load, the year picks which controls show and the background image, the box list is
''' filled, and RetrieveInfomation fills the company and vendor headers and any saved row. That load
''' clears g_blnAddNewInformation when a row is found, so ActOk_Click updates that row; otherwise it
''' inserts a new one. Both save paths copy the controls into FieldN with the same offset (txtFieldN
''' goes to Field(N+1)) and derive FederalAmount, VendorBoxAmount and TotalAmount the same way.
''' </summary>
Friend Class Form_1099_MISC_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Builds a new row from the globals and the controls and inserts it. On success the form
    ''' closes; on any exception a message is shown and the form stays open, so the user can correct
    ''' the input and press OK again.
    ''' </summary>
    Private Sub AddNewInfo()

        Try

            ' A fresh context per save, so no tracked state carries over from the read in
            ' RetrieveInfomation.
            Dim _databaseContext As New MyDatabaseContext(g_strConnectionString)

            Dim newMyEntry As New Main_1099
            newMyEntry.VendorID = g_MyVendorID
            newMyEntry.Year = g_strYear
            newMyEntry.Type1099 = g_My1099Form
            ' If no box is selected, SelectedItem is Nothing and ToString throws, so the Catch
            ' shows the message and nothing is inserted.
            newMyEntry.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper & ""



            ' Void and Corrected are stored as 1 or 0 and read back into the check boxes by
            ' RetrieveInfomation.
            newMyEntry.Void = IIf(chkVoid.Checked = True, 1, 0)
            newMyEntry.Corrected = IIf(chkCorrected.Checked = True, 1, 0)


            ' Check boxes are kept as the text "Checked" or an empty string, and
            ' RetrieveInfomation tests for exactly "Checked".
            newMyEntry.Field1 = IIf(CheckBox1.Checked = True, "Checked", "")
            newMyEntry.Field2 = txtField1.Text
            newMyEntry.Field3 = txtField2.Text
            newMyEntry.Field4 = txtField3.Text
            newMyEntry.Field5 = txtField4.Text
            newMyEntry.Field6 = txtField5.Text
            newMyEntry.Field7 = txtField6.Text

            newMyEntry.Field8 = IIf(CheckBox2.Checked = True, "Checked", "")
            newMyEntry.Field9 = txtField8.Text
            newMyEntry.Field10 = txtField9.Text
            newMyEntry.Field11 = txtField10.Text
            ' Field12 is always blank, and txtField11 is never read.
            newMyEntry.Field12 = ""
            newMyEntry.Field13 = txtField12.Text
            newMyEntry.Field14 = txtField13.Text
            newMyEntry.Field15 = txtField14.Text

            newMyEntry.Field16 = txtField15_1.Text
            newMyEntry.Field17 = txtField16_1.Text
            newMyEntry.Field18 = txtField17_1.Text

            newMyEntry.Field19 = txtField15_2.Text
            newMyEntry.Field20 = txtField16_2.Text
            newMyEntry.Field21 = txtField17_2.Text

            newMyEntry.Field22 = IIf(CheckBox3.Checked = True, "Checked", "")

            ' Field23 is written only for year "2021"; for any other year it is left unset.
            If g_strYear = "2021" Then
                newMyEntry.Field23 = TextBox1.Text & ""
            End If

            newMyEntry.Payroll = False
            newMyEntry.FederalAmount = ToDecimal(txtField4.Text)
            ' GetBoxAmount reads the same combo box that set BoxNumber just above.
            newMyEntry.VendorBoxAmount = GetBoxAmount()
            ' Box 4 goes only to FederalAmount, and txtField12, txtField14 and the two state rows
            ' are left out of the total. With box 1 at 100.00, box 4 at 25.00 and box 13 at 50.00,
            ' the total is 150 and the federal amount is 25. ToDecimal treats an empty box as 0.
            newMyEntry.TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) _
                                   + ToDecimal(txtField3.Text) + ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text) _
                                   + ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField13.Text)
            newMyEntry.CreateDate = Now

            _databaseContext.Main_1099.InsertOnSubmit(newMyEntry)
            _databaseContext.SubmitChanges()

            Me.Close()
        Catch ex As Exception
            MsgBox("There is error to save your information:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Returns the amount typed for the selected box, for example "13B" returns txtField13. Any box
    ''' not listed, such as "4", returns 0. The match is made after ToUpper, so "13b" also matches.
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
            Case "13B"
                GetBoxAmount = ToDecimal(txtField13.Text)
        End Select
    End Function

    ''' <summary>
    ''' Loads the row whose Id is g_My1099EntriesID and overwrites its editable fields. VendorID,
    ''' Year, Type1099, Payroll and CreateDate keep their saved values.
    ''' </summary>
    Private Sub UpdateInfo()

        Try

            Dim tmpMyEntryId As Long

            ' Object tracking stays on here, unlike the read in RetrieveInfomation, because
            ' SubmitChanges can only write changes to entities the context tracks.
            Dim _databaseContext As New MyDatabaseContext(g_strConnectionString)

            tmpMyEntryId = g_My1099EntriesID
            Dim newMyEntry As Main_1099 = (_databaseContext.Main_1099 _
                                                     .Where(Function(p) p.Id.Equals(tmpMyEntryId))).FirstOrDefault

            ' If the row no longer exists, nothing is saved, but the form still closes below.
            If Not newMyEntry Is Nothing Then


                newMyEntry.BoxNumber = cmbBoxNumber.SelectedItem.ToString.ToUpper
                newMyEntry.Void = IIf(chkVoid.Checked = True, 1, 0)
                newMyEntry.Corrected = IIf(chkCorrected.Checked = True, 1, 0)

                newMyEntry.Field1 = IIf(CheckBox1.Checked = True, "Checked", "")
                newMyEntry.Field2 = txtField1.Text
                newMyEntry.Field3 = txtField2.Text
                newMyEntry.Field4 = txtField3.Text
                newMyEntry.Field5 = txtField4.Text
                newMyEntry.Field6 = txtField5.Text
                newMyEntry.Field7 = txtField6.Text

                newMyEntry.Field8 = IIf(CheckBox2.Checked = True, "Checked", "")
                newMyEntry.Field9 = txtField8.Text
                newMyEntry.Field10 = txtField9.Text
                newMyEntry.Field11 = txtField10.Text
                newMyEntry.Field12 = ""
                newMyEntry.Field13 = txtField12.Text
                newMyEntry.Field14 = txtField13.Text
                newMyEntry.Field15 = txtField14.Text

                newMyEntry.Field16 = txtField15_1.Text
                newMyEntry.Field17 = txtField16_1.Text
                newMyEntry.Field18 = txtField17_1.Text

                newMyEntry.Field19 = txtField15_2.Text
                newMyEntry.Field20 = txtField16_2.Text
                newMyEntry.Field21 = txtField17_2.Text

                newMyEntry.Field22 = IIf(CheckBox3.Checked = True, "Checked", "")

                If g_strYear = "2021" Then
                    newMyEntry.Field23 = TextBox1.Text & ""
                End If
                newMyEntry.FederalAmount = ToDecimal(txtField4.Text)
                newMyEntry.VendorBoxAmount = GetBoxAmount()
                newMyEntry.TotalAmount = ToDecimal(txtField1.Text) + ToDecimal(txtField2.Text) _
                                      + ToDecimal(txtField3.Text) + ToDecimal(txtField5.Text) + ToDecimal(txtField6.Text) + ToDecimal(txtField8.Text) _
                                      + ToDecimal(txtField9.Text) + ToDecimal(txtField10.Text) + ToDecimal(txtField13.Text)
                newMyEntry.ChangedDate = Now
                ' This clears only the local variable. The context still tracks the entity, so
                ' SubmitChanges below still writes the changes.
                newMyEntry = Nothing
                _databaseContext.SubmitChanges()
            End If

            Me.Close()
        Catch ex As Exception
            MsgBox("There is error to update your information:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Fills the read-only company and vendor headers, then loads the saved row, if any, into the
    ''' entry controls.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Try
            Dim tmpMyEntryId As Long
            Dim tmpItems As New Hashtable
            Dim tmpVendorItems As Hashtable


            ' The Hashtable is filled under integer keys 0 to 8 and read back by those keys. Key 2
            ' is not shown on this form.
            Call RetrieveCompanyInfomation(tmpItems)

            txtFederalID.Text = tmpItems(0)
            txtName.Text = tmpItems(1)
            txtAddress1.Text = tmpItems(3)
            txtAddress2.Text = tmpItems(4)
            ' City, state and zip style parts 5 to 7 are joined with single spaces into one line.
            txtAddress3.Text = tmpItems(5) & " " & tmpItems(6) & " " & tmpItems(7)
            txtPhone.Text = tmpItems(8)

            tmpVendorItems = New Hashtable
            Call RetrieveVendorInfomation(tmpVendorItems)

            txtVendorID.Text = tmpVendorItems(0)
            txtVendorName.Text = tmpVendorItems(1)
            txtVendorFederalID.Text = tmpVendorItems(2)
            txtVendorAddress1.Text = tmpVendorItems(3)
            txtVendorAddress2.Text = tmpVendorItems(4)
            txtVendorAddress3.Text = tmpVendorItems(5) + " " + tmpVendorItems(6) + " " + tmpVendorItems(7)

            Dim _databaseContext As New MyDatabaseContext(g_strConnectionString)

            ' This is a read only, so change tracking is switched off.
            _databaseContext.ObjectTrackingEnabled = False

            tmpMyEntryId = g_My1099EntriesID
            Dim dtMyEntry = (_databaseContext.Main_1099 _
                                 .Where(Function(p) p.Id.Equals(tmpMyEntryId))).FirstOrDefault

            If Not dtMyEntry Is Nothing Then


                With dtMyEntry

                    ' The box is set through Text, not SelectedIndex, so the saved value shows
                    ' even if it is not in the list.
                    cmbBoxNumber.Text = dtMyEntry.BoxNumber
                    chkVoid.Checked = .Void
                    chkCorrected.Checked = .Corrected

                    CheckBox1.Checked = IIf(dtMyEntry.Field1 = "Checked", True, False)
                    txtField1.Text = .Field2
                    txtField2.Text = .Field3
                    txtField3.Text = .Field4
                    txtField4.Text = .Field5
                    txtField5.Text = .Field6
                    txtField6.Text = .Field7

                    CheckBox2.Checked = IIf(dtMyEntry.Field8 = "Checked", True, False)
                    txtField8.Text = .Field9
                    txtField9.Text = .Field10
                    txtField10.Text = .Field11

                    txtField12.Text = .Field13
                    txtField13.Text = .Field14
                    txtField14.Text = .Field15

                    txtField15_1.Text = .Field16
                    txtField16_1.Text = .Field17
                    txtField17_1.Text = .Field18

                    txtField15_2.Text = .Field19
                    txtField16_2.Text = .Field20
                    txtField17_2.Text = .Field21

                    CheckBox3.Checked = IIf(dtMyEntry.Field22 = "Checked", True, False)

                    ' The row's own year decides whether Field23 is restored, which matches the
                    ' year check used when saving.
                    If 2021 = dtMyEntry.Year Then
                        TextBox1.Text = .Field23
                    End If


                End With

                ' Reached only when a row loaded. ActOk_Click uses this flag to choose between
                ' insert and update.
                g_blnAddNewInformation = False
            End If

        Catch ex As Exception
            ' The combo box already holds the items loaded in Form_1099_MISC_20_Load, so index 0
            ' exists here.
            cmbBoxNumber.SelectedIndex = 0
            ' When an existing row failed to load, OK is disabled so the half-filled form cannot
            ' overwrite that row. In add mode the error is ignored and the user can still enter
            ' data.
            If g_blnAddNewInformation = False Then
                MsgBox("1099 Information could not be loaded." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                ActOk.Enabled = False
            End If
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub Form_1099_MISC_20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        ' g_strYear is a string compared with integer cases, so Visual Basic converts between
        ' them. A year with no case keeps the designer's background and control visibility.
        Select Case g_strYear
            Case 2022

                TextBox1.Visible = True
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099msc_22
                TextBox2.Visible = True
                ' Mid from position 3 takes the last two digits, so "2022" shows "22".
                TextBox2.Text = Mid(g_strYear, 3)
            Case 2021

                TextBox1.Visible = True
                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099msc_21
            Case 2020

                Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.f1099msc_20

        End Select

        ' The box list must be filled before RetrieveInfomation, because its error path selects
        ' index 0.
        Call Get1099BoxNumberList(cmbBoxNumber, g_My1099Form)

        Call RetrieveInfomation()

    End Sub

    ''' <summary>
    ''' The flag is set before the form opens and is cleared by RetrieveInfomation once an existing
    ''' row is loaded.
    ''' </summary>
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If g_blnAddNewInformation Then
            Call AddNewInfo()
        Else
            Call UpdateInfo()
        End If

    End Sub

    ''' <summary>
    ''' Filters typing in the amount boxes to digits, control keys such as Backspace, and the
    ''' period. It does not stop a second period or pasted text; the Leave handler deals with those.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtField8.KeyPress, txtField6.KeyPress, txtField5.KeyPress, txtField4.KeyPress, txtField3.KeyPress, txtField2.KeyPress, txtField14.KeyPress, txtField13.KeyPress, txtField12.KeyPress, txtField10.KeyPress, txtField1.KeyPress, txtField9.KeyPress, txtField17_2.KeyPress, txtField17_1.KeyPress, txtField15_2.KeyPress, txtField15_1.KeyPress
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ".") Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Normalises an amount box to two decimals when focus leaves it, for example "5" becomes
    ''' "5.00".
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtField8.Leave, txtField6.Leave, txtField5.Leave, txtField4.Leave, txtField3.Leave, txtField2.Leave, txtField14.Leave, txtField13.Leave, txtField12.Leave, txtField10.Leave, txtField1.Leave, txtField9.Leave, txtField17_2.Leave, txtField17_1.Leave, txtField15_2.Leave, txtField15_1.Leave
        Try
            ' sender is Object, so the Text read and the String to Decimal conversion are
            ' late-bound. They use the current culture, and they throw on "" or "1.2.3".
            Dim tmpVal As Decimal = sender.Text
            ' Decimal.Round uses banker's rounding: 12.345 becomes 12.34 and 12.355 becomes 12.36.
            sender.Text = Decimal.Round(tmpVal, 2).ToString("F2")
        Catch ex As Exception
            ' Any text that cannot be converted is cleared, and ToDecimal later counts that empty
            ' box as 0.
            sender.Text = ""
        End Try
    End Sub

    Private Sub Form_1099_MISC_20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into Tab, so the user moves through the fields in tab order.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
