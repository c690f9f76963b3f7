Partial Class PR_EditCheck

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

    ' The pay lines of the check in the pay grid: 0 the pay type, 7 the amount.
    Private Sub RetrievePayTypeInfomation(ByVal CheckID As Long)
        C1FlexGrid1.Rows.Count = C1FlexGrid1.Rows.Fixed
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            For Each pay In (From p In db.PR_PayInformation Where p.PostID = CheckID Order By p.Id).ToList
                Dim r As Integer = C1FlexGrid1.Rows.Count
                C1FlexGrid1.Rows.Add()
                C1FlexGrid1(r, 0) = pay.IdDescription
                C1FlexGrid1(r, 7) = pay.TotalAmount.GetValueOrDefault
            Next
        End Using
    End Sub
End Class

Partial Class PR_EditCheck
    ' "Delete row" and "Insert row" of the pre-tax deduction grid's menu.
    Private Sub DeleteBeforeTaxType_Click()
        If C1FlexGrid4.Row >= C1FlexGrid4.Rows.Fixed Then C1FlexGrid4.Rows.Remove(C1FlexGrid4.Row)
        RecalculateTotalInfo()
    End Sub

    Private Sub AddBeforeTaxType_Click()
        C1FlexGrid4.Rows.Add()
    End Sub
End Class
