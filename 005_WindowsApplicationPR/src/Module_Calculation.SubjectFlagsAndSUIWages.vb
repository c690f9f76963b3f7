' Supplies payroll tax logic with two answers: whether a pay type or pre-tax deduction is subject
' to a given tax, and how much state-subject wage each employee contributes to a quarter's SUI
' base. The flag lookups read one row through the data context and map the requested subject to a
' column, turning any failure into False. The SUI method loads the year-to-date deduction rows,
' the state's payroll deduction rows, totals and employees into DataTables, then walks the
' quarter's payroll rows with a SqlCe reader. For each employee it adds up the qualifying state
' amounts per pay period and caps the quarter's portion at the SUI wage limit, counting earlier
' periods toward that limit.
Imports System.Data.SqlServerCe

Partial Module Module_Calculation
    ''' <summary>
    ''' Finds the pay type whose IdDescription equals strID as a number and returns its flag for the
    ''' requested subject. First throws when no row matches, and CDbl throws on a non-numeric id;
    ''' both reach the Catch and give False, as does any subject not listed in the Select Case.
    ''' </summary>
    Friend Function GetPayTypeSubjectFlag(ByVal strID As String, SubjectType As PR_Subject) As Boolean
        Dim blo As Boolean = False
        Try
            Using _db As New MyDatabaseContext(g_strConnectionString)
            _db.ObjectTrackingEnabled = False
            Dim pay_code = (From pt In _db.PR_PayType Where pt.IdDescription = CDbl(strID)).First
            If pay_code IsNot Nothing Then
                Select Case SubjectType
                    Case PR_Subject._FWT
                        blo = CBool(pay_code.FWT)
                    Case PR_Subject._SWT
                        blo = CBool(pay_code.SWT)
                    Case PR_Subject._Medicare
                        blo = CBool(pay_code.MED)
                    Case PR_Subject._SocialSecurity
                        blo = CBool(pay_code.FICA)
                    ' The state other answer is taken from the SDI column.
                    Case PR_Subject._StateOther
                        blo = CBool(pay_code.SDI)
                    Case PR_Subject._City
                        blo = CBool(pay_code.Local)
                    Case PR_Subject._OCity
                        blo = CBool(pay_code.OLocal)
                    Case PR_Subject._WC
                        blo = CBool(pay_code.WC)
                End Select
            End If
            End Using
            Return blo
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same lookup against pre-tax deductions, but FirstOrDefault turns a missing row into Nothing,
    ''' so the answer is False without an exception. Only workers' comp (_WC) is answered here;
    ''' every other subject yields False.
    ''' </summary>
    Friend Function GetPreTaxSubjectFlag(ByVal strID As String, SubjectType As PR_Subject) As Boolean
        Dim blo As Boolean = False
        Try
            Using _db As New MyDatabaseContext(g_strConnectionString)
            _db.ObjectTrackingEnabled = False
            Dim pre_id = (From pt In _db.PR_PreTaxDeduction Where pt.IdDescription = CDbl(strID)).FirstOrDefault
            If pre_id IsNot Nothing Then
                Select Case SubjectType
                    Case PR_Subject._WC
                        blo = CBool(pre_id.WC)
                End Select
            End If
            End Using
            Return blo
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the summed SUI subject wages of the quarter for strState, optionally for one
    ''' employee. With the default cap of 0, the first cap branch is taken whenever the running
    ''' balance is zero or more, so nothing is added.
    ''' </summary>
    Friend Function GetStateSubjestWagesForSUI(datQuarterFirstDay As Date, datQuarterLastDay As Date, strState As String, Optional dblSUIMaxSubjectWages As Decimal = 0, Optional strEmployeeID As String = Nothing) As Decimal
        Dim dblTotalPayrollCashTips As Decimal = 0
        Dim decTotal As Decimal = 0
        Dim decTotalSubjectWages As Decimal = 0
        Dim decOldBalance As Decimal = 0
        Dim blnTotalDrawer As Boolean = True          'Flag to pay percent. 
        Dim rowQuarterlyDeduction() As DataRow
        Dim statePayroll() As DataRow, stateFWT() As DataRow, statetax() As DataRow, FWT() As DataRow
        Dim irow, jrow As Integer
        Dim datFirstDayThisYear As Date = New Date(datQuarterFirstDay.Year, 1, 1)
        Dim datAccumulateFrom As Object = Nothing
        Dim blnAreMembers_August6th As Object = Nothing
        Try
            Dim strSelect As String = String.Empty
            ' The window starts on January 1 rather than the quarter start so that pay periods
            ' from earlier quarters can build up each employee's balance toward the cap.
            strSelect += "SELECT * FROM PR_Deduction_Table " +
                         " WHERE ACCUM_EndDate >= '" + datFirstDayThisYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' AND " +
                               "ACCUM_EndDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "'" +
                               " ORDER BY ACCUM_EndDate, EmployeeNumber, ACCUM_Type"
            Dim dtDeduction As DataTable = QueryDatabaseForTable("PR_Deduction_Table", strSelect)
            ' Only this table is restricted to strState, so it decides which amounts count;
            ' doubling apostrophes keeps the state code inside its SQL literal.
            strSelect = "SELECT * FROM PR_Payroll_Deduction_Table" +
                            " WHERE AccumDeduct_EndDate >= '" + datFirstDayThisYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' AND " +
                                  "AccumDeduct_EndDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' AND " +
                                  "STATE = '" + Replace(strState, "'", "''") + "' " +
                            " ORDER BY AccumDeduct_EndDate, ACCUM_Type, EmployeeNumber, STATE"
            Dim dtPayrollDeduceTable As DataTable = QueryDatabaseForTable("PR_Previous_Payroll_Deduction_Table", strSelect)            'Along with state code.
            strSelect = "SELECT * FROM PR_Total_Table"
            Dim dtTotalTable As DataTable = QueryDatabaseForTable("PR_Total_Table", strSelect)
            strSelect = "SELECT * FROM PR_Employee_Table"       'Includes all employees. Because, on the old data, we don't know who is state employee. 
            Dim dtEmployee As DataTable = QueryDatabaseForTable("PR_Employee_Table", strSelect)
            strSelect = ""
            ' Rows of this table are looked up per employee below; an employee with no matching
            ' row here is skipped entirely, and its first row supplies the flags in columns 19 and
            ' 62.
            Dim dtQuarterlyDeduction As DataTable = QueryDatabaseForTable("", strSelect)
            Dim flagThisQuarter As Boolean = False
            Dim flagcontinous As Boolean = False
            Dim strFilter As String = String.Empty
            Dim sumforState, balanceState, sumform As Decimal
            Dim processedEmployees As New System.Collections.Generic.HashSet(Of String)

            ' The reader rows are not filtered by state; they only decide which employees are
            ' visited, and passing strEmployeeID narrows that to one employee.
            If Not IsNothing(strEmployeeID) Then
                strSelect = "SELECT * FROM PR_Payroll_Deduction_Table " +
                           " WHERE AccumDeduct_EndDate >= '" + datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' AND " +
                                 "AccumDeduct_EndDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' " +
                                 " AND EmployeeNumber = '" + Replace(strEmployeeID, "'", "''") + "'" +
                           " ORDER BY AccumDeduct_EndDate, ACCUM_Type, EmployeeNumber, STATE"
            Else
                strSelect = "SELECT * FROM PR_Payroll_Deduction_Table " +
                            " WHERE AccumDeduct_EndDate >= '" + datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' AND " +
                                  "AccumDeduct_EndDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "'" +
                            " ORDER BY AccumDeduct_EndDate, ACCUM_Type, EmployeeNumber, STATE"
            End If
            Dim reader As SqlCeDataReader
            Dim sqlConnect As New SqlCeConnection(g_strConnectionString)
            Using sqlConnect
                Dim sqlComm As New SqlCeCommand(strSelect, sqlConnect)
                Using sqlComm
                    sqlConnect.Open()
                    Try
                        reader = sqlComm.ExecuteReader()
                        Using (reader)
                            Do While reader.Read
                                strFilter = "EmployeeNumber = " + reader.Item("EmployeeNumber").ToString
                                rowQuarterlyDeduction = dtQuarterlyDeduction.Select(strFilter)
                                ' The reader returns many rows per employee, and HashSet.Add
                                ' returns False for a number already seen, so each employee is
                                ' totalled once. Because of AndAlso, an employee is marked only
                                ' after its quarterly row was found.
                                If rowQuarterlyDeduction.Length <> 0 AndAlso processedEmployees.Add(reader.Item("EmployeeNumber").ToString) Then
                                    sumforState = 0 : balanceState = 0
                                    strFilter = "EmployeeNumber = " + reader.Item("EmployeeNumber").ToString
                                    FWT = dtDeduction.Select(strFilter, "")
                                    flagcontinous = False
                                    ' A null in column 62 leaves the flag False, so the per-row
                                    ' conditions below then decide alone.
                                    If Not IsDBNull(rowQuarterlyDeduction(0).Item(62)) Then flagcontinous = CBool(rowQuarterlyDeduction(0).Item(62))
                                    For irow = 0 To FWT.GetUpperBound(0)
                                        ' The # literal in invariant MM/dd/yyyy form is how
                                        ' DataTable.Select compares dates; matching end date and
                                        ' type ties the state rows to this one pay period.
                                        strFilter = "EmployeeNumber =" + FWT(irow)(0).ToString + " AND AccumDeduct_EndDate = #" + CDate(FWT(irow).Item("ACCUM_EndDate")).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) + "# AND ACCUM_Type = " + FWT(irow).Item("ACCUM_Type").ToString
                                        statetax = dtPayrollDeduceTable.Select(strFilter, "EmployeeNumber")
                                        sumform = 0
                                        For jrow = 0 To statetax.GetUpperBound(0)
                                            ' Column 20 picks where the deciding flag comes from:
                                            ' the totals row for this type when true, the employee
                                            ' table otherwise. If either lookup finds no row,
                                            ' indexing (0) throws and ends up in the Catch below.
                                            If CBool(statetax(jrow)(20)) Then
                                                strFilter = "ACCUM_Type = " + statetax(jrow).Item(19).ToString
                                                statePayroll = dtTotalTable.Select(strFilter)
                                                ' The empty Then branch means the amount in column
                                                ' 11 is added only when column 19 of the quarterly
                                                ' row is true and either the continuous flag or
                                                ' column 5 of the totals row is true.
                                                If (rowQuarterlyDeduction(0).Item(19) AndAlso (flagcontinous Or statePayroll(0).Item(5))) = False Then
                                                Else
                                                    sumform += statetax(jrow).Item(11)
                                                End If
                                            Else
                                                strFilter = "ACCUM_Type = " + statetax(jrow).Item(19).ToString
                                                stateFWT = dtEmployee.Select(strFilter)
                                                ' Column 1 equal to 2 gives False, any other value
                                                ' True; column 7 must then equal that value unless
                                                ' the continuous flag is set.
                                                flagThisQuarter = CBool(IIf(stateFWT(0).Item(1) = 2, False, True))
                                                If (rowQuarterlyDeduction(0).Item(19) AndAlso (flagcontinous Or stateFWT(0).Item(7) = flagThisQuarter)) = False Then
                                                Else
                                                    sumform += statetax(jrow).Item(11)
                                                End If

                                            End If
                                        Next
                                        ' Periods ending before the quarter only raise the
                                        ' balance, so wages paid earlier in the year use up the
                                        ' cap without being counted in this quarter.
                                        If FWT(irow).Item(3) < datQuarterFirstDay Then
                                            balanceState += sumform
                                        Else
                                            If sumform > decimal.Zero Then
                                                ' Example with a cap of 7000 and an earlier balance
                                                ' of 6500: a period of 800 exceeds the cap when
                                                ' added, so only 500 is counted and the balance
                                                ' becomes 7000; any later period then falls into
                                                ' this first branch and adds nothing.
                                                If balanceState >= dblSUIMaxSubjectWages Then
                                                ElseIf balanceState + sumform <= dblSUIMaxSubjectWages Then
                                                    sumforState = sumforState + sumform
                                                    balanceState = balanceState + sumform
                                                Else
                                                    sumforState = sumforState + (dblSUIMaxSubjectWages - balanceState)
                                                    balanceState = balanceState + (dblSUIMaxSubjectWages - balanceState)
                                                End If
                                            End If

                                        End If
                                    Next
                                    ' Only the capped, in-quarter portion for this employee
                                    ' reaches the total.
                                    dblTotalPayrollCashTips += sumforState
                                End If
                            Loop
                        End Using
                    Catch ex As Exception
                        ' A read error is shown to the user and then passed to the caller.
                        MsgBox(ex.Message)
                        ' After the message, the connection is closed and the same exception is
                        ' rethrown, so the outer Catch also sees it and the caller gets the
                        ' exception rather than a value.
                        sqlConnect.Close()
                        Throw
                    End Try
                End Using
            End Using
            ' Reached only when every row was read without error.
            GetStateSubjestWagesForSUI = dblTotalPayrollCashTips
        Catch ex As Exception
            ' Any other failure, such as a failed table query or open, is passed to the caller.
            GetStateSubjestWagesForSUI = decimal.Zero
            Throw
        End Try

    End Function
End Module
