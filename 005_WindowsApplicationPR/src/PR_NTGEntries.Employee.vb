Partial Class PR_NTGEntries

    ' The employee of the check: the work state, state-other and unemployment state boxes, the pay
    ' period and filing statuses, the localities, and what the tax calculation asks of the
    ' employee (social security number, hire date, workers' compensation rate).
    Private Sub RetrieveEmployeeInfomation()
        If C1FlexGrid6(0, 1) Is Nothing OrElse Not IsNumeric(C1FlexGrid6(0, 1)) Then Exit Sub
        Dim lngID As Long = CLng(C1FlexGrid6(0, 1))
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim emp = (From e In db.PR_EmployeeInfo Where e.Id = lngID).FirstOrDefault
            If emp Is Nothing Then Exit Sub
            If Not String.IsNullOrEmpty(emp.StateCode) Then ComboBox9.Text = emp.StateCode
            If Not String.IsNullOrEmpty(emp.StateOtherCode) Then ComboBox6.Text = emp.StateOtherCode
            If Not String.IsNullOrEmpty(emp.SUICode) Then ComboBox7.Text = emp.SUICode
            ComboBox5.SelectedIndex = Math.Min(ComboBox5.Items.Count - 1, emp.PayPeriod.GetValueOrDefault)
            ComboBox1.SelectedIndex = Math.Min(ComboBox1.Items.Count - 1, emp.EmpType.GetValueOrDefault)
            ComboBox16.SelectedIndex = Math.Min(ComboBox16.Items.Count - 1, emp.FederalMaritalStatus.GetValueOrDefault)
            ComboBox3.SelectedIndex = Math.Min(ComboBox3.Items.Count - 1, emp.StateMaritalStatus.GetValueOrDefault)
            C1FlexGrid7(0, 0) = If(emp.Local.GetValueOrDefault, emp.LocalID, Nothing)
            C1FlexGrid8(0, 0) = If(emp.OLocal.GetValueOrDefault, emp.OLocalID, Nothing)
            m_EmployeeSSN = New WELSANOR.MainSecurityManager().StringDecrypt(emp.SSN & "", g_MSGText)
            m_EmployeeDOH = If(emp.DateHired.HasValue, emp.DateHired.Value.ToShortDateString, "")
            m_EmployeeWCRate = emp.WCRate.GetValueOrDefault
            m_EmployeeSubjectInfo = CStr(emp.Id)
            ' The pay line is the employee's first default pay type.
            Dim pay = (From p In db.PR_EmployeePayDefault Where p.EmpID = lngID Order By p.Id).FirstOrDefault
            If pay IsNot Nothing AndAlso C1FlexGrid4.Rows.Count > C1FlexGrid4.Rows.Fixed Then C1FlexGrid4(C1FlexGrid4.Rows.Fixed, 0) = CStr(pay.PayID)
        End Using
    End Sub
End Class
