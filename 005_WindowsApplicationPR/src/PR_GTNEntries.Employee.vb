Partial Class PR_GTNEntries

    ' The employee whose check is being made (the employee grid's value).
    Private m_EmployeeSubjectInfo As Long
    ' The Oregon statewide transit tax description, withheld apart from the other state taxes.
    Private m_StateOR_STT_ID As Long = RetrieveStatewideTransitTaxID()

    ' Loads the employee's default pay into the pay grid in the columns CalculatePayTypeEntries
    ' reads (0 pay type, 1 pay code, 2 rate, 3 regular hours, 9 department, 8 the workers'
    ' compensation rate): a line with hours is paid by the hour ("TC"), one without is the rate
    ' itself; each line's amount (7) is worked out. For a client entry file the file's lines
    ' replace the pay lines.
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
                C1FlexGrid4(r, 0) = CStr(pay.PayID)
                C1FlexGrid4(r, 1) = If(pay.RegHours.GetValueOrDefault > 0, "TC", "")
                C1FlexGrid4(r, 2) = FormatNumber(pay.Rate.GetValueOrDefault, 2)
                If pay.RegHours.GetValueOrDefault > 0 Then C1FlexGrid4(r, 3) = ConvertMinutesToRateHours(pay.RegHours.Value)
                C1FlexGrid4(r, 8) = m_EmployeeWCRate
                C1FlexGrid4(r, 9) = CStr(pay.DeptID)
                CalculatePayTypeEntries(r)
            Next
        End Using
    End Sub

    ' The employee's pay period, filing statuses and kind, work state, state-other and
    ' unemployment states, localities and workers' compensation rate.
    Private Sub RetrieveEmployeeSettings(ByVal EmployeeID As Object)
        If EmployeeID Is Nothing OrElse Not IsNumeric(EmployeeID) Then Exit Sub
        Dim lngID As Long = CLng(EmployeeID)
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            Dim emp = (From e In db.PR_EmployeeInfo Where e.Id = lngID).FirstOrDefault
            If emp Is Nothing Then Exit Sub
            ComboBox5.SelectedIndex = Math.Min(ComboBox5.Items.Count - 1, emp.PayPeriod.GetValueOrDefault)
            ComboBox1.SelectedIndex = Math.Min(ComboBox1.Items.Count - 1, emp.EmpType.GetValueOrDefault)
            ComboBox16.SelectedIndex = Math.Min(ComboBox16.Items.Count - 1, emp.FederalMaritalStatus.GetValueOrDefault)
            ComboBox3.SelectedIndex = Math.Min(ComboBox3.Items.Count - 1, emp.StateMaritalStatus.GetValueOrDefault)
            If Not String.IsNullOrEmpty(emp.StateCode) Then ComboBox9.Text = emp.StateCode
            If Not String.IsNullOrEmpty(emp.StateOtherCode) Then ComboBox6.Text = emp.StateOtherCode
            If Not String.IsNullOrEmpty(emp.SUICode) Then ComboBox7.Text = emp.SUICode
            C1FlexGrid7(0, 0) = If(emp.Local.GetValueOrDefault, emp.LocalID, Nothing)
            C1FlexGrid8(0, 0) = If(emp.OLocal.GetValueOrDefault, emp.OLocalID, Nothing)
            m_EmployeeWCRate = emp.WCRate.GetValueOrDefault
        End Using
    End Sub

    ' Works out the check on the screen: the pay lines, the pre-tax and miscellaneous deductions,
    ' the wages subject to each tax (each pay type's and pre-tax deduction's flags), then each tax
    ' the employee is subject to as the calculation modules compute it, each a line on the right
    ' of the check grid (5 the description, 6 the amount, 7 its state or locality), the family
    ' leave of the work state and the totals.
    Private Function CreateCheck() As Boolean
        Try
            C1FlexGrid5.Rows.Count = C1FlexGrid5.Rows.Fixed
            ' Wages subject to federal income tax, Medicare, social security, state other, state
            ' unemployment, state income tax, local, other local and family leave, in the order
            ' CalculateSubWagesForPreTaxDed documents.
            Dim arrWages(8) As Decimal
            CalculateSubWagesForPayType(arrWages)
            AddPayInformationOnScreenTable()
            CalculatePreTaxEntries()
            AddPreTaxDedInformationOnScreenTable()
            CalculateSubWagesForPreTaxDed(arrWages)
            CalculateMiscDeductionEntries()
            AddMiscInformationOnScreenTable()
            Dim strYear As String = CDate(C1DateEdit1.Value).Year.ToString
            Dim decGross As Decimal = GetTotalGrossWages()
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim emp = (From e In db.PR_EmployeeInfo Where e.Id = m_EmployeeSubjectInfo).FirstOrDefault
                If emp Is Nothing Then Return False
                Dim decFWT As Decimal = 0
                If emp.FWT.GetValueOrDefault AndAlso arrWages(0) > 0 Then
                    decFWT = CalculateFederalWithholding_Check(strYear, emp.Id, emp.SSN & "", arrWages(0), decGross,
                               emp.FWTFixedAmount.GetValueOrDefault, emp.FWTValue.GetValueOrDefault, emp.FWTType.GetValueOrDefault, ComboBox5.Text,
                               emp.FederalMaritalStatus.GetValueOrDefault, emp.FedExempt.GetValueOrDefault, emp.BoxW4Step2.GetValueOrDefault,
                               If(emp.DateHired.HasValue, emp.DateHired.Value.ToShortDateString, ""))
                    AddTaxLine(PR_DeductionDefault._FederalWT, decFWT, Nothing)
                End If
                If emp.FICA.GetValueOrDefault AndAlso arrWages(2) > 0 Then AddTaxLine(PR_DeductionDefault._SocialSecurity, CalculateSocialSecurity_Check(strYear, emp.Id, arrWages(2)), Nothing)
                If emp.MED.GetValueOrDefault AndAlso arrWages(1) > 0 Then AddTaxLine(PR_DeductionDefault._Medicare, CalculateMedicare_Check(strYear, emp.Id, emp.FederalMaritalStatus.GetValueOrDefault, arrWages(1)), Nothing)
                If emp.SWT.GetValueOrDefault AndAlso arrWages(5) > 0 Then
                    AddTaxLine(PR_DeductionDefault._StateWT, CalculateStateWithholding_Check(strYear, ComboBox9.Text, emp.Id, decFWT, arrWages(5), decGross,
                               emp.SWTFixedAmount.GetValueOrDefault, emp.SWTValue.GetValueOrDefault, emp.SWTType.GetValueOrDefault, ComboBox5.Text,
                               emp.StateMaritalStatus.GetValueOrDefault, emp.FedExempt.GetValueOrDefault, emp.StateExempt.GetValueOrDefault, emp.AddCode1 & ""), ComboBox9.Text)
                End If
                Dim strCheckDate As String = CDate(C1DateEdit1.Value).ToShortDateString
                If emp.SDI.GetValueOrDefault AndAlso arrWages(3) > 0 Then
                    AddTaxLine(PR_DeductionDefault._StateOther, CalculateStateOtherTax_Check(strYear, ComboBox6.Text, emp.Id, strCheckDate, arrWages(3), ComboBox5.Text,
                               emp.StateMaritalStatus.GetValueOrDefault, emp.FedExempt.GetValueOrDefault, emp.StateExempt.GetValueOrDefault, emp.AddCode1 & "",
                               ComboBox4.Text, emp.EmpType.GetValueOrDefault), ComboBox6.Text)
                End If
                If emp.SUI.GetValueOrDefault AndAlso arrWages(4) > 0 Then
                    AddTaxLine(PR_DeductionDefault._StateOther, CalculateStateUnemploymentTax_Check(strYear, ComboBox7.Text, emp.Id, arrWages(4), CDec(m_dblTotalRegHours + m_dblTotalOTHours + m_dblTotalDTHours), C1FlexGrid7.GetDataDisplay(0, 0)), ComboBox7.Text)
                End If
                For Each local In {New With {.Flag = emp.Local, .ID = emp.LocalID, .Code = PR_DeductionDefault._Local, .Wages = arrWages(6)},
                                   New With {.Flag = emp.OLocal, .ID = emp.OLocalID, .Code = PR_DeductionDefault._LocalOther, .Wages = arrWages(7)}}
                    If local.Flag.GetValueOrDefault AndAlso local.ID.HasValue AndAlso local.Wages > 0 Then
                        Dim locality = db.PR_LocalityCode.Where(Function(l) l.Id = local.ID.Value).FirstOrDefault
                        AddTaxLine(local.Code, CalculateLocalTax_Check(strYear, ComboBox9.Text, emp.Id, strCheckDate, local.Wages, 0, local.ID.Value,
                                   If(locality Is Nothing, "", locality.LocalityName & ""), ComboBox5.Text, emp.StateMaritalStatus.GetValueOrDefault,
                                   emp.FedExempt.GetValueOrDefault, emp.StateExempt.GetValueOrDefault, Math.Max(0, ComboBox5.SelectedIndex)), local.ID.Value)
                    End If
                Next
                If emp.FML.GetValueOrDefault Then
                    Select Case ComboBox9.Text
                        Case "NY" : CalculateNewYorkFamilyLeave(GetTotalFamilyLeaveWages(), CInt(emp.Id), strYear)
                        Case "NJ" : CalculateNewJerseyFamilyLeave(GetTotalFamilyLeaveWages(), CInt(emp.Id), strYear)
                        Case "CT" : CalculateConnecticutFamilyLeave(GetTotalFamilyLeaveWages(), CInt(emp.Id), strYear)
                        Case "ME" : CalculateMaineFamilyLeave(GetTotalFamilyLeaveWages(), CInt(emp.Id), strYear)
                        Case "CO" : CalculateColoradoFamilyLeave(GetTotalFamilyLeaveWages(), CInt(emp.Id), strYear)
                        Case "OR" : CalculatePaidLeaveOregon(GetTotalFamilyLeaveWages(), CInt(emp.Id), strYear)
                    End Select
                End If
            End Using
            RecalculateTotalInfo()
            Return True
        Catch ex As Exception
            MsgBox("Error creating the check: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Return False
        End Try
    End Function

    Private Sub AddTaxLine(ByVal code As PR_DeductionDefault, ByVal decAmount As Decimal, ByVal objWhere As Object)
        If decAmount = 0 Then Exit Sub
        Dim r As Integer = GetIndexForDescription(False)
        If r >= C1FlexGrid5.Rows.Count Then C1FlexGrid5.Rows.Add()
        C1FlexGrid5(r, 5) = CLng(code)
        C1FlexGrid5(r, 6) = FormatNumber(decAmount, 2)
        C1FlexGrid5(r, 7) = objWhere
    End Sub
End Class
