' Fills the employee form from one stored employee record, located by the numeric value of
' g_strEmployeeID. It runs from PR_Employee_Load only after every combo list, grid editor and
' DataMap has been filled, because many selections below are indexes into those lists. It only
' reads data, using one MyDatabaseContext for the whole call. Stored indexes are clamped to the
' list lengths, and the three default-line grids are cut back to their fixed rows before
' refilling. Secret columns pass through MainSecurityManager.StringDecrypt.
Partial Class PR_Employee

    ' Shows the employee chosen (g_strEmployeeID) in the boxes and grids AddNewEmployee and
    ' UpdateEmployee save from: the address, the social security and bank numbers decrypted as they
    ' were encrypted there, the default pay, pre-tax and misc. deduction lines, the vacation and
    ' sick figures and the direct deposit accounts.
    Private Sub RetrieveEmployeeInfomation()
        ' Load calls this for any non-Nothing ID, so an empty or non-numeric ID ends up here and
        ' returns at once. The form then keeps the defaults Load set.
        If String.IsNullOrEmpty(g_strEmployeeID) OrElse Not IsNumeric(g_strEmployeeID) Then Exit Sub
        Dim lngID As Long = CLng(g_strEmployeeID)
        Dim msm As New WELSANOR.MainSecurityManager()
        Using db As New MyDatabaseContext(g_strConnectionString)
            Dim emp = (From e In db.PR_EmployeeInfo Where e.Id = lngID).FirstOrDefault
            ' An ID with no matching row also leaves the form as Load left it.
            If emp Is Nothing Then Exit Sub
            ' Appending "" turns a Nothing column into an empty string, so the box is blanked
            ' rather than the assignment failing.
            TextBox1.Text = emp.EmpID & ""
            ' A stored index past the list end falls to the last item. For example, 7 with 4 items
            ' selects index 3, and a missing value selects index 0.
            ComboBox2.SelectedIndex = Math.Min(ComboBox2.Items.Count - 1, emp.EmpType.GetValueOrDefault)
            If emp.BoxFor1099 IsNot Nothing Then cmbBoxNumber.SelectedItem = emp.BoxFor1099
            TextBox2.Text = emp.FName & ""
            TextBox3.Text = emp.MInitial & ""
            TextBox4.Text = emp.LName & ""
            If emp.Main_AddressInfo IsNot Nothing Then
                TextBox5.Text = emp.Main_AddressInfo.Address1 & ""
                TextBox6.Text = emp.Main_AddressInfo.Address2 & ""
                TextBox7.Text = emp.Main_AddressInfo.City & ""
                ComboBox1.SelectedItem = emp.Main_AddressInfo.State
                MaskedTextBox2.Text = emp.Main_AddressInfo.Zip & ""
                MaskedTextBox3.Text = emp.Main_AddressInfo.Phone & ""
                TextBox9.Text = emp.Main_AddressInfo.Email & ""
            End If
            MaskedTextBox1.Text = msm.StringDecrypt(emp.SSN & "", g_MSGText)
            ComboBox3.SelectedIndex = Math.Min(ComboBox3.Items.Count - 1, emp.PayPeriod.GetValueOrDefault)
            ' With no stored department, ComboBox15 keeps the selection Load gave it.
            If emp.DeptID.HasValue Then ComboBox15.SelectedValue = emp.DeptID.Value
            ComboBox16.SelectedIndex = Math.Min(ComboBox16.Items.Count - 1, emp.FederalMaritalStatus.GetValueOrDefault)
            ComboBox4.SelectedIndex = Math.Min(ComboBox4.Items.Count - 1, emp.StateMaritalStatus.GetValueOrDefault)
            TextBox20.Text = emp.FedExempt & ""
            TextBox21.Text = emp.StateExempt & ""
            CheckBox30.Checked = emp.BoxW4Step2.GetValueOrDefault
            CheckBox22.Checked = emp.SpecialEmpType.GetValueOrDefault
            CheckBox1.Checked = emp.EIC.GetValueOrDefault
            CheckBox2.Checked = emp.FWT.GetValueOrDefault
            CheckBox3.Checked = emp.FICA.GetValueOrDefault
            CheckBox4.Checked = emp.MED.GetValueOrDefault
            CheckBox5.Checked = emp.XFWT.GetValueOrDefault
            CheckBox6.Checked = emp.XSWT.GetValueOrDefault
            CheckBox7.Checked = emp.FUTA.GetValueOrDefault
            CheckBox8.Checked = emp.SWT.GetValueOrDefault
            CheckBox9.Checked = emp.SDI.GetValueOrDefault
            CheckBox10.Checked = emp.SUI.GetValueOrDefault
            CheckBox11.Checked = emp.Local.GetValueOrDefault
            CheckBox12.Checked = emp.OLocal.GetValueOrDefault
            CheckBox13.Checked = emp.WC.GetValueOrDefault
            CheckBox14.Checked = emp.XLocal.GetValueOrDefault
            CheckBox15.Checked = emp.XOLocal.GetValueOrDefault
            CheckBox31.Checked = emp.FML.GetValueOrDefault
            ' These codes are set through Text, not SelectedIndex, because UpdateEmployee saves
            ' the combo Text.
            ComboBox9.Text = emp.StateCode & ""
            ComboBox10.Text = emp.StateOtherCode & ""
            ComboBox11.Text = emp.SUICode & ""
            ' Row 0 of these one-cell grids is the same cell that UpdateEmployee reads back, and a
            ' missing ID leaves the cell untouched.
            If emp.LocalID.HasValue Then C1FlexGrid7(0, 0) = emp.LocalID
            If emp.OLocalID.HasValue Then C1FlexGrid8(0, 0) = emp.OLocalID
            If emp.AlternateAccount.HasValue Then C1FlexGrid3(0, 1) = emp.AlternateAccount
            C1FlexGrid9(0, 0) = emp.Field14b_1Code
            C1FlexGrid10(0, 0) = emp.Field14b_2Code
            TextBox11.Text = emp.FWTValue & ""
            ComboBox5.SelectedIndex = Math.Min(ComboBox5.Items.Count - 1, emp.FWTType.GetValueOrDefault)
            ComboBox6.SelectedIndex = Math.Min(ComboBox6.Items.Count - 1, emp.FWTFixedAmount.GetValueOrDefault)
            TextBox12.Text = emp.SWTValue & ""
            ComboBox8.SelectedIndex = Math.Min(ComboBox8.Items.Count - 1, emp.SWTType.GetValueOrDefault)
            ComboBox7.SelectedIndex = Math.Min(ComboBox7.Items.Count - 1, emp.SWTFixedAmount.GetValueOrDefault)
            TextBox13.Text = emp.WCRate & ""
            TextBox10.Text = emp.AddCode1 & ""
            TextBox16.Text = emp.AddCode2 & ""
            ' Contains uses an exact match. A stored code that differs from every list entry, even
            ' only in case, leaves ComboBox17 unchanged.
            If ComboBox17.Items.Contains(emp.AddCode1) Then ComboBox17.SelectedItem = emp.AddCode1
            ComboBox14.SelectedIndex = Math.Min(ComboBox14.Items.Count - 1, emp.Class.GetValueOrDefault)
            If emp.DateHired.HasValue Then c1DateEdit1.Value = emp.DateHired.Value
            If emp.DateOfTermination.HasValue Then C1DateEdit2.Value = emp.DateOfTermination.Value
            If emp.DateOfLastRaise.HasValue Then C1DateEdit3.Value = emp.DateOfLastRaise.Value
            If emp.DateOfBirth.HasValue Then C1DateEdit4.Value = emp.DateOfBirth.Value
            CheckBox16.Checked = emp.W2_1.GetValueOrDefault
            CheckBox17.Checked = emp.W2_2.GetValueOrDefault
            CheckBox18.Checked = emp.W2_3.GetValueOrDefault
            CheckBox19.Checked = emp.ExemptTipCredit.GetValueOrDefault
            RadioButton1.Checked = emp.Male.GetValueOrDefault
            ' Both buttons are set from one value, so a missing Male shows as RadioButton2
            ' checked.
            RadioButton2.Checked = Not emp.Male.GetValueOrDefault
            TextBox15.Text = emp.Memo & ""
            CheckBox29.Checked = emp.UpdateVacationAndSick.GetValueOrDefault
            If emp.VacationStartAccrualDate.HasValue Then C1DateEdit5.Value = emp.VacationStartAccrualDate.Value
            ComboBox19.SelectedIndex = Math.Min(ComboBox19.Items.Count - 1, emp.VacationAccrueType.GetValueOrDefault)
            If emp.SickStartAccrualDate.HasValue Then C1DateEdit6.Value = emp.SickStartAccrualDate.Value
            ComboBox18.SelectedIndex = Math.Min(ComboBox18.Items.Count - 1, emp.SickAccrueType.GetValueOrDefault)
            CheckBox21.Checked = emp.DirectDeposit.GetValueOrDefault

            ' The default lines, each in the grid columns its Update*Info reads back.
            C1FlexGrid4.Rows.Count = C1FlexGrid4.Rows.Fixed
            For Each pay In emp.PR_EmployeePayDefault.OrderBy(Function(p) p.Id)
                ' The count is read before Add, so r is the index of the new row. With one fixed
                ' row, the first line lands in row 1.
                Dim r As Integer = C1FlexGrid4.Rows.Count
                C1FlexGrid4.Rows.Add()
                C1FlexGrid4(r, 1) = CStr(pay.PayID)
                ' PayMethod goes through Val and is clamped like the combo indexes. For example,
                ' "2" with three methods shows listPayMethod(2), and an empty value shows the
                ' first entry.
                C1FlexGrid4(r, 2) = listPayMethod(Math.Min(listPayMethod.Count - 1, CInt(Val(pay.PayMethod))))
                C1FlexGrid4(r, 3) = pay.Rate
                ' Zero or missing hours leave the hours cell blank.
                If pay.RegHours.GetValueOrDefault <> 0 Then C1FlexGrid4(r, 4) = ConvertMinutesToRateHours(pay.RegHours.Value)
                C1FlexGrid4(r, 5) = CStr(pay.DeptID)
            Next
            C1FlexGrid1.Rows.Count = C1FlexGrid1.Rows.Fixed
            For Each preTax In emp.PR_EmployeePreTaxDefault.OrderBy(Function(p) p.Id)
                Dim r As Integer = C1FlexGrid1.Rows.Count
                C1FlexGrid1.Rows.Add()
                C1FlexGrid1(r, 1) = CStr(preTax.PreTaxID)
                C1FlexGrid1(r, 2) = preTax.Amount
                ' PreTaxType is one-based here: 1 shows listPreTaxTypeCalculation(0), and 0 or a
                ' missing value leaves column 3 empty.
                If preTax.PreTaxType.GetValueOrDefault > 0 Then C1FlexGrid1(r, 3) = listPreTaxTypeCalculation(preTax.PreTaxType.Value - 1)
            Next
            C1FlexGrid2.Rows.Count = C1FlexGrid2.Rows.Fixed
            For Each misc In emp.PR_EmployeeMiscDefault.OrderBy(Function(p) p.Id)
                Dim r As Integer = C1FlexGrid2.Rows.Count
                C1FlexGrid2.Rows.Add()
                C1FlexGrid2(r, 1) = CStr(misc.DedTypeID)
                C1FlexGrid2(r, 2) = misc.Amount
                If misc.MiscType.GetValueOrDefault > 0 Then C1FlexGrid2(r, 3) = listMiscDedTypeCalculation(misc.MiscType.Value - 1)
                C1FlexGrid2(r, 4) = misc.Balance
                ' A missing DecreasePay shows as False.
                C1FlexGrid2(r, 5) = misc.DecreasePay.GetValueOrDefault
            Next

            ' Value1 to Value6 are the rows of the vacation (and sick) grid.
            For Each vs In emp.PR_VacationAndSick
                ' A record with VacationTime True goes to C1FlexGrid5. False or missing goes to
                ' C1FlexGrid6.
                Dim fg = If(vs.VacationTime.GetValueOrDefault, C1FlexGrid5, C1FlexGrid6)
                Dim values = {vs.Value1, vs.Value2, vs.Value3, vs.Value4, vs.Value5, vs.Value6}
                ' The loop stops at whichever is smaller, six or the grid's non-fixed row count.
                ' For example, a grid of 4 rows takes only Value1 to Value3.
                For r As Integer = 1 To Math.Min(6, fg.Rows.Count - 1)
                    ' Zero values leave the cell as it was rather than writing zero hours.
                    If values(r - 1).GetValueOrDefault <> 0 Then fg(r, 1) = ConvertMinutesToHours(values(r - 1).Value)
                Next
                ' If several records of the same kind exist, the last one read sets the checkbox.
                If vs.VacationTime.GetValueOrDefault Then CheckBox28.Checked = vs.AllowedAccrue.GetValueOrDefault Else CheckBox32.Checked = vs.AllowedAccrue.GetValueOrDefault
            Next

            ' The two accounts in the order UpdateDirectDepositTable saved them, a percentage with
            ' the mark that it looks for.
            Dim accounts = emp.PR_DirectDepositInfo.OrderBy(Function(p) p.Id).ToList
            If accounts.Count > 0 Then
                TextBox17.Text = msm.StringDecrypt(accounts(0).ABANumber & "", g_MSGText)
                TextBox18.Text = msm.StringDecrypt(accounts(0).AccountNumber & "", g_MSGText)
                ' When the percentage flag is set, a decoded marker string is appended to the
                ' amount. When it is not set, nothing is appended.
                TextBox19.Text = accounts(0).AmountOrPercentage & If(accounts(0).PercentageDirectDeposit.GetValueOrDefault, StringResources.StringDecoder.GetString(969218), "")
                CheckBox23.Checked = accounts(0).ActiveAccount.GetValueOrDefault
                CheckBox25.Checked = accounts(0).Savings.GetValueOrDefault
            End If
            ' The second account uses its own set of boxes and its own marker resource.
            If accounts.Count > 1 Then
                TextBox24.Text = msm.StringDecrypt(accounts(1).ABANumber & "", g_MSGText)
                TextBox23.Text = msm.StringDecrypt(accounts(1).AccountNumber & "", g_MSGText)
                TextBox22.Text = accounts(1).AmountOrPercentage & If(accounts(1).PercentageDirectDeposit.GetValueOrDefault, StringResources.StringDecoder.GetString(969230), "")
                CheckBox26.Checked = accounts(1).ActiveAccount.GetValueOrDefault
                CheckBox24.Checked = accounts(1).Savings.GetValueOrDefault
            End If
        End Using
    End Sub
End Class
