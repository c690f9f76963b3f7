Partial Class PR_GTNEntries

    ' The employee whose check is being made (the employee grid's value).
    Private m_EmployeeSubjectInfo As Long
    ' The Oregon statewide transit tax description, withheld apart from the other state taxes.
    Private m_StateOR_STT_ID As Long = RetrieveStatewideTransitTaxID()

    ' Loads the employee's usual pay into the pay grid (0 pay type, 2 regular hours, 3 rate,
    ' 4 overtime hours, 6 double-time hours, each line's amount worked out by CalculatePayTypeEntries)
    ' and the employee's states; for a client entry file the file's lines replace the pay lines.
    Private Sub RetrieveEmployeeInfomation(ByVal EmployeeID As Object, ByVal blnClientEntry As Boolean)
        If EmployeeID Is Nothing OrElse Not IsNumeric(EmployeeID) Then Exit Sub
        m_EmployeeSubjectInfo = CLng(EmployeeID)
        RetrieveEmployeeSettings(EmployeeID)
        C1FlexGrid4.Rows.Count = C1FlexGrid4.Rows.Fixed
        If blnClientEntry Then Exit Sub
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            For Each pay In (From p In db.PR_EmployeePayDefault Where p.EmpID = m_EmployeeSubjectInfo Order By p.Id).ToList
                Dim r As Integer = C1FlexGrid4.Rows.Count
                C1FlexGrid4.Rows.Add()
                C1FlexGrid4(r, 0) = pay.PayID
                C1FlexGrid4(r, 2) = pay.RegHours.GetValueOrDefault
                C1FlexGrid4(r, 3) = pay.Rate.GetValueOrDefault
                C1FlexGrid4(r, 4) = pay.OTHours.GetValueOrDefault
                C1FlexGrid4(r, 6) = pay.DTHours.GetValueOrDefault
                CalculatePayTypeEntries(r)
            Next
        End Using
    End Sub

    ' The employee's work state and unemployment state in the state boxes.
    Private Sub RetrieveEmployeeSettings(ByVal EmployeeID As Object)
        If EmployeeID Is Nothing OrElse Not IsNumeric(EmployeeID) Then Exit Sub
        Dim lngID As Long = CLng(EmployeeID)
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim emp = (From e In db.PR_EmployeeInfo Where e.Id = lngID).FirstOrDefault
            If emp Is Nothing Then Exit Sub
            If Not String.IsNullOrEmpty(emp.StateCode) Then ComboBox9.Text = emp.StateCode
            If Not String.IsNullOrEmpty(emp.SUICode) Then ComboBox7.Text = emp.SUICode
        End Using
    End Sub

    ' Works out the check on the screen: the pay lines, the pre-tax and miscellaneous deductions,
    ' then the federal income tax, social security and Medicare withheld on the taxable wages, each a
    ' line of the check grid (0 and 5 the description, 6 the amount), and the totals.
    Private Function CreateCheck() As Boolean
        Try
            C1FlexGrid5.Rows.Count = C1FlexGrid5.Rows.Fixed
            AddPayInformationOnScreenTable()
            CalculatePreTaxEntries()
            AddPreTaxDedInformationOnScreenTable()
            CalculateMiscDeductionEntries()
            AddMiscInformationOnScreenTable()
            Dim strYear As String = CDate(C1DateEdit1.Value).Year.ToString
            Dim decWages As Decimal = GetTotalGrossWages()
            Dim decTaxable As Decimal = decWages - CDec(GetTotalDeductionAmount(False))
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim emp = (From e In db.PR_EmployeeInfo Where e.Id = m_EmployeeSubjectInfo).FirstOrDefault
                If emp Is Nothing Then Return False
                Dim decFWTValue As Decimal = emp.FWTValue.GetValueOrDefault
                If emp.FWT.GetValueOrDefault Then
                    AddTaxLine(PR_DeductionDefault._FederalWT, CalculateFederalWithholding_Check(strYear, emp.Id, emp.SSN & "", decTaxable, decWages,
                               emp.FWTFixedAmount.GetValueOrDefault, decFWTValue, emp.FWTType.GetValueOrDefault, ComboBox4.Text,
                               emp.FederalMaritalStatus.GetValueOrDefault, emp.FedExempt.GetValueOrDefault, emp.BoxW4Step2.GetValueOrDefault,
                               If(emp.DateHired.HasValue, emp.DateHired.Value.ToShortDateString, "")))
                End If
                If emp.FICA.GetValueOrDefault Then AddTaxLine(PR_DeductionDefault._SocialSecurity, CalculateSocialSecurity_Check(strYear, emp.Id, decTaxable))
                If emp.MED.GetValueOrDefault Then AddTaxLine(PR_DeductionDefault._Medicare, CalculateMedicare_Check(strYear, emp.Id, emp.FederalMaritalStatus.GetValueOrDefault, decTaxable))
            End Using
            RecalculateTotalInfo()
            Return True
        Catch ex As Exception
            TextBox2.Text &= ex.Message & vbCrLf
            Return False
        End Try
    End Function

    Private Sub AddTaxLine(ByVal code As PR_DeductionDefault, ByVal decAmount As Decimal)
        If decAmount = 0 Then Exit Sub
        Dim r As Integer = C1FlexGrid5.Rows.Count
        C1FlexGrid5.Rows.Add()
        C1FlexGrid5(r, 0) = CLng(code)
        C1FlexGrid5(r, 5) = CLng(code)
        C1FlexGrid5(r, 6) = FormatNumber(decAmount, 2)
    End Sub
End Class
