Imports System.Data.SqlServerCe
Imports C1.Win

Module Module_CheckEntriesList

    ''' <summary>
    ''' get Entries for Fls report
    ''' </summary>
    Friend Sub GetPayrollEntries(ByRef fg As C1FlexGrid.C1FlexGrid, datFirstDay As Date, datLastDay As Date,
                        strEmployeeID As String, strState As String, lnDepartment As Long, lnTypeOfPay As Long,
                        strTypeOfEmployee As String)

        ' Only user data is cleared and one row is kept, so the fixed header row stays and each
        ' new row is added below it.
        fg.Clear(C1FlexGrid.ClearFlags.UserData)
        fg.Rows.Count = 1

        ' ============================================================================
        '
        ' QUERY ALL RECORDS FOR EMPLOYEE(S)
        '
        ' ============================================================================
        Dim rwIsEmployeeRecord As DataRow()
        Dim strPayrollID As String = String.Empty

        Dim strFilter As String = String.Empty

        Dim datPayDate As Date = CDate("12:00:00 AM " + datLastDay.ToShortDateString + " 00:00")
        ' A pay type of 0 means any pay type. A department of 0 or 1 means any department. The
        ' state is always filtered, with single quotes doubled for the literal.
        If lnTypeOfPay <> 0 Then
            If lnDepartment > 1 Then
                strFilter = " (PayCheckDate >= '" + datFirstDay.ToShortDateString + "' AND PayCheckDate <= '" + datPayDate + "') AND State = '" + Replace(strState, "'", "''") + "' AND PayrollType = " +
                            CStr(lnTypeOfPay) + " AND EmployeeDepartment = " + CStr(lnDepartment) + " AND Void = 'False' "
            Else
                strFilter = " (PayCheckDate >= '" + datFirstDay.ToShortDateString + "' AND PayCheckDate <= '" + datPayDate + "') AND State = '" + Replace(strState, "'", "''") + "' AND PayrollType = " +
                            CStr(lnTypeOfPay) + " AND Void = 'False' "
            End If
        Else
            If lnDepartment > 1 Then
                strFilter = " (PayCheckDate >= '" + datFirstDay.ToShortDateString + "' AND PayCheckDate <= '" + datPayDate + "') AND State = '" + Replace(strState, "'", "''") + "' AND EmployeeDepartment = " +
                            CStr(lnDepartment) + " AND Void = 'False' "
            Else
                strFilter = " (PayCheckDate >= '" + datFirstDay.ToShortDateString + "' AND PayCheckDate <= '" + datPayDate + "') AND State = '" + Replace(strState, "'", "''") + "' AND Void = 'False' "
            End If
        End If

        ' These check headers are looked up again below, but only when a pay type or department
        ' filter is set.
        Dim dtPayrollChecks As DataTable = QueryDatabaseForTable(COMPANY_NAME, strFilter)
        ' ============================================================================
        ' CHECK FOR EMPLOYEE SELECTION
        ' ============================================================================
        If strEmployeeID.Length = 0 Then
            ' An employee ID takes priority over the employee type. With neither, every entry that
            ' is not void is read.
            Select Case strTypeOfEmployee.Length > 0
                Case True
                    Dim datPayrollTypes As New List(Of String)(New String() {EMPLOYEES, LABOR, SUBCO, VENDORS})
                    ' The list position is the PayrollType code, e.g. LABOR gives 1 and VENDORS
                    ' gives 3. A type not in the list gives -1.
                    Dim index = datPayrollTypes.FindIndex(Function(value) value = strTypeOfEmployee)
                    strFilter = "PayrollType = " & CStr(index) & " AND Void = 'False' "
                Case False
                    strFilter = "Void = 'False' "
            End Select
        Else
            strFilter = "EmployeeID = '" & Replace(strEmployeeID, "'", "''") & "' AND Void = 'False' "
        End If

        ' ============================================================================
        '
        ' QUERY ALL RECORDS FOR EMPLOYEE(S)
        '
        ' ============================================================================
        Dim rwDataRows As DataRow()
        Dim strEntryKey As String = ""

        ' Entries matching the employee or type selection. Each check row below is kept only if
        ' its EntryKey is found here.
        Dim dtEntries As DataTable = QueryDatabaseForTable(PAYROLL_ENTRIES, strFilter)

        Dim blnDisplayRecord As Boolean = True
        Dim strThisWeeksWork As String = String.Empty

        Dim decTotalHours As Decimal = 0
        Dim decTotalTaxHours As Decimal = 0
        Dim decAmount As Decimal = 0

        ' ============================================================================
        '
        ' READ ALL RECORDS FROM PAYROLL CHECK SUBTABLE
        '
        ' ============================================================================
        strFilter = "PayCheckDate >= '" + datFirstDay.ToShortDateString + "' AND PayCheckDate <= '" + datPayDate + "'"

        Using sqlConn As New SqlCeConnection(Utility.g_strConnectionString)
            Using sqlCmd As New SqlCeCommand(strFilter, sqlConn)
                sqlConn.Open()
                Try
                    Using rdr As SqlCeDataReader = sqlCmd.ExecuteReader()
                        While rdr.Read()
                            strEntryKey = "EntryKey = " + rdr.Item("EntryKey").ToString()
                            rwDataRows = dtEntries.Select(strEntryKey)

                            ' Check rows with no matching entry are skipped, which applies the
                            ' employee and type selection in memory.
                            If rwDataRows.Length <> 0 Then
                                ' The payroll ID is the first column of the first matching entry.
                                strPayrollID = rwDataRows(0).Item(0) & ""
                                blnDisplayRecord = True
                                ' When neither filter is set, dtPayrollChecks is not consulted and
                                ' every matched entry is shown.
                                If lnTypeOfPay <> 0 Or lnDepartment > 1 Then
                                    strEntryKey = "PayrollCheckKey = " + rdr.Item("PayrollCheckKey").ToString()
                                    rwIsEmployeeRecord = dtPayrollChecks.Select(strEntryKey, "PayCheckDate")

                                    If rwIsEmployeeRecord.Length = 0 Then
                                        blnDisplayRecord = False
                                    End If
                                End If

                                If blnDisplayRecord Then
                                    ' After Rows.Add the new row is always the last one, at
                                    ' Rows.Count - 1.
                                    fg.Rows.Add()
                                    fg.Item(fg.Rows.Count - 1, 1) = rdr.Item("EntryKey")
                                    fg.Item(fg.Rows.Count - 1, 2) = rdr.Item("Column2").ToString()
                                    fg.Item(fg.Rows.Count - 1, 3) = rdr.Item("Column3").ToString()
                                    fg.Item(fg.Rows.Count - 1, 4) = strPayrollID
                                    ' Codes 0 to 3 get a label. Any other code leaves column 5
                                    ' unset.
                                    Select Case rdr.Item("TypeOfPayment")
                                        Case 0
                                            fg.Item(fg.Rows.Count - 1, 5) = ""
                                        Case 1
                                            fg.Item(fg.Rows.Count - 1, 5) = "Deduction"
                                        Case 2
                                            fg.Item(fg.Rows.Count - 1, 5) = "W. ADDITION"
                                        Case 3
                                            fg.Item(fg.Rows.Count - 1, 5) = "NON-W. ADD"
                                    End Select
                                    fg.Item(fg.Rows.Count - 1, 6) = rdr.Item("GrossAmount")
                                    fg.Item(fg.Rows.Count - 1, 7) = rdr.Item("NetAmount")
                                End If
                            End If
                        End While
                    End Using
                Catch e As Exception
                    ' On an error the message is shown and the rows added so far stay in the grid.
                    MsgBox(e.Message)
                Finally
                    ' Closing here runs before the Using blocks dispose the command and
                    ' connection.
                    sqlConn.Close()
                End Try
            End Using
        End Using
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
