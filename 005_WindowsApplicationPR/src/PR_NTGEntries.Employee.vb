Partial Class PR_NTGEntries

    ' The employee of the check: the work state, state-other and unemployment state boxes.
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
        End Using
    End Sub
End Class
