Partial Class PR_Employee

    ' Shows the employee chosen (g_strEmployeeID) in the boxes UpdateEmployee saves from, the social
    ' security number decrypted as it was encrypted there.
    Private Sub RetrieveEmployeeInfomation()
        If String.IsNullOrEmpty(g_strEmployeeID) OrElse Not IsNumeric(g_strEmployeeID) Then Exit Sub
        Dim lngID As Long = CLng(g_strEmployeeID)
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim emp = (From e In db.PR_EmployeeInfo Where e.Id = lngID).FirstOrDefault
            If emp Is Nothing Then Exit Sub
            TextBox1.Text = emp.EmpID & ""
            ComboBox2.SelectedIndex = Math.Min(ComboBox2.Items.Count - 1, emp.EmpType.GetValueOrDefault)
            TextBox2.Text = emp.FName & ""
            TextBox3.Text = emp.MInitial & ""
            TextBox4.Text = emp.LName & ""
            ComboBox3.SelectedIndex = Math.Min(ComboBox3.Items.Count - 1, emp.PayPeriod.GetValueOrDefault)
            ComboBox15.SelectedValue = emp.DeptID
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
            ComboBox9.Text = emp.StateCode & ""
            ComboBox10.Text = emp.StateOtherCode & ""
            ComboBox11.Text = emp.SUICode & ""
            C1FlexGrid7(0, 0) = emp.LocalID
            C1FlexGrid8(0, 0) = emp.OLocalID
            TextBox11.Text = emp.FWTValue & ""
            ComboBox5.SelectedIndex = Math.Min(ComboBox5.Items.Count - 1, emp.FWTType.GetValueOrDefault)
            ComboBox6.SelectedIndex = Math.Min(ComboBox6.Items.Count - 1, emp.FWTFixedAmount.GetValueOrDefault)
            TextBox12.Text = emp.SWTValue & ""
            ComboBox8.SelectedIndex = Math.Min(ComboBox8.Items.Count - 1, emp.SWTType.GetValueOrDefault)
            ComboBox7.SelectedIndex = Math.Min(ComboBox7.Items.Count - 1, emp.SWTFixedAmount.GetValueOrDefault)
            TextBox13.Text = emp.WCRate & ""
            TextBox10.Text = emp.AddCode1 & ""
            TextBox16.Text = emp.AddCode2 & ""
            ComboBox14.SelectedIndex = Math.Min(ComboBox14.Items.Count - 1, emp.Class.GetValueOrDefault)
            CheckBox16.Checked = emp.W2_1.GetValueOrDefault
            CheckBox17.Checked = emp.W2_2.GetValueOrDefault
            CheckBox18.Checked = emp.W2_3.GetValueOrDefault
            CheckBox19.Checked = emp.ExemptTipCredit.GetValueOrDefault
            RadioButton1.Checked = emp.Male.GetValueOrDefault
            TextBox15.Text = emp.Memo & ""
            CheckBox29.Checked = emp.UpdateVacationAndSick.GetValueOrDefault
            If emp.VacationStartAccrualDate.HasValue Then C1DateEdit5.Value = emp.VacationStartAccrualDate.Value
            ComboBox19.SelectedIndex = Math.Min(ComboBox19.Items.Count - 1, emp.VacationAccrueType.GetValueOrDefault)
            If emp.SickStartAccrualDate.HasValue Then C1DateEdit6.Value = emp.SickStartAccrualDate.Value
            ComboBox18.SelectedIndex = Math.Min(ComboBox18.Items.Count - 1, emp.SickAccrueType.GetValueOrDefault)
            CheckBox21.Checked = emp.DirectDeposit.GetValueOrDefault
            MaskedTextBox1.Text = New WELSANOR.MainSecurityManager().StringDecrypt(emp.SSN & "", g_MSGText)
        End Using
    End Sub
End Class
