
''' <summary>
''' Lets a user pick a vendor and a 1099 form, shows the stored box and amount for the current year,
''' and saves one box amount for that vendor and form. Choosing a vendor sets the shared
''' g_MyVendorID and prefills the vendor's default form and box. Choosing a form reloads the box
''' list and then calls RetrieveInfomation. RetrieveInfomation and ActOk_Click share blnFlag: when a
''' stored row was found or a save already happened, OK first calls DeleteInfo, so the new entry
''' replaces the old rows rather than sitting beside them. The amount box is filtered key by key and
''' normalized to two decimals when focus leaves it.
''' </summary>
Friend Class Form_QuickEntry1099

    ''' <summary>
    ''' True when no stored row was loaded or saved for the current vendor, form and year. Update deletes the
    ''' old rows only when this is False.
    ''' </summary>
    Private blnFlag As Boolean = True
    ''' <summary>
    ''' Marks every non-payroll Main_1099 row that matches the vendor, year and selected form for
    ''' deletion, then submits them in one batch. An exception at any point is caught and dropped,
    ''' so ActOk_Click goes on to add the entry either way.
    ''' </summary>
    Private Sub DeleteInfo()
        Try
            Dim objDB As New MyDatabaseContext(g_strConnectionString)
            Dim objData = (From p In objDB.Main_1099 Where Not p.Payroll _
                        And p.VendorID.Equals(g_MyVendorID) And p.Year.Equals(g_strYear) _
                        And (p.Type1099 = cmb1099Form.SelectedItem.ToString) Select p)
            For Each c As Main_1099 In objData
                objDB.Main_1099.DeleteOnSubmit(c)
            Next
            objDB.SubmitChanges()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub GetBoxNumberForForm() Handles cmb1099Form.SelectedIndexChanged
        ' The box list is refilled for the new form before stored values are read, so
        ' RetrieveInfomation sets a box from the current list.
        Get1099BoxNumberList(cmbBoxNumber, cmb1099Form.SelectedItem.ToString)

        RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' First() throws when no row matches, so the catch is the not-found path. There blnFlag stays
    ''' True from the reset below and the first box number is selected; only a successful read sets
    ''' blnFlag to False.
    ''' </summary>
    Private Sub RetrieveInfomation()
        txtAmount.Text = String.Empty
        blnFlag = True
        Try
            Dim objDB As New MyDatabaseContext(g_strConnectionString)
            objDB.ObjectTrackingEnabled = False
            Dim objMyData = (From c In objDB.Main_1099 Where c.VendorID = CType(g_MyVendorID, Double) _
                And c.Year = g_strYear And (c.Type1099 = cmb1099Form.SelectedItem.ToString)).First()


            If objMyData IsNot Nothing Then
                With objMyData
                    cmbBoxNumber.Text = .BoxNumber
                    ' The amount comes from Get1099BoxValue for the row's Id and box, not from a
                    ' column of the row itself.
                    txtAmount.Text = Get1099BoxValue(.Id, .BoxNumber).ToString
                End With
                objMyData = Nothing
            End If
            blnFlag = False
        Catch ex As Exception
            cmbBoxNumber.SelectedIndex = 0
        End Try
    End Sub
    Private Sub Form_QuickEntry1099_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetVendorsList(C1Combo1)

        Get1099FormList(cmb1099Form)

    End Sub

    Private Sub C1Combo1_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Combo1.Close
        ' Closing the drop-down sends a Tab keystroke to move focus on, which also raises Leave to
        ' resolve the chosen vendor.
        System.Windows.Forms.SendKeys.Send("{TAB}")
    End Sub
    Private Sub C1Combo1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1Combo1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If C1Combo1.Text.Length = 0 Then
                    System.Windows.Forms.SendKeys.Send("{Down}")
                End If
        End Select
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If ValidateEntries() = True Then

            If blnFlag = False Then
                DeleteInfo()
            End If
            ' ToDecimal reads the amount in the current culture, as Leave formats it.
            AddQuickEntry1099(g_MyVendorID, cmb1099Form.SelectedItem.ToString, cmbBoxNumber.SelectedItem.ToString.ToUpper, ToDecimal(txtAmount.Text))
            ' Marks the selection as stored, so a second OK without reselecting deletes this
            ' just-added entry before adding the next one.
            blnFlag = False
            txtAmount.Text = String.Empty

        End If
    End Sub
    Private Function ValidateEntries() As Boolean
        ' Checks run in the order vendor, form, box, amount; the first empty one shows its message
        ' and stops the save.
        If IsNothing(g_MyVendorID) Then
            AMEMessageBoxShow(1, "You must choose a Vendor Name.")
            Return False
        End If


        If String.IsNullOrEmpty(cmb1099Form.Text) Then
            AMEMessageBoxShow(2, "You must choose a 1099 Form to proceed.")
            Return False
        End If


        If String.IsNullOrEmpty(cmbBoxNumber.Text) Then
            AMEMessageBoxShow(4, "You must select a Box Number to proceed.")
            Return False
        End If

        If String.IsNullOrEmpty(txtAmount.Text) Then
            AMEMessageBoxShow(5, "You must enter an Amount to proceed.")
            Return False
        End If

        Return True
    End Function

    Private Sub cmbYear_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If Len(cmbVendor.Text) <> 0 And (Len(cmb1099Form.Text) <> 0) Then
            RetrieveInfomation()
        End If
    End Sub


    Private Sub cmbVendor_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVendor.SelectedValueChanged
        If Len(cmbVendor.Text) <> 0 And (Len(cmb1099Form.Text) <> 0) Then
            RetrieveInfomation()
        End If
    End Sub

    Private Sub Form_QuickEntry1099_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub


    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress
        ' Only digits, control keys such as Backspace, and '.' are let through. Pasted text does
        ' not raise KeyPress, so the Leave handler below is what turns it into a number or clears
        ' it.
        If (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ".") = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmount.Leave
        Try
            ' CType parses in the current culture and Decimal.Round uses banker's rounding, so
            ' "12.345" becomes 12.34 and "12.355" becomes 12.36. Text that does not parse, such as
            ' "1.2.3", empties the box.
            Dim decValue As Decimal = CType(sender.Text, Decimal)
            sender.Text = Decimal.Round(decValue, 2).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        End Try
    End Sub

    Private Sub C1Combo1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Combo1.Leave
        ' No list item is chosen when the typed text matched no vendor, so the text and the shared
        ' vendor id that ValidateEntries checks are both cleared.
        If C1Combo1.SelectedIndex < 0 Then
            sender.Text = "" 'BUT WE MUST STOP THE USER NOT TO PUT DATA HERE
            g_MyVendorID = Nothing
            Exit Sub
        End If
        'SELECTED THE RIGHT ONE DO ON.
        Try
            Dim objDB As New MyDatabaseContext(g_strConnectionString)
            objDB.ObjectTrackingEnabled = False
            Dim thisVendorID As String = CStr(C1Combo1.SelectedValue).ToString
            Dim objMyData = (From c In objDB.Main_Vendors Where c.VendorID.Equals(thisVendorID)).First()

            If (objMyData IsNot Nothing) Then
                ' The shared id becomes the vendor row's Id, not the VendorID code looked up
                ' above. The & "" turns a missing default form or box into empty text.
                g_MyVendorID = objMyData.Id
                cmb1099Form.Text = objMyData.Type1099 & ""
                cmbBoxNumber.Text = objMyData.BoxNumber1099 & ""
            End If

        Catch ex As Exception
            sender.Text = "" 'BUT WE MUST STOP THE USER NOT TO PUT DATA HERE
            g_MyVendorID = Nothing
        End Try

    End Sub
End Class
