
' Removes payroll employees from the database through a LINQ to SQL context.
' PurgeTerminatedEmployeeInformation walks an employee's related records, queuing deletions with
' DeleteOnSubmit and calling SubmitChanges after each group. Dependent rows are submitted before
' the rows that own them, ending with the employee and then its address. DeleteEmployeePayInfo
' removes only the pay default rows for one employee id. Each method opens its own context from
' g_strConnectionString.
Partial Module Module_Main

    ''' <summary>
    ''' Deletes run in a fixed order: for each check, its pay and deduction lines and then the
    ''' check; then direct deposit, misc, pay, pre-tax and vacation/sick defaults; then W2 and W2
    ''' state rows; then the employee and its address. Each SubmitChanges commits separately, so an
    ''' exception stops the purge with earlier groups already deleted.
    ''' </summary>
    Friend Sub PurgeTerminatedEmployeeInformation(ByVal EmpID As String)
        Dim g_AddressInfo As Main_AddressInfo
        Dim DBx As New MyDatabaseContext(g_strConnectionString)
        Dim g_longIDAddress As Long = 0
        Dim r_EmployeeInfo As PR_EmployeeInfo, r_CheckInfo As Main_CheckRegister, r_PayInfo As PR_PayInformation,
            r_DeducInfo As PR_DeductionInformation, r_DirectDeposit As PR_DirectDepositInfo,
            r_MiscInfo As PR_EmployeeMiscDefault, r_PayInfoDefm As PR_EmployeePayDefault,
            r_PreTaxDefault As PR_EmployeePreTaxDefault, r_SickVac As PR_VacationAndSick,
            r_W2 As PR_W2Information, r_W2StateInfo As PR_W2LocalAndStateAdditionalInfo
        Try
            ' SingleOrDefault yields Nothing when no employee has this Id and throws if more than
            ' one does; either way control ends in the catch block, since the next step reads the
            ' check register.
            r_EmployeeInfo = (From R_Info In DBx.PR_EmployeeInfo Where R_Info.Id = EmpID Select R_Info).SingleOrDefault
            'Check Register
            r_CheckInfo = New Main_CheckRegister
            For Each r_CheckInfo In r_EmployeeInfo.Main_CheckRegister
                If Not IsNothing(r_CheckInfo.PR_PayInformation) Then
                    For Each r_PayInfo In r_CheckInfo.PR_PayInformation
                        DBx.PR_PayInformation.DeleteOnSubmit(r_PayInfo)
                    Next
                End If
                ' The pay lines and then the deduction lines of a check are each submitted before
                ' the check itself is queued for deletion.
                DBx.SubmitChanges()
                If Not IsNothing(r_CheckInfo.PR_DeductionInformation) Then
                    For Each r_DeducInfo In r_CheckInfo.PR_DeductionInformation
                        DBx.PR_DeductionInformation.DeleteOnSubmit(r_DeducInfo)
                    Next
                End If
                DBx.SubmitChanges()
                DBx.Main_CheckRegister.DeleteOnSubmit(r_CheckInfo)
                DBx.SubmitChanges()
            Next
            'Direct Deposit Information
            r_DirectDeposit = New PR_DirectDepositInfo
            For Each r_DirectDeposit In r_EmployeeInfo.PR_DirectDepositInfo
                DBx.PR_DirectDepositInfo.DeleteOnSubmit(r_DirectDeposit)
            Next
            DBx.SubmitChanges()
            'PR_EmployeeMiscDefault
            r_MiscInfo = New PR_EmployeeMiscDefault
            For Each r_MiscInfo In r_EmployeeInfo.PR_EmployeeMiscDefault
                DBx.PR_EmployeeMiscDefault.DeleteOnSubmit(r_MiscInfo)
            Next
            DBx.SubmitChanges()

            'PR_EmployeePayDefault
            r_PayInfoDefm = New PR_EmployeePayDefault
            For Each r_PayInfoDefm In r_EmployeeInfo.PR_EmployeePayDefault
                DBx.PR_EmployeePayDefault.DeleteOnSubmit(r_PayInfoDefm)
            Next
            DBx.SubmitChanges()

            'PR_EmployeePreTaxDefault
            r_PreTaxDefault = New PR_EmployeePreTaxDefault
            For Each r_PreTaxDefault In r_EmployeeInfo.PR_EmployeePreTaxDefault
                DBx.PR_EmployeePreTaxDefault.DeleteOnSubmit(r_PreTaxDefault)
            Next
            DBx.SubmitChanges()

            'PR_VacationAndSick
            r_SickVac = New PR_VacationAndSick
            For Each r_SickVac In r_EmployeeInfo.PR_VacationAndSick
                DBx.PR_VacationAndSick.DeleteOnSubmit(r_SickVac)
            Next
            DBx.SubmitChanges() 'PR_W2Information
            ' W2 rows are found by querying the EmpID column rather than through the employee's
            ' related collections, and they are submitted together with the W2 state rows below.
            For Each r_W2 In (From R_W2Information In DBx.PR_W2Information Where R_W2Information.EmpID = EmpID Select R_W2Information)
                DBx.PR_W2Information.DeleteOnSubmit(r_W2)
            Next
            'PR_W2LocalAndStateAdditionalInfo
            For Each r_W2StateInfo In (From R_W2LocalAndStateAdditionalInfo In DBx.PR_W2LocalAndStateAdditionalInfo Where R_W2LocalAndStateAdditionalInfo.IdEmployee = EmpID Select R_W2LocalAndStateAdditionalInfo)
                DBx.PR_W2LocalAndStateAdditionalInfo.DeleteOnSubmit(r_W2StateInfo)
            Next
            DBx.SubmitChanges()

            ' The address id is read before the employee row is deleted, and the address is
            ' removed only after the employee is gone.
            g_longIDAddress = r_EmployeeInfo.IdAddress
            DBx.PR_EmployeeInfo.DeleteOnSubmit(r_EmployeeInfo)
            DBx.SubmitChanges()
            ' FirstOrDefault returns Nothing when no address row has this id, and the purge then
            ' ends without deleting one.
            g_AddressInfo = (From c_Address In DBx.Main_AddressInfo Where c_Address.Id.Equals(g_longIDAddress) Select c_Address).FirstOrDefault
            If Not IsNothing(g_AddressInfo) Then
                DBx.Main_AddressInfo.DeleteOnSubmit(g_AddressInfo)
                DBx.SubmitChanges()
            End If
        Catch ex As Exception
            ' Shows the error text to the user instead of rethrowing it, so the caller continues
            ' as if the purge returned normally.
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub

    Friend Sub DeleteEmployeePayInfo(ByVal EmpID As String)
        Dim db As MyDatabaseContext
        Dim r_ListEmpPayDef As IQueryable(Of PR_EmployeePayDefault)
        Dim r_EmpPayDef As PR_EmployeePayDefault

        Try
            db = New MyDatabaseContext(g_strConnectionString)
            ' Rows are matched on the EmpID column, and all deletions go in one SubmitChanges, so
            ' with no matching rows nothing is changed.
            r_ListEmpPayDef = From r_EmpPay In db.PR_EmployeePayDefault Where r_EmpPay.EmpID = EmpID Select r_EmpPay
            For Each r_EmpPayDef In r_ListEmpPayDef
                db.PR_EmployeePayDefault.DeleteOnSubmit(r_EmpPayDef)
            Next
            db.SubmitChanges()

        Catch ex As System.Exception

        End Try
    End Sub

End Module
