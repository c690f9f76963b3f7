' Totals seven numbered subject wage buckets (keys 0 to 6) for every employee with a paycheck
' between datFirstDay and datLastDay, and adds them into the caller's htSubjectWages. Paychecks,
' their detail lines, and the payroll-management and fringe-benefit settings are loaded once into
' DataTables. A reader over the distinct employees then drives a pass over each employee's
' paychecks from 1 January onward. Each detail line is sorted into buckets by employee and
' payroll-management flags: paychecks dated before datFirstDay only build up prior totals, while
' later ones add to the result, with buckets 1, 2 and 3 capped by a yearly limit and bucket 6
' taking what bucket 4 passes beyond a per-employee limit. Option Strict Off is needed because the
' buckets hold Object values that are added to and compared with DataRow items through late
' binding.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports C1.C1Pdf
Partial Module Module_Calculation
    ''' <summary>
    ''' htSubjectWages must already exist: keys 0 to 6 are reset to 0 and then filled, so anything
    ''' the caller stored under those keys is replaced. The year of datFirstDay sets the start of
    ''' the prior-total window and both limits. intEmployeeType only filters the fringe-benefit
    ''' settings table, which decides which employees are counted at all.
    ''' </summary>
    Friend Sub GetSubjectWagesInformation(ByVal datFirstDay As Date, ByVal datLastDay As Date, _
                                        ByRef htSubjectWages As Hashtable, _
                              Optional ByVal intEmployeeType As PR_EmployeeType = PR_EmployeeType._941)

        'Returns the subject wages
        'This function will get all paycheck information of the year and add the subject wages part

        Dim strSQL As String = String.Empty
        ' Paychecks are loaded from the start of the year rather than from datFirstDay, so pay
        ' earlier in the year still counts toward the limits even though it never reaches the
        ' result.
        Dim datFirstDayOfYear As Date = New Date(datFirstDay.Year, 1, 1)
        Dim dt_PayChecks As DataTable
        Dim dt_YmPayChecksDetail As DataTable
        Dim dt_YmPayrollManagement As DataTable
        Dim dt_YmPayrollManagement_II As DataTable
        Dim dt_YmPayrollManagement_III As DataTable
        Dim row_CurrentEmployee() As DataRow
        Dim row_PayChecks() As DataRow
        Dim row_currentPayCheck() As DataRow
        Dim row_currentPayCheckDetail() As DataRow
        Dim strEmployeeName As String
        Dim blnHasRetirementYes As Boolean
        Dim blnHasPensionYes As Boolean
        Dim decEmployeeFICALimit As Decimal
        Dim decEmployeeHiMedicareLimit As Decimal
        Dim decEmployeeFUTALimit As Decimal

        'Cumulative subject wages
        Dim htAmount_Cumulative As Hashtable
        Dim htAmount_Paycheck As Hashtable
        Dim intIndex As Integer
        Dim intIndex_Cumulative As Integer
        Dim intIndex_PayDay As Integer


        ' Dates go into the SQL as invariant yyyy-MM-dd text, so the comparison does not depend on
        ' the machine's culture. The Order By is not relied on later, since the per-employee
        ' Select below re-sorts by PayrollPeriodNo.
        strSQL = "Select * From PR_PayChecks Where CheckDay >= '" + datFirstDayOfYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) _
                    + "' And CheckDay <= '" + datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' Order by EmployeeName, CheckDay"

        dt_PayChecks = QueryDatabaseForTable("PR_PayChecks", strSQL)

        strSQL = "Select * From PR_PayChecks_Detail Where CheckDay >= '" + datFirstDayOfYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) _
                    + "' And CheckDay <= '" + datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' Order by EmployeeName, CheckDay"
        ' Detail lines use the same date window and are matched to their paycheck later by
        ' CheckId.
        dt_YmPayChecksDetail = QueryDatabaseForTable("QueryPccsd", strSQL)

        ' Management rows with TypeCheck 0 are looked up for detail lines whose IsVoid is true,
        ' and TypeCheck 1 rows serve the other lines.
        strSQL = "Select * From PR_PayrollManagement Where TypeCheck = 0 Order by EmployeeName"


        dt_YmPayrollManagement = QueryDatabaseForTable("QueryPrpr", strSQL)

        strSQL = "Select * From PR_PayrollManagement Where TypeCheck = 1 Order by EmployeeName"

        dt_YmPayrollManagement_II = QueryDatabaseForTable("PR_PayrollManagement", strSQL)

        strSQL = "Select * From PR_PayrollManagementSubjectWagesFringeBenefits " _
                 + " Where Type =" + CStr(intEmployeeType) + " Order by PayrollManagementId"
        dt_YmPayrollManagement_III = QueryDatabaseForTable("PR_PayrollManagementSubjectWagesFringeBenefits", strSQL)


        blnHasRetirementYes = False
        blnHasPensionYes = False

        strEmployeeName = String.Empty
        'Keeping the increment of amount per quaterly
        For intIndex = 0 To 6 Step 1
            ' The caller's table is cleared for keys 0 to 6 before any totals are added, so a
            ' repeated call with the same table does not accumulate.
            htSubjectWages(intIndex) = 0
        Next

        ' Only employees with a paycheck dated on or after datFirstDay drive the loop, and there
        ' is one reader row per such employee.
        strSQL = "Select Distinct EmployeeId, EmployeeName  From PR_PayChecks Where CheckDay >= '" + datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) _
                       + "' And CheckDay <= '" + datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' Order By EmployeeName "

        ' The connection and reader stay open for the whole employee loop; all other data is read
        ' from the DataTables loaded above through Select.
        Using sqlConnection As New SqlCeConnection(g_strConnectionString)
            Using sqlCmd As New SqlCeCommand(strSQL, sqlConnection)
                sqlConnection.Open()
                Try
                    decEmployeeFUTALimit = 0
                    decEmployeeHiMedicareLimit = 0
                    Dim htPreviousAmount As New Hashtable
                    ' decEmployeeHiMedicareLimit caps buckets 1, 2 and 3 and is the same for every
                    ' employee, so it is fetched once per call for the year of datFirstDay.
                    decEmployeeHiMedicareLimit = GetEmployerSocialSecurityTaxLimit(datFirstDay.Year)
                    decEmployeeFUTALimit = GetEmployerFUTATaxLimit(datFirstDay.Year)
                    Using sqlDataReader As SqlCeDataReader = sqlCmd.ExecuteReader()
                        While (sqlDataReader.Read())

                            ' The employee name is the only link from the reader to the settings
                            ' table (column Name) and to the paycheck table (column EmployeeName).
                            strEmployeeName = "Name='" + sqlDataReader("EmployeeName").ToString() + "'"

                            'Get information of current employee
                            row_CurrentEmployee = dt_YmPayrollManagement_III.Select(strEmployeeName)
                            ' Only the first matching settings row is used; with no match the
                            ' employee adds nothing to htSubjectWages.
                            If row_CurrentEmployee.Length <> 0 Then

                                ' Per-employee threshold used only for bucket 4: amounts in bucket
                                ' 4 beyond it are added to bucket 6 further down.
                                decEmployeeFICALimit = GetEmployeeHiMedicareWagesLimit(datFirstDay.Year, row_CurrentEmployee(0).Item(57))

                                'Keeping total amount in previous quaterly
                                htPreviousAmount = New Hashtable

                                'Keeping current amount in incrementing time
                                htAmount_Paycheck = New Hashtable

                                ' htPreviousAmount holds what already counted toward a limit this
                                ' year, and htAmount_Paycheck holds what goes into the result;
                                ' both start fresh for each employee, so limits are tracked per
                                ' person.
                                For intIndex = 0 To 6 Step 1
                                    htPreviousAmount(intIndex) = 0
                                    htAmount_Paycheck(intIndex) = 0
                                Next

                                strEmployeeName = "EmployeeName='" + sqlDataReader("EmployeeName").ToString() + "'"
                                ' Paychecks are processed in PayrollPeriodNo order, and the order
                                ' matters: the paycheck that crosses a limit gets only the part up
                                ' to the limit, and later ones get nothing for that bucket.
                                row_PayChecks = dt_PayChecks.Select(strEmployeeName, "PayrollPeriodNo")


                                ' When this column is null, the flag is False for this
                                ' employee.
                                If Not (IsDBNull(row_CurrentEmployee(0).Item(62))) Then
                                    ' Column 62 switches the sorting rules below: when True, a
                                    ' detail line counts for buckets 0, 1, 3 and 4 on the employee
                                    ' flags alone, without the management row's subject check.
                                    blnHasRetirementYes = row_CurrentEmployee(0).Item(62)
                                Else
                                    blnHasRetirementYes = False
                                End If

                                'Loop thru paychecks of each employee, begin from the first day of year
                                For intIndex_PayDay = 0 To row_PayChecks.GetUpperBound(0) Step 1

                                    'Retrieve current paycheck
                                    strEmployeeName = "CheckId='" + row_PayChecks(intIndex_PayDay).Item(0).ToString() + "'"
                                    ' Detail lines of this paycheck are matched by the paycheck's
                                    ' first column as CheckId and taken in Index order.
                                    row_currentPayCheck = dt_YmPayChecksDetail.Select(strEmployeeName, "Index")

                                    'Keeping cumulative wages of each paycheck
                                    'Employee - Paychecks made before current date in the same year 
                                    'were processed and keeping Cumulative-Wages into Current-Wages
                                    htAmount_Cumulative = New Hashtable
                                    For intIndex_Cumulative = 0 To 6 Step 1
                                        ' Bucket totals for this one paycheck are reset per
                                        ' paycheck, then either added to the prior totals or
                                        ' passed through the limit checks.
                                        htAmount_Cumulative(intIndex_Cumulative) = 0
                                    Next

                                    ''Process the money amount of current paycheck
                                    ''Corresponding with its detail 
                                    For intIndexDetail As Integer = 0 To row_currentPayCheck.GetUpperBound(0) Step 1
                                        ' The two branches read different management tables and
                                        ' columns: IsVoid true uses the TypeCheck 0 row keyed by
                                        ' PayrollManagementId, otherwise the TypeCheck 1 row keyed
                                        ' by column 19.
                                        If CBool(row_currentPayCheck(intIndexDetail).Item("IsVoid")) Then

                                            'Get Payroll-Management by its ID
                                            strEmployeeName = "PayrollManagementId='" + row_currentPayCheck(intIndexDetail).Item("PayrollManagementId").ToString() + "'"
                                            ' A matching row is expected here; the non-retirement
                                            ' rules and the column 9 and 10 checks read its first
                                            ' row.
                                            row_currentPayCheckDetail = dt_YmPayrollManagement.Select(strEmployeeName)

                                            If blnHasRetirementYes = True Then

                                                If CBool(row_CurrentEmployee(0).Item("IsSubjectWageFICA")) Then
                                                    htAmount_Cumulative(0) = htAmount_Cumulative(0) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If

                                                If CBool(row_CurrentEmployee(0).Item("IsSubjectWageMedicare")) Then
                                                    ' Medicare-flagged amounts with TypeIncome 5 or 6 go
                                                    ' to bucket 3 instead of bucket 1, so the two can be
                                                    ' weighed separately against the shared limit below.
                                                    If row_currentPayCheck(intIndexDetail).Item("TypeIncome") = 5 _
                                                        Or row_currentPayCheck(intIndexDetail).Item("TypeIncome") = 6 _
                                                        Then
                                                        htAmount_Cumulative(3) = htAmount_Cumulative(3) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                    Else
                                                        htAmount_Cumulative(1) = htAmount_Cumulative(1) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                    End If
                                                End If

                                                If CBool(row_CurrentEmployee(0).Item("IsSubjectWageFUTA")) Then
                                                    htAmount_Cumulative(4) = htAmount_Cumulative(4) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If
                                            Else
                                                ' Both operands of And are evaluated and combined
                                                ' late-bound; the line counts only when the employee
                                                ' flag and the management row's IsSubject are both
                                                ' true.
                                                If row_CurrentEmployee(0).Item("IsSubjectWageFICA") And _
                                                   row_currentPayCheckDetail(0).Item("IsSubject") Then
                                                    htAmount_Cumulative(0) = htAmount_Cumulative(0) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If

                                                If row_CurrentEmployee(0).Item("IsSubjectWageMedicare") And _
                                                   row_currentPayCheckDetail(0).Item("IsSubject") Then
                                                    If row_currentPayCheck(intIndexDetail).Item("TypeIncome") = 5 _
                                                       Or row_currentPayCheck(intIndexDetail).Item("TypeIncome") = 6 _
                                                       Then
                                                        htAmount_Cumulative(3) = htAmount_Cumulative(3) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                    Else
                                                        htAmount_Cumulative(1) = htAmount_Cumulative(1) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                    End If
                                                End If

                                                If row_CurrentEmployee(0).Item("IsSubjectWageFUTA") And _
                                                   row_currentPayCheckDetail(0).Item("IsSubject") Then
                                                    htAmount_Cumulative(4) = htAmount_Cumulative(4) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If

                                            End If

                                            ' When column 5 of the settings row is 3, buckets 2
                                            ' and 5 follow the employee's columns 14 and 16;
                                            ' otherwise they follow columns 9 and 10 of the
                                            ' management row.
                                            If row_CurrentEmployee(0).Item(5) = 3 Then
                                                If CBool(row_CurrentEmployee(0).Item(14)) Then
                                                    htAmount_Cumulative(2) = htAmount_Cumulative(2) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If
                                                If CBool(row_CurrentEmployee(0).Item(16)) Then
                                                    htAmount_Cumulative(5) = htAmount_Cumulative(5) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If
                                            Else
                                                If CBool(row_currentPayCheckDetail(0).Item(9)) Then
                                                    htAmount_Cumulative(2) = htAmount_Cumulative(2) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If

                                                If CBool(row_currentPayCheckDetail(0).Item(10)) Then
                                                    htAmount_Cumulative(5) = htAmount_Cumulative(5) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If
                                            End If

                                        Else

                                            'Get Payroll-Management by its ID
                                            strEmployeeName = "PayrollManagementId='" + row_currentPayCheck(intIndexDetail).Item(19).ToString() + "'"
                                            row_currentPayCheckDetail = dt_YmPayrollManagement_II.Select(strEmployeeName)
                                            ' blnHasPensionYes is True unless column 1 of the
                                            ' management row is 2. The tests below compare
                                            ' management and employee columns with this flag, so a
                                            ' line counts when the column equals it, whether the
                                            ' flag is true or false.
                                            blnHasPensionYes = CBool(IIf(row_currentPayCheckDetail(0).Item(1) = 2, False, True))
                                            ' In this branch Medicare-flagged amounts always go to
                                            ' bucket 1; the TypeIncome split into bucket 3 is made
                                            ' only in the IsVoid branch, and nothing here adds to
                                            ' bucket 4 directly.
                                            If blnHasRetirementYes = True Then

                                                If CBool(row_CurrentEmployee(0).Item("IsSubjectWageFICA")) Then
                                                    htAmount_Cumulative(0) = htAmount_Cumulative(0) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If

                                                If CBool(row_CurrentEmployee(0).Item("IsSubjectWageMedicare")) Then
                                                    htAmount_Cumulative(1) = htAmount_Cumulative(1) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If
                                            Else
                                                If (row_CurrentEmployee(0).Item("IsSubjectWageFICA") And _
                                                   row_currentPayCheckDetail(0).Item("SubjectWageItemNumber") = blnHasPensionYes) Then
                                                    htAmount_Cumulative(0) = htAmount_Cumulative(0) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If

                                                If (row_CurrentEmployee(0).Item("IsSubjectWageMedicare") And _
                                                     row_currentPayCheckDetail(0).Item("SubjectWageItemNumber") = blnHasPensionYes) Then
                                                    htAmount_Cumulative(1) = htAmount_Cumulative(1) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If

                                            End If

                                            ' Same choice as in the IsVoid branch, but it reads
                                            ' the TypeEmployee column by name and compares
                                            ' employee column 14 and HasFringeBenefit, or columns
                                            ' 11 and 12 of the management row, with
                                            ' blnHasPensionYes.
                                            If row_CurrentEmployee(0).Item("TypeEmployee") = 3 Then
                                                If row_CurrentEmployee(0).Item(14) = blnHasPensionYes Then
                                                    htAmount_Cumulative(2) = htAmount_Cumulative(2) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If
                                                If row_CurrentEmployee(0).Item("HasFringeBenefit") = blnHasPensionYes Then
                                                    htAmount_Cumulative(5) = htAmount_Cumulative(5) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If
                                            Else
                                                If row_currentPayCheckDetail(0).Item(11) = blnHasPensionYes Then
                                                    htAmount_Cumulative(2) = htAmount_Cumulative(2) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If

                                                If row_currentPayCheckDetail(0).Item(12) = blnHasPensionYes Then
                                                    htAmount_Cumulative(5) = htAmount_Cumulative(5) + row_currentPayCheck(intIndexDetail).Item("Amount")
                                                End If
                                            End If

                                        End If

                                        'Keeping Cumulative Wages of federal unemployment into EIC part
                                        htAmount_Cumulative(4) = htAmount_Cumulative(2)
                                    Next

                                    'Check paycheck is in the first quarterly of year or not
                                    If row_PayChecks(intIndex_PayDay).Item(3) < datFirstDay Then
                                        '================================================
                                        'If this paycheck in previous of first quaterly
                                        'Cumulative-Wages are added into Previous-Wages
                                        '================================================
                                        For intIndexPayDay_c941 As Integer = 0 To 6 Step 1
                                            ' Paychecks dated before datFirstDay (column 3 of the
                                            ' paycheck row) only add all seven buckets to the
                                            ' prior totals, uncapped; they never reach
                                            ' htAmount_Paycheck.
                                            htPreviousAmount(intIndexPayDay_c941) = htPreviousAmount(intIndexPayDay_c941) + htAmount_Cumulative(intIndexPayDay_c941)
                                        Next

                                    Else
                                        'section 2. Employee wages, tips, and other compensation (line 2)
                                        'To prepare section 2 of your Forms 941, you can use your payroll cards
                                        htAmount_Paycheck(0) = htAmount_Paycheck(0) + htAmount_Cumulative(0)
                                        ' Buckets 0, 4 and 5 pass to the result in full, with no
                                        ' limit.
                                        htAmount_Paycheck(5) = htAmount_Paycheck(5) + htAmount_Cumulative(5)
                                        ' Bucket 4 equals bucket 2 here, because each detail line
                                        ' ends by copying bucket 2 over bucket 4, so what was
                                        ' added to bucket 4 under the FUTA flag does not survive.
                                        htAmount_Paycheck(4) = htAmount_Paycheck(4) + htAmount_Cumulative(4)

                                        'section 3. Taxable social security and Medicare wages (lines 3, 5a, 5b, 5c)

                                        'Med_Pension is > 0 then continue checking Medicare
                                        If htAmount_Cumulative(3) > 0 Then

                                            ' Buckets 1 and 3 share one limit: the sum of prior
                                            ' buckets 1 and 3 is compared with
                                            ' decEmployeeHiMedicareLimit. This capping runs only
                                            ' when both are positive; if bucket 1 is zero, bucket
                                            ' 3 goes to the result in full and the prior totals do
                                            ' not change.
                                            If htAmount_Cumulative(1) > 0 Then

                                                'Previous wages already reached the limit
                                                If ((htPreviousAmount(1) + htPreviousAmount(3)) >= decEmployeeHiMedicareLimit) Then
                                                    ' The limit is already reached, so this paycheck's
                                                    ' bucket 3 is dropped, bucket 1 is not added, and
                                                    ' the prior totals stay as they are.
                                                    htAmount_Cumulative(3) = 0
                                                    htPreviousAmount(3) = htPreviousAmount(3) + htAmount_Cumulative(3)

                                                Else
                                                    'Check the total amount in previous and current is over the limit
                                                    If ((htPreviousAmount(1) + htPreviousAmount(3) + htAmount_Cumulative(1) + htAmount_Cumulative(3)) _
                                                                    <= decEmployeeHiMedicareLimit) Then

                                                        'Total amount in previous ara plused with current amount 
                                                        htAmount_Paycheck(1) = htAmount_Paycheck(1) + htAmount_Cumulative(1)
                                                        ' The whole paycheck fits under the limit, so both
                                                        ' buckets count and both prior totals grow.
                                                        htPreviousAmount(1) = htPreviousAmount(1) + htAmount_Cumulative(1)
                                                        htPreviousAmount(3) = htPreviousAmount(3) + htAmount_Cumulative(3)

                                                    Else
                                                        ' Crossing the limit: if bucket 3 alone would reach
                                                        ' it, only the room left is counted, as bucket 1,
                                                        ' and bucket 3 still passes in full below. Example
                                                        ' with limit 100, prior 1 = 60, prior 3 = 20 and
                                                        ' bucket 3 = 25: 20 goes to result bucket 1, prior 3
                                                        ' becomes 40, and 25 goes to result bucket 3.
                                                        If ((htPreviousAmount(1) + htPreviousAmount(3) + htAmount_Cumulative(3)) _
                                                                        >= decEmployeeHiMedicareLimit) Then
                                                            htAmount_Paycheck(1) = htAmount_Paycheck(1) + _
                                                                    (decEmployeeHiMedicareLimit - (htPreviousAmount(1) + htPreviousAmount(3)))
                                                            ' The right side is evaluated before the assignment,
                                                            ' so prior 3 becomes the limit minus prior 1, and
                                                            ' prior 1 plus prior 3 then equals the limit.
                                                            htPreviousAmount(3) = htPreviousAmount(3) + _
                                                                    (decEmployeeHiMedicareLimit - (htPreviousAmount(1) + htPreviousAmount(3)))
                                                            htAmount_Cumulative(1) = 0
                                                        Else
                                                            ' Otherwise the room left goes to result bucket 1
                                                            ' and bucket 3 is dropped. Example: limit 100, prior
                                                            ' 1 = 60, prior 3 = 20, bucket 1 = 30, bucket 3 =
                                                            ' 10: 80 + 40 = 120 exceeds 100 but 80 + 10 = 90
                                                            ' does not, so 20 goes to result bucket 1, prior 1
                                                            ' becomes 80 and bucket 3 adds nothing.
                                                            htAmount_Paycheck(1) = htAmount_Paycheck(1) + _
                                                                    (decEmployeeHiMedicareLimit - (htPreviousAmount(1) + htPreviousAmount(3)))
                                                            htPreviousAmount(1) = htPreviousAmount(1) + _
                                                                    (decEmployeeHiMedicareLimit - (htPreviousAmount(1) + htPreviousAmount(3)))
                                                            htAmount_Cumulative(3) = 0
                                                        End If

                                                    End If

                                                End If
                                            End If

                                            ' Bucket 3 after the checks above is zero when
                                            ' dropped, otherwise its full amount.
                                            htAmount_Paycheck(3) = htAmount_Paycheck(3) + htAmount_Cumulative(3)

                                        Else
                                            ' Without bucket 3, bucket 1 alone is capped against
                                            ' the limit.
                                            If htAmount_Cumulative(1) > 0 Then

                                                'Check previous amount is more than or equal the limit
                                                If (htPreviousAmount(1) >= decEmployeeHiMedicareLimit) Then
                                                    'not subject
                                                Else
                                                    If (htPreviousAmount(1) + htAmount_Cumulative(1) <= decEmployeeHiMedicareLimit) Then
                                                        htAmount_Paycheck(1) = htAmount_Paycheck(1) + htAmount_Cumulative(1)
                                                        htPreviousAmount(1) = htPreviousAmount(1) + htAmount_Cumulative(1)
                                                    Else
                                                        ' Only the part up to the limit counts. Example:
                                                        ' limit 100, prior 1 = 90, bucket 1 = 25: 10 goes to
                                                        ' the result and prior 1 becomes 100, so later
                                                        ' paychecks add nothing to bucket 1.
                                                        htAmount_Paycheck(1) = htAmount_Paycheck(1) + (decEmployeeHiMedicareLimit - htPreviousAmount(1))
                                                        htPreviousAmount(1) = htPreviousAmount(1) + (decEmployeeHiMedicareLimit - htPreviousAmount(1))
                                                    End If
                                                End If

                                            End If

                                        End If

                                        'process secton 4 where id = 2
                                        If htAmount_Cumulative(2) > 0 Then
                                            ' Bucket 2 is capped separately against the same
                                            ' limit, with its own prior total, in the same way as
                                            ' bucket 1 alone.
                                            If htPreviousAmount(2) >= decEmployeeHiMedicareLimit Then
                                                'not subject
                                            Else
                                                If ((htPreviousAmount(2) + htAmount_Cumulative(2)) <= decEmployeeHiMedicareLimit) Then
                                                    htAmount_Paycheck(2) = htAmount_Paycheck(2) + htAmount_Cumulative(2)
                                                    htPreviousAmount(2) = htPreviousAmount(2) + htAmount_Cumulative(2)
                                                Else
                                                    htAmount_Paycheck(2) = htAmount_Paycheck(2) + (decEmployeeHiMedicareLimit - htPreviousAmount(2))
                                                    htPreviousAmount(2) = htPreviousAmount(2) + (decEmployeeHiMedicareLimit - htPreviousAmount(2))
                                                End If
                                            End If

                                        End If


                                        If htAmount_Cumulative(4) > 0 Then
                                            ' Bucket 4 was already added to the result in full;
                                            ' here only the part beyond decEmployeeFICALimit goes
                                            ' to bucket 6. Example: limit 200, prior 4 = 150,
                                            ' bucket 4 = 80: 30 goes to bucket 6 and prior 4
                                            ' becomes 230, so a later bucket 4 of 50 adds all 50
                                            ' to bucket 6.
                                            If (htPreviousAmount(4) >= decEmployeeFICALimit) Then
                                                htAmount_Paycheck(6) = htAmount_Paycheck(6) + htAmount_Cumulative(4)

                                            ElseIf (htPreviousAmount(4) + htAmount_Cumulative(4)) > decEmployeeFICALimit Then
                                                htAmount_Paycheck(6) = htAmount_Paycheck(6) + ((htPreviousAmount(4) + htAmount_Cumulative(4)) - decEmployeeFICALimit)
                                            End If
                                            ' Prior 4 grows by the full amount, not capped at the
                                            ' limit, so once past the limit every later amount
                                            ' counts in full as excess.
                                            htPreviousAmount(4) = htPreviousAmount(4) + htAmount_Cumulative(4)

                                        End If


                                    End If


                                Next


                                'increment into total amount
                                For intIndexPayDay_c941 As Integer = 0 To 6 Step 1
                                    ' Each employee's result buckets are added to the caller's
                                    ' totals only after all of that employee's paychecks are done.
                                    htSubjectWages(intIndexPayDay_c941) = htSubjectWages(intIndexPayDay_c941) + htAmount_Paycheck(intIndexPayDay_c941)
                                Next

                            End If

                        End While
                    End Using
                Catch ex As Exception
                    ' The error is shown and then passed on to the caller.
                    MsgBox(ex.Message)
                    ' Throw without an argument keeps the original stack trace. Totals already
                    ' added stay in place, so htSubjectWages may hold amounts for the employees
                    ' processed before the error.
                    Throw
                Finally
                    ' The connection is closed on both the success and the error path, before the
                    ' Using block disposes it.
                    sqlConnection.Close()
                End Try
            End Using
        End Using


    End Sub

End Module
