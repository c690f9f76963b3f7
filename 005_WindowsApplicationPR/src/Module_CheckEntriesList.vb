Imports System.Data.SqlServerCe
Imports C1.Win

Module Module_CheckEntriesList

    ''' <summary>
    ''' get Entries for Fls report: the payroll checks (wage checks, not void) of the dates, read
    ''' from the company's check register, one grid row each: 1 the check's Id (what change, delete
    ''' and void act on), 2 the employee's name, 3 the check number, 4 the employee ID, 5 "ATF" for
    ''' a check entered after the fact, 6 the gross pay, 7 the net pay. A check is listed when one
    ''' of its pay lines is of the state (and, when chosen, of the pay type and of the department:
    ''' 0 or 1 means any), and its employee is the one chosen, or else of the kind chosen.
    ''' </summary>
    Friend Sub GetPayrollEntries(ByRef fg As C1FlexGrid.C1FlexGrid, datFirstDay As Date, datLastDay As Date,
                        strEmployeeID As String, strState As String, lnDepartment As Long, lnTypeOfPay As Long,
                        strTypeOfEmployee As String)

        ' Only user data is cleared and one row is kept, so the fixed header row stays and each
        ' new row is added below it.
        fg.Clear(C1FlexGrid.ClearFlags.UserData)
        fg.Rows.Count = 1

        Dim datPayDate As Date = datLastDay.Date.AddDays(1)
        ' The list position of the employee kind is PR_EmployeeInfo.EmpType; none chosen gives -1.
        Dim intEmpType As Integer = CType(listEmploeeType, List(Of String)).IndexOf(strTypeOfEmployee)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                Dim checks = (From c In db.Main_CheckRegister
                              Where c.CheckDate >= datFirstDay.Date And c.CheckDate < datPayDate And c.CheckType = CheckTypeEnum.Wages
                              Order By c.CheckDate, c.CheckNumber
                              Select c).ToList
                For Each c In checks
                    If c.CheckVoid.GetValueOrDefault OrElse c.PR_EmployeeInfo Is Nothing Then Continue For
                    If strEmployeeID.Length > 0 Then
                        If c.PR_EmployeeInfo.EmpID <> strEmployeeID Then Continue For
                    ElseIf intEmpType >= 0 AndAlso c.PR_EmployeeInfo.EmpType.GetValueOrDefault <> intEmpType Then
                        Continue For
                    End If
                    If Not c.PR_PayInformation.Any(Function(l) IsSameState(l.StateCode, strState) AndAlso (lnTypeOfPay = 0 OrElse l.IdDescription = lnTypeOfPay) AndAlso
                                                   (lnDepartment <= 1 OrElse l.DeptID = lnDepartment)) Then Continue For
                    fg.Rows.Add()
                    fg.Item(fg.Rows.Count - 1, 1) = c.Id
                    fg.Item(fg.Rows.Count - 1, 2) = c.PR_EmployeeInfo.LName & ", " & c.PR_EmployeeInfo.FName
                    fg.Item(fg.Rows.Count - 1, 3) = c.CheckNumber & ""
                    fg.Item(fg.Rows.Count - 1, 4) = c.PR_EmployeeInfo.EmpID
                    fg.Item(fg.Rows.Count - 1, 5) = If(c.PrEntryMethod.GetValueOrDefault = PR_TypeEntries._ATF, "ATF", "")
                    fg.Item(fg.Rows.Count - 1, 6) = c.PR_PayInformation.Where(Function(l) l.PayType.GetValueOrDefault).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    fg.Item(fg.Rows.Count - 1, 7) = c.CheckTotalAmount.GetValueOrDefault
                Next
            End Using
        Catch e As Exception
            ' On an error the message is shown and the rows added so far stay in the grid.
            MsgBox(e.Message)
        End Try
    End Sub
    ''' <summary>
    ''' get payroll entries for Check Entries List
    ''' </summary>
    Friend Sub GetAllPayrollEntriesWithTaxes(ByRef fg As C1FlexGrid.C1FlexGrid, datFirstDay As Date, datLastDay As Date, lnCheckingAccount As Long)

        fg.Clear(C1FlexGrid.ClearFlags.UserData)
        fg.Rows.Count = 1

        ' ============================================================================
        '
        ' QUERY ALL RECORDS FOR EMPLOYEE(S)
        '
        ' ============================================================================
        Dim rwIsEmployee As DataRow()
        Dim rwIsVendor As DataRow()
        Dim rwIsTaxDescription As DataRow()
        Dim strPayrollID As String = String.Empty
        Dim lnEntryNumber As Long
        Dim lnOldEntryNumber As Long

        Dim strSQL As String = ""
        Dim strFilter As String = String.Empty
        strFilter = "Void = 'False' "
        Dim dtPayrollChecks As DataTable = QueryDatabaseForTable(COMPANY_NAME, strFilter)

        ' ============================================================================
        '
        ' QUERY ALL RECORDS FOR EMPLOYEE(S)
        '
        ' ============================================================================
        strFilter = ""
        ' The lookup tables are loaded once and searched in memory for each reader row, instead of
        ' running a query per row.
        Dim dtEmployees As DataTable = QueryDatabaseForTable(EMPLOYEES, strFilter)
        strFilter = ""
        Dim dtTaxes As DataTable = QueryDatabaseForTable(PAYROLL_TAX_ENTRIES, strFilter)
        strFilter = ""
        Dim dtVendors As DataTable = QueryDatabaseForTable(VENDORS, strFilter)

        ' ============================================================================
        '
        ' CHECK FOR EMPLOYEE SELECTION
        '
        ' ============================================================================
        Dim blnIsEmployeeRecord As Boolean = True
        Dim strEntryKey As String = ""
        Dim lnJ As Long
        Dim lnI As Long
        Dim strFullName As String = ""
        Dim strClientName As String = ""

        ' The ORDER BY EntryNumber is what the gap marker relies on, because each row is compared
        ' with the one read just before it.
        strFilter = "PayCheckDate >= '" + datFirstDay.ToShortDateString + "' AND PayCheckDate <= '" +
                    datLastDay.ToShortDateString + "' AND CheckingAccountNumber = " + CStr(lnCheckingAccount) + "" + " ORDER BY EntryNumber"

        Using sqlConn As New SqlCeConnection(Utility.g_strConnectionString)
            Using sqlCmd As New SqlCeCommand(strFilter, sqlConn)
                sqlConn.Open()
                Try
                    Using rdr As SqlCeDataReader = sqlCmd.ExecuteReader()
                        While rdr.Read()
                            ' This holds the current row's entry number. lnEntryNumber still holds
                            ' the previous row's until the end of the loop body. A value that is
                            ' not numeric keeps the earlier number.
                            If IsNumeric(rdr.Item("EntryNumber")) Then lnOldEntryNumber = CLng(rdr.Item("EntryNumber").ToString())
                            strFullName = "" : strClientName = ""
                            ' Only PayrollType 2 rows, looked up in employees, and 3, looked up in
                            ' vendors, are added to the grid.
                            If rdr.Item("PayrollType") = 2 Or rdr.Item("PayrollType") = 3 Then
                                If rdr.Item("PayrollType") = 2 Then
                                    strEntryKey = "EntryKey = " + rdr.Item("PayrollID").ToString()
                                    rwIsEmployee = dtEmployees.Select(strEntryKey)

                                    If rwIsEmployee.Length <> 0 Then
                                        strFullName = rwIsEmployee(0).Item(0) & ""
                                        ' The client name is column 2, a space, then column 1.
                                        ' Appending "" turns a DBNull into an empty string.
                                        strClientName = rwIsEmployee(0).Item(2) & " " & rwIsEmployee(0).Item(1) & ""
                                    End If
                                Else
                                    strEntryKey = "EntryKey = " + rdr.Item("PayrollID").ToString()
                                    rwIsVendor = dtVendors.Select(strEntryKey, "Name")

                                    If rwIsVendor.Length <> 0 Then
                                        ' Vendor column 6 is a key into the tax entries. When it
                                        ' is empty the client name stays blank.
                                        If rwIsVendor(0).Item(6).ToString.Length > 0 Then
                                            strEntryKey = "Key = " & rwIsVendor(0).Item(6)
                                            rwIsTaxDescription = dtTaxes.Select(strEntryKey, "Name")

                                            If rwIsTaxDescription.Length <> 0 Then
                                                strClientName = rwIsTaxDescription(0).Item(1).ToString
                                            End If
                                        End If
                                    End If
                                End If

                                fg.Rows.Add()
                                fg.Item(fg.Rows.Count - 1, 1) = rdr.Item("EntryKey").ToString()
                                fg.Item(fg.Rows.Count - 1, 2) = strFullName
                                fg.Item(fg.Rows.Count - 1, 3) = strClientName
                                ' A "+" marks a gap. After 104, entry 105 shows "105", but 107
                                ' shows "107+". The first row, and any row whose number is 0, gets
                                ' no marker.
                                If lnOldEntryNumber <> 0 Then
                                    If lnEntryNumber <> 0 Then
                                        Select Case lnOldEntryNumber - lnEntryNumber = 1
                                            Case True
                                                fg.Item(fg.Rows.Count - 1, 4) = rdr.Item("EntryNumber").ToString()
                                            Case Else
                                                fg.Item(fg.Rows.Count - 1, 4) = rdr.Item("EntryNumber").ToString() + "+"
                                        End Select
                                    Else
                                        fg.Item(fg.Rows.Count - 1, 4) = rdr.Item("EntryNumber").ToString()
                                    End If
                                Else
                                    fg.Item(fg.Rows.Count - 1, 4) = rdr.Item("EntryNumber").ToString()
                                End If
                                fg.Item(fg.Rows.Count - 1, 5) = rdr.Item("CheckNumber")
                            End If
                            ' This runs for every row, including types that are not shown. Gaps
                            ' are therefore measured against the previous row read, not the
                            ' previous row displayed.
                            If IsNumeric(rdr.Item("EntryNumber")) Then lnEntryNumber = CLng(rdr.Item("EntryNumber").ToString())
                        End While
                    End Using
                Catch e As Exception
                    MsgBox(e.Message)
                Finally
                    sqlConn.Close()
                End Try
            End Using
        End Using
    End Sub
End Module
