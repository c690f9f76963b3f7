Partial Module Module_WA
    ''' <summary>
    ''' Counts distinct employee Ids that have at least one check dated within the inclusive date
    ''' range, are SUI-flagged with an SUICode matching the code for g_strState, and are not 1099
    ''' type; the flag picks Class = 1 or Class &lt;&gt; 1, so the two calls count disjoint groups.
    ''' </summary>
    Friend Function GetNumberOfEmployeesForWA(datFirstDay As DateTime, datLastDay As DateTime, Optional blnFlagCorporateOfficerOnly As Boolean = False) As Integer
        Dim intEmployee As Integer = 0

        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Query is read-only, so entity tracking is turned off.
        db.ObjectTrackingEnabled = False

        Dim lstEmployee As Object = Nothing
        Try

            If blnFlagCorporateOfficerOnly = True Then
                ' The join yields one row per check, so an employee paid on three checks appears
                ' three times until Distinct collapses them to one.
                lstEmployee = (From emp In db.PR_EmployeeInfo
                               Join ch In db.Main_CheckRegister On emp.Id Equals ch.IdEmployee
                               Where (ch.CheckDate >= datFirstDay And ch.CheckDate <= datLastDay) AndAlso emp.SUI AndAlso emp.SUICode.Equals(GetStateCode(g_strState)) AndAlso emp.EmpType <> PR_EmployeeType._1099 AndAlso emp.Class = 1
                               Select emp.Id).Distinct().ToList()

            Else
                lstEmployee = (From emp In db.PR_EmployeeInfo
                               Join ch In db.Main_CheckRegister On emp.Id Equals ch.IdEmployee
                               Where (ch.CheckDate >= datFirstDay And ch.CheckDate <= datLastDay) AndAlso emp.SUI AndAlso emp.SUICode.Equals(GetStateCode(g_strState)) AndAlso emp.EmpType <> PR_EmployeeType._1099 AndAlso emp.Class <> 1
                               Select emp.Id).Distinct().ToList()
            End If

            If lstEmployee IsNot Nothing Then
                ' Count is resolved at run time because lstEmployee is typed Object.
                intEmployee = lstEmployee.Count
            End If

            Return intEmployee

        Catch ex As Exception

            ' Any failure, such as a connection or query error, yields 0, the same result as no
            ' matching employees.
            Return 0
        End Try

    End Function

End Module
