' Saves the edits made on this payroll employee form back to the database when the form is
' confirmed. UpdateEmployee loads the employee row whose Id matches Utility.g_strEmployeeID and
' copies every control's value onto it. It encrypts the SSN and packs the tax check boxes into one
' flag value. It submits the changes only if the copying raised no exception, then refreshes the
' dependent tables and closes the form. ActOk_Click picks between this update path and
' AddNewEmployee.
Imports System.Data.Linq.SqlClient
Imports C1.Win.C1FlexGrid

Partial Class PR_Employee
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub UpdateEmployee()
        ' Never assigned, so it stays Nothing; assigning it to the optional ID fields below clears
        ' them in the database.
        Dim _iID As Long?
        Dim strEmployeeID As String = Utility.g_strEmployeeID
        Dim dbContext As MyDatabaseContext = New MyDatabaseContext(Utility.g_strConnectionString)
        ' Set True only when all copying succeeds; it gates SubmitChanges and the follow-up
        ' updates in the Finally block.
        Dim bDBWorkOK As Boolean = False
        Try
            Dim oSM As New WELSANOR.MainSecurityManager()
            Dim strPRInfo As String = String.Empty

            ' First throws when no row matches, which lands in the Catch, so nothing is submitted
            ' and the form stays open.
            Dim q = (From p In dbContext.PR_EmployeeInfo Where p.Id.Equals(strEmployeeID)).First()
            If q IsNot Nothing Then
                Dim empInfo As PR_EmployeeInfo = q
                ' Concatenating "" turns a Nothing Text into an empty string, so the column never
                ' receives Nothing from these text boxes.
                empInfo.EmpID = TextBox1.Text & ""
                empInfo.EmpType = ComboBox2.SelectedIndex
                empInfo.FName = TextBox2.Text & ""
                empInfo.MInitial = TextBox3.Text & ""
                empInfo.LName = TextBox4.Text & ""
                ' Only employee type index 3 writes BoxFor1099, defaulting to "NONE" when no box
                ' is picked; other types keep whatever value is already stored.
                Select Case empInfo.EmpType
                    Case 3
                        If IsNothing(cmbBoxNumber.SelectedItem) Then
                            empInfo.BoxFor1099 = "NONE"
                        Else
                            empInfo.BoxFor1099 = cmbBoxNumber.SelectedItem.ToString.ToUpper()
                        End If
                End Select
                empInfo.Main_AddressInfo.Address1 = TextBox5.Text & ""
                empInfo.Main_AddressInfo.Address2 = TextBox6.Text & ""
                empInfo.Main_AddressInfo.City = TextBox7.Text & ""
                empInfo.Main_AddressInfo.State = ComboBox1.Text
                empInfo.Main_AddressInfo.Zip = MaskedTextBox2.Text & ""
                empInfo.Main_AddressInfo.Phone = MaskedTextBox3.Text & ""
                empInfo.Main_AddressInfo.Email = TextBox9.Text & ""
                ' The SSN is stored only in encrypted form, with g_MSGText as the second argument
                ' to StringEncrypt.
                empInfo.SSN = oSM.StringEncrypt(MaskedTextBox1.Text & "", g_MSGText)
                empInfo.PayPeriod = ComboBox3.SelectedIndex
                empInfo.DeptID = ComboBox15.SelectedValue
                empInfo.FederalMaritalStatus = ComboBox16.SelectedIndex
                empInfo.StateMaritalStatus = ComboBox4.SelectedIndex
                ' Val reads leading digits and yields 0 for non-numeric text, so "12abc" stores 12
                ' and "" stores 0.
                empInfo.FedExempt = Val(TextBox20.Text & "")
                empInfo.StateExempt = Val(TextBox21.Text & "")
                empInfo.BoxW4Step2 = CheckBox30.Checked
                empInfo.SpecialEmpType = CheckBox22.Checked
                empInfo.EIC = CheckBox1.Checked
                empInfo.FWT = CheckBox2.Checked
                empInfo.FICA = CheckBox3.Checked
                empInfo.MED = CheckBox4.Checked
                empInfo.XFWT = CheckBox5.Checked
                empInfo.XSWT = CheckBox6.Checked
                empInfo.FUTA = CheckBox7.Checked
                empInfo.SWT = CheckBox8.Checked
                empInfo.SDI = CheckBox9.Checked
                empInfo.SUI = CheckBox10.Checked
                empInfo.Local = CheckBox11.Checked
                empInfo.OLocal = CheckBox12.Checked
                empInfo.WC = CheckBox13.Checked
                empInfo.XLocal = CheckBox14.Checked
                empInfo.XOLocal = CheckBox15.Checked
                empInfo.FML = CheckBox31.Checked
                empInfo.StateCode = ComboBox9.Text
                empInfo.StateOtherCode = ComboBox10.Text
                empInfo.SUICode = ComboBox11.Text
                ' The first cell of the local-tax grid is used only when Local is checked and the
                ' cell holds non-blank text; otherwise LocalID is cleared.
                If CheckBox11.Checked AndAlso Not IsNothing(C1FlexGrid7(0, 0)) AndAlso C1FlexGrid7(0, 0).ToString.Trim.Length > 0 Then
                    empInfo.LocalID = C1FlexGrid7(0, 0)
                Else
                    empInfo.LocalID = _iID
                End If
                If CheckBox12.Checked AndAlso Not IsNothing(C1FlexGrid8(0, 0)) AndAlso C1FlexGrid8(0, 0).ToString.Trim.Length > 0 Then
                    empInfo.OLocalID = C1FlexGrid8(0, 0)
                Else
                    empInfo.OLocalID = _iID
                End If
                empInfo.FWTValue = Val(TextBox11.Text & "")
                empInfo.FWTType = ComboBox5.SelectedIndex
                empInfo.FWTFixedAmount = ComboBox6.SelectedIndex
                empInfo.SWTValue = Val(TextBox12.Text & "")
                empInfo.SWTType = ComboBox8.SelectedIndex
                empInfo.SWTFixedAmount = ComboBox7.SelectedIndex
                empInfo.WCRate = Val(TextBox13.Text & "")

                ' AddCode1 and AddCode2 hold different data per state. AddCode2 is written only
                ' for Alabama and the Else branch, so the other listed states keep its earlier
                ' value.
                Select Case ComboBox9.Text
                    Case LC_STATE_ALABAMA
                        empInfo.AddCode1 = TextBox10.Text & ""
                        empInfo.AddCode2 = TextBox16.Text & ""
                    Case LC_STATE_COLORADO, LC_STATE_GEORGIA, LC_STATE_INDIANA, LC_STATE_NEW_HAMPSHIRE
                        empInfo.AddCode1 = IIf(TextBox10.Text.Length = 0, "", TextBox10.Text).ToString
                    Case LC_STATE_ARKANSAS
                        ' IIf evaluates both branches, but the selected item's text is used only
                        ' when an item is selected; otherwise the named default is stored.
                        empInfo.AddCode1 = IIf(IsNothing(ComboBox17.SelectedItem), "SUTA Rate", ComboBox17.SelectedItem.ToString.ToUpper)
                    Case LC_STATE_ILLINOIS
                        empInfo.AddCode1 = IIf(IsNothing(ComboBox17.SelectedItem), "NORMAL", ComboBox17.SelectedItem.ToString.ToUpper)
                    Case LC_STATE_KEN_TUCKY
                        empInfo.AddCode1 = IIf(IsNothing(ComboBox17.SelectedItem), "NEW", ComboBox17.SelectedItem.ToString.ToUpper)
                    Case Else
                        empInfo.AddCode1 = ""
                        empInfo.AddCode2 = ""
                End Select
                ' This second Select runs after the first, so for these two other-state codes it
                ' overwrites whatever AddCode1 the primary state set.
                Select Case ComboBox10.Text
                    Case LC_STATE_COLORADO_DISABILITY
                        empInfo.AddCode1 = IIf(IsNothing(ComboBox12.SelectedItem), "", ComboBox12.Text.ToUpper)
                    Case LC_STATE_COLORADO_C1
                        ' Stores the check box as 1 or 0 in AddCode1.
                        empInfo.AddCode1 = IIf(CheckBox27.Checked, 1, 0)
                End Select
                ' A date editor whose value prints as empty stores Nothing, which clears the date
                ' rather than keeping the old one.
                empInfo.DateHired = IIf(c1DateEdit1.Value.ToString.Length = 0, Nothing, c1DateEdit1.Value)
                empInfo.DateOfTermination = IIf(C1DateEdit2.Value.ToString.Length = 0, Nothing, C1DateEdit2.Value)
                empInfo.DateOfLastRaise = IIf(C1DateEdit3.Value.ToString.Length = 0, Nothing, C1DateEdit3.Value)
                empInfo.DateOfBirth = IIf(C1DateEdit4.Value.ToString.Length = 0, Nothing, C1DateEdit4.Value)
                empInfo.Class = ComboBox14.SelectedIndex
                ' A zero or empty cell clears AlternateAccount; any other value is stored as the
                ' account.
                If Not IsNothing(C1FlexGrid3(0, 1)) AndAlso C1FlexGrid3(0, 1) <> 0 Then
                    empInfo.AlternateAccount = C1FlexGrid3(0, 1)
                Else
                    empInfo.AlternateAccount = _iID
                End If
                empInfo.W2_1 = CheckBox16.Checked
                empInfo.W2_2 = CheckBox17.Checked
                empInfo.W2_3 = CheckBox18.Checked
                empInfo.Field14b_1Code = C1FlexGrid9(0, 0) & ""
                empInfo.Field14b_2Code = C1FlexGrid10(0, 0) & ""
                empInfo.ExemptTipCredit = CheckBox19.Checked
                empInfo.Male = RadioButton1.Checked
                empInfo.Memo = TextBox15.Text & ""
                empInfo.UpdateVacationAndSick = CheckBox29.Checked
                ' Unlike the dates above, an empty accrual start date leaves the stored date
                ' unchanged instead of clearing it.
                If C1DateEdit5.Value.ToString.Length <> 0 Then
                    empInfo.VacationStartAccrualDate = C1DateEdit5.Value
                End If
                empInfo.VacationAccrueType = ComboBox19.SelectedIndex
                If C1DateEdit6.Value.ToString.Length <> 0 Then
                    empInfo.SickStartAccrualDate = C1DateEdit6.Value
                End If
                empInfo.SickAccrueType = ComboBox18.SelectedIndex
                empInfo.DirectDeposit = CheckBox21.Checked

                'Create employee information
                strPRInfo = IIf(CheckBox2.Checked, 1, 0)
                ' Each step appends one digit, so the final string has 16 characters in this fixed
                ' order: FWT, FICA, FUTA, MED, SWT, SDI, SUI, Local, OLocal, WC, EIC, XFWT, XSWT,
                ' XLocal, XOLocal, SpecialEmpType. Reordering these lines changes the stored
                ' flags.
                strPRInfo = IIf(CheckBox3.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox7.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox4.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox8.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox9.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox10.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox11.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox12.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox13.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox1.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox5.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox6.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox14.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox15.Checked, strPRInfo & 1, strPRInfo & 0)
                strPRInfo = IIf(CheckBox22.Checked, strPRInfo & 1, strPRInfo & 0)
                ' For example, with only FWT and SUI checked the string is "1000001000000000"
                ' before BinaryToDecimal converts it.
                empInfo.EmployeeFlagInfo = BinaryToDecimal(strPRInfo)
                empInfo.ChangedDate = Now
            End If
            bDBWorkOK = True
        Catch ex As Exception
            ' Any failure while copying leaves bDBWorkOK False, so the entity changes are never
            ' submitted.
            MsgBox("Error adding employee information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If bDBWorkOK Then
                Try
                    ' Submitting in Finally keeps saving apart from copying. A failure here resets
                    ' bDBWorkOK, which skips the dependent updates and keeps the form open.
                    dbContext.SubmitChanges()
                Catch ex As Exception
                    bDBWorkOK = False
                    MsgBox("Error adding employee information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
                End Try
            End If
            If bDBWorkOK Then
                ' The numeric ID is updated only when the employee ID text is a nonzero whole number.
                If IsNumeric(TextBox1.Text) Then
                    Dim tagValue As Integer
                    If Integer.TryParse(TextBox1.Text, tagValue) AndAlso tagValue <> 0 Then
                        UpdateIDInt(strEmployeeID, tagValue)
                    End If
                End If
                ' The dependent tables are refreshed only after the main row is saved, all using
                ' the same employee ID; the form closes only after every one of these calls
                ' returns.
                UpdateEmployeeVacationAndSickInfo(strEmployeeID)
                UpdateEmployeePayTypeInfo(strEmployeeID, True)
                UpdateEmployeePreTaxDeductionInfo(strEmployeeID, True)
                UpdateEmployeeMiscDeductionInfo(strEmployeeID, True)
                UpdateDirectDepositTable(strEmployeeID)
                Me.Close()
            End If
        End Try
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' A Nothing employee ID means the form was opened for a new employee; any other value
        ' updates the existing row.
        If IsNothing(Utility.g_strEmployeeID) Then
            AddNewEmployee()
        Else
            UpdateEmployee()
        End If
    End Sub
End Class
