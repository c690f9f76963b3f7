''' <summary>
''' Builds the Illinois Schedule P report grids and opens the three Schedule P dialog forms. Each
''' grid routine first loads lookup tables into DataTables through QueryDatabaseForTable, and
''' through QueryQuarterForTable for the quarter-bound ones. It then streams rows from a SqlCe
''' reader. For each row whose employee belongs to the selected state, it filters those tables with
''' DataTable.Select and sums pay-line amounts. A grid row is added only when a sum is positive, and
''' encrypted employee text is decrypted with WELSANOR.MainSecurityManager and g_MSGText before it
''' is shown.
''' </summary>
Module Module_IL

#Region "Illinois Schedule P"

    ''' <summary>
    ''' Fills fg with rows built from transactions in the inclusive range datFirstDay to datLastDay.
    ''' Column 1 holds the name, column 2 the decrypted text from employee column 4, column 3 the
    ''' included pay-line amounts and column 4 the summed pay-code values. An lngEmployeeID of 0,
    ''' the default, loads every employee. Any other value limits the employee table to that
    ''' EmployeeID, so transactions of other employees find no match and add nothing.
    ''' </summary>
    Friend Sub IL_Schedule_P_Information(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid, datFirstDay As Date, datLastDay As Date, Optional lngEmployeeID As Int64 = 0)
        ' Clearing content keeps the grid's columns. Setting Rows.Count to 0 then removes every
        ' row, so Rows.Count - 1 below always points at the row just added.
        fg.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        fg.Rows.Count = 0

        Dim datRowInfo() As DataRow
        Dim datTimeEntry() As DataRow
        Dim datAdvPayInfo() As DataRow
        Dim datIncludeInfo() As DataRow
        ' g_strState is used as it is, both in the SQL filters on adv_paysetup and pay codes and
        ' in the column 51 check on each employee. IL_AddEmployeeSUIInfo instead converts it with
        ' GetStateCode first.
        Dim strState As String = g_strState
        Dim strEmployeeName As String = String.Empty
        Dim strEmpInfo2 As String = String.Empty
        Dim dtWhere As String = String.Empty

        'TimeEntryDetail
        dtWhere = "SELECT salary_employee.employeenum, salary_employee.FirstName, salary_employee.LastName, salary_employee.MiddleName, " _
                      & "salary_report_timeentrydetail.HoursIncluded, salary_employee.G_L_Number, salary_employee.EmployeeID, " _
                      & "salary_employee.MSG_EmployeeName, salary_employee.OUID, salary_employee.EmployeeName " _
                      & "FROM salary_report_timeentrydetail INNER JOIN " _
                      & "salary_employee ON salary_report_timeentrydetail.EmployeeID = salary_employee.EmployeeID " _
                      & "WHERE (salary_report_timeentrydetail.TransDate >= N'" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') " _
                      & "AND (salary_report_timeentrydetail.TransDate <= N'" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') "

        ' Dates go into this SQL as text in an invariant year-month-day form. Both ends of
        ' the range are inclusive.
        Dim dt_report_timeentrydetail As DataTable = QueryDatabaseForTable("salary_report_timeentrydetail", dtWhere)

        'AdvPayInfo
        dtWhere = "SELECT Sequence, Adv_PayInfoID, HoursIncluded, Advanced_PayTypeHourID FROM adv_paysetup " _
                     & "WHERE (TransDate >= N'" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') " _
                     & "AND (TransDate <= N'" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') " _
                     & "AND (State = N'" & strState & "') "

        ' adv_paysetup rows are later matched by PaycodeID and ordered by Sequence. Their column
        ' 11 is the amount that gets summed, and column 20 chooses which include table decides.
        Dim dt_adv_paysetup As DataTable = QueryDatabaseForTable("adv_paysetup", dtWhere)

        'Paycodes
        dtWhere = "SELECT salary_paycodesoutputmethods.Name, salary_report_paycode.PaycodeID, salary_report_paycode.AmountCaption, salary_paycodes.MSG_PaycodeName, salary_paycodes.MSG_PrintID " _
                     & "FROM salary_report_paycode INNER JOIN " _
                      & "salary_paycodes ON salary_report_paycode.PaycodeID = salary_paycodes.PaycodeID INNER JOIN " _
                      & "salary_paycodesoutputmethods ON salary_paycodes.OutputMethodID1 = salary_paycodesoutputmethods.OutputMethodID " _
                     & "WHERE (salary_report_paycode.TransDate >= N'" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') " _
                     & "AND (salary_report_paycode.TransDate <= N'" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') " _
                     & "AND (salary_report_paycode.ReportID = N'IL') AND salary_paycodesoutputmethods.Name <> N'' AND salary_paycodes.State = N'" & strState & "' " _
                     & "ORDER BY salary_paycodes.MSG_PrintID"

        Dim dt_report_paycode As DataTable = QueryDatabaseForTable("salary_paycode", dtWhere)

        'Illinois
        dtWhere = "SELECT Sequence, Include FROM salary_report_il"

        ' This table and the type-hour table below are loaded whole, with no filter, because each
        ' pay line looks up its include row by Adv_PayInfoID.
        Dim dt_report_il As DataTable = QueryDatabaseForTable("salary_report_il", dtWhere)

        'TypeHourInfo
        dtWhere = "SELECT SUI_Calculation FROM salary_typehourinfo"

        Dim dt_typehourinfo As DataTable = QueryDatabaseForTable("salary_typehourinfo", dtWhere)

        ' With no employee given, every employee joined to the password table is loaded. Otherwise
        ' the ID is written into the SQL as number text, so 42 becomes WHERE
        ' salary_employee.EmployeeID = 42.
        If lngEmployeeID = 0 Then
            dtWhere = "SELECT TaxStates, StartPayDayA, StartPayDayB, SUIState, salary_passwordtable.TerminationDate, salary_passwordtable.MSG_Null, " _
                       & "salary_employee.EmployeeNum, salary_employee.FirstName, salary_employee.LastName, salary_employee.MiddleName, " _
                       & "salary_employee.G_L_Number, salary_employee.EmployeeID, salary_employee.DivisionID, salary_employee.EmploymentStatus, salary_employee.DateHired, salary_employee.MSG_EmployeeName, salary_employee.OUID, salary_employee.EmployeeName " _
                       & "FROM salary_employee INNER JOIN " _
                       & "salary_passwordtable ON salary_employee.EmployeeNum = salary_passwordtable.EmployeeNum " _
                       & "ORDER BY salary_employee.EmployeeNum"
        Else
            dtWhere = "SELECT TaxStates, StartPayDayA, StartPayDayB, SUIState, salary_passwordtable.TerminationDate, salary_passwordtable.MSG_Null, " _
                        & "salary_employee.EmployeeNum, salary_employee.FirstName, salary_employee.LastName, salary_employee.MiddleName, " _
                        & "salary_employee.G_L_Number, salary_employee.EmployeeID, salary_employee.DivisionID, salary_employee.EmploymentStatus, salary_employee.DateHired, salary_employee.MSG_EmployeeName, salary_employee.ouid, salary_employee.EmployeeName " _
                        & "FROM salary_employee INNER JOIN " _
                        & "salary_passwordtable ON salary_employee.EmployeeNum = salary_passwordtable.EmployeeNum " _
                        & "WHERE salary_employee.EmployeeID = " & CStr(lngEmployeeID) _
                        & " ORDER BY salary_employee.EmployeeNum"
        End If

        Dim dt_employee As DataTable = QueryDatabaseForTable("salary_employee", dtWhere)

        ' bolIncludeInReport keeps its last value across pay lines. It is only compared in the
        ' same branch that has just assigned it from a matching row.
        Dim bolIncludeInReport As Boolean = False
        Dim strEmpInfo As String = String.Empty
        ' dblGrossPay and dblAmountTotal are reset for each qualifying transaction row. dblAmount
        ' is the per-time-entry subtotal that is added into them.
        Dim dblGrossPay As Decimal = 0
        Dim dblAmountTotal As Decimal = 0
        Dim dblAmount As Decimal = 0

        Dim m_SM As New WELSANOR.MainSecurityManager

        ' Only the reader's employeenum column is used below. The work runs once per transaction
        ' row in the date range, so one employee with several transactions is evaluated once for
        ' each of them.
        dtWhere = "SELECT salary_employee.LastName ,salary_employee.FirstName ,salary_employee.MiddleName ,salary_employee.MSG_LastName ,salary_employee.MSG_FirstName ,salary_employee.MSG_MiddleName , " _
                               & "salary_employee.MSG_EmployeeName, salary_employee.OUID, salary_employee.EmployeeName, " _
                               & "salary_employee.G_L_Number ,salary_employee.EmployeeNum, salary_employee.IsAgency , salary_employee.MSG_G_L_Number, salary_Employee.SS , salary_employee.ProcessYear , salary_employee.ProcessQuarter, " _
                               & "salary_report_transaction.Transdate, salary_report_transaction.TransAmount ,salary_report_transaction.PaycodeID , salary_report_transaction.PP ,salary_report_transaction.HourTypeID , salary_report_transaction.SecondaryAmount , salary_report_transaction.TaxState , salary_report_transaction.SUIState " _
                               & "FROM salary_report_transaction INNER JOIN salary_employee ON salary_report_transaction.EmployeeNum = salary_employee.EmployeeNum " _
                               & "WHERE salary_report_transaction.TransDate >= N'" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND salary_report_transaction.TransDate <= N'" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' "

        Using cn As New SqlServerCe.SqlCeConnection(g_strConnectionString)
            Using cmd As New SqlServerCe.SqlCeCommand(dtWhere, cn)
                Try
                    cn.Open()
                    Using dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader()

                        While dr.Read
                            strEmpInfo = "EmployeeNum = " & dr.Item("employeenum").ToString
                            ' The employee number is inserted unquoted into the Select filter, so
                            ' it is compared as a number. Only the first match, datRowInfo(0), is
                            ' used.
                            datRowInfo = dt_employee.Select(strEmpInfo)

                            If datRowInfo.Length <> 0 Then
                                ' Columns are read by position. The row qualifies only when column
                                ' 17 is true and column 51 equals strState; a row that fails
                                ' either test adds nothing to the grid.
                                If datRowInfo(0).Item(17) AndAlso datRowInfo(0).Item(51) = strState Then
                                    dblGrossPay = 0
                                    dblAmountTotal = 0

                                    strEmpInfo2 = ""

                                    ' Get Employee Name
                                    If Not IsDBNull(datRowInfo(0).Item(3)) Then
                                        ' With column 3 present the name reads "col2, col3 col1",
                                        ' and with it null it reads "col2 col1". For example, X, Y
                                        ' and Z in columns 2, 3 and 1 give "X, Y Z", or "X Z" when
                                        ' column 3 is null.
                                        strEmployeeName = CStr(datRowInfo(0).Item(2) & ", " & datRowInfo(0).Item(3) & " " & datRowInfo(0).Item(1))
                                    Else
                                        strEmployeeName = CStr(datRowInfo(0).Item(2) & " " & datRowInfo(0).Item(1))
                                    End If

                                    ' Column 4 holds encrypted text that is decrypted only when
                                    ' the grid row is written. A null leaves strEmpInfo2 empty and
                                    ' grid column 2 blank.
                                    If Not IsDBNull(datRowInfo(0).Item(4)) Then
                                        strEmpInfo2 = CStr(datRowInfo(0).Item(4))
                                    End If

                                    Dim hshPayperiod As New Hashtable
                                    Dim hshPayperiod2 As New Hashtable
                                    hshPayperiod(0) = 0
                                    hshPayperiod2(0) = 0

                                    strEmpInfo = "employeenum = " & dr.Item("employeenum").ToString
                                    ' These are the employee's time entries, oldest TransDate
                                    ' first. An empty result gives GetUpperBound(0) = -1, so the
                                    ' loop does not run and both totals stay 0.
                                    datTimeEntry = dt_report_timeentrydetail.Select(strEmpInfo, "TransDate")

                                    For lngLoop = 0 To datTimeEntry.GetUpperBound(0)
                                        strEmpInfo = "PaycodeID = " & datTimeEntry(lngLoop).Item(0).ToString
                                        ' These are the pay lines for the time entry's column-0
                                        ' value, in Sequence order.
                                        datAdvPayInfo = dt_adv_paysetup.Select(strEmpInfo, "Sequence")

                                        dblAmount = 0

                                        For lngCnt = 0 To datAdvPayInfo.GetUpperBound(0)
                                            ' Column 20 chooses the include source. True looks up
                                            ' the description in column 19 in the Illinois table
                                            ' and uses its column 4 flag; False uses the type-hour
                                            ' table.
                                            If CBool(datAdvPayInfo(lngCnt).Item(20)) Then
                                                strEmpInfo = "Adv_PayInfoID = " & datAdvPayInfo(lngCnt).Item(19).ToString
                                                datIncludeInfo = dt_report_il.Select(strEmpInfo)

                                                ' Index 0 is read only when at least one row
                                                ' matches, so an empty match adds nothing.
                                                If datIncludeInfo.Length <> 0 AndAlso CBool(datIncludeInfo(0).Item(4)) Then
                                                    dblAmount += datAdvPayInfo(lngCnt).Item(11)
                                                End If
                                            Else
                                                strEmpInfo = "Adv_PayInfoID = " & datAdvPayInfo(lngCnt).Item(19).ToString
                                                datIncludeInfo = dt_typehourinfo.Select(strEmpInfo)

                                                ' bolIncludeInReport is True unless column 1 equals
                                                ' 2, and the amount counts when column 6 equals that
                                                ' flag. So column 1 = 2 with column 6 = False adds
                                                ' the amount, while column 1 = 1 with column 6 =
                                                ' False does not.
                                                If datIncludeInfo.Length <> 0 Then bolIncludeInReport = CBool(IIf(datIncludeInfo(0).Item(1) = 2, False, True))
                                                If datIncludeInfo.Length <> 0 AndAlso datIncludeInfo(0).Item(6) = bolIncludeInReport Then
                                                    dblAmount += datAdvPayInfo(lngCnt).Item(11)
                                                End If
                                            End If
                                        Next

                                        ' dblGrossPay collects the included pay-line amounts over
                                        ' all of the employee's time entries.
                                        dblGrossPay = dblGrossPay + dblAmount

                                        strEmpInfo = "PaycodeID = " & datTimeEntry(lngLoop).Item(0).ToString
                                        ' These are the pay codes with the same column-0 value;
                                        ' column 0 of each match is added into dblAmountTotal.
                                        datAdvPayInfo = dt_report_paycode.Select(strEmpInfo, "PaycodeID")

                                        dblAmount = 0

                                        For Count = 0 To datAdvPayInfo.GetUpperBound(0)
                                            dblAmount += datAdvPayInfo(Count).Item(0)
                                        Next

                                        dblAmountTotal = dblAmountTotal + dblAmount
                                    Next

                                    ' A row is written when either total is positive. A gross of 0
                                    ' with a pay-code total of 12.50 still gives a row, while both
                                    ' at 0 or below give none.
                                    If dblGrossPay > 0 Or dblAmountTotal > 0 Then

                                        fg.Rows.Add()
                                        fg.Item(fg.Rows.Count - 1, 1) = strEmployeeName

                                        ' Column 2 is set only when there is encrypted text to
                                        ' decrypt. Columns 3 and 4 take the raw Decimal totals,
                                        ' unformatted.
                                        If strEmpInfo2.Length > 0 Then fg.Item(fg.Rows.Count - 1, 2) = m_SM.StringDecrypt(strEmpInfo2, g_MSGText)
                                        fg.Item(fg.Rows.Count - 1, 3) = dblGrossPay
                                        fg.Item(fg.Rows.Count - 1, 4) = dblAmountTotal

                                    End If
                                End If
                            End If
                        End While

                    End Using

                Catch ex As Exception
                    ' An error while reading shows only its message, and rows already added stay
                    ' in the grid.
                    MsgBox(ex.Message)
                Finally
                    cn.Close()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Fills fg1 with each employee's included quarter amounts. Column 1 holds decrypted text,
    ''' column 2 the name and column 3 the total as text with two decimals. Each written total is
    ''' added to decTotalAmount, which is not reset here, so the caller sets its starting value.
    ''' </summary>
    Friend Sub IL_AddEmployeeSUIInfo(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef decTotalAmount As Decimal, datQuarterFirstDay As Date, datQuarterLastDay As Date)
        ' The employees' state is its postal code.
        Dim strState As String = GetStateCode(g_strState)
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        fg1.Rows.Count = 0

        Dim strWhere As String = String.Empty

        ' The quarter's payroll checks (the key of their pay lines first) and their pay lines (pay or
        ' pre-tax deduction by column 20, its description in column 19, amount in column 11), the pay
        ' types' and pre-tax deductions' flags by description, and the employees, by the columns of
        ' the data model's tables (as RI TX-17's employee detail reads them).
        'Report_Transaction
        strWhere = "SELECT *, IdEmployee AS EmployeeNum, Id AS PaycodeID FROM Main_CheckRegister WHERE CheckType = 2 AND (CheckVoid IS NULL OR CheckVoid = 0) AND CheckDate >= @First AND CheckDate <= @Last"

        ' QueryQuarterForTable receives the quarter's first and last day alongside the query,
        ' which filters on @First and @Last. Only checks whose CheckVoid is null or 0 are kept.
        Dim dt_report_transaction As DataTable = QueryQuarterForTable("salary_report_transaction", strWhere, datQuarterFirstDay, datQuarterLastDay)

        'AdvPayInfo
        strWhere = "SELECT p.*, p.PostID AS PaycodeID, p.Id AS Sequence FROM PR_PayInformation p INNER JOIN Main_CheckRegister c ON c.Id = p.PostID WHERE c.CheckType = 2 AND c.CheckDate >= @First AND c.CheckDate <= @Last"
        ' These are the pay lines whose check falls in the quarter, with PostID aliased to
        ' PaycodeID so that a check's key finds its lines. The void test is not repeated here, but
        ' lines are only reached through check rows that passed it.
        Dim dt_adv_paysetup As DataTable = QueryQuarterForTable("adv_paysetup", strWhere, datQuarterFirstDay, datQuarterLastDay)

        'Illinois
        strWhere = "SELECT *, IdDescription AS Adv_PayInfoID FROM PR_PayType"
        ' Pay types and pre-tax deductions are loaded whole and found by description through the
        ' Adv_PayInfoID alias.
        Dim dt_report_il As DataTable = QueryDatabaseForTable("salary_report_il", strWhere)

        'TypeHourInfo
        strWhere = "SELECT *, IdDescription AS Adv_PayInfoID FROM PR_PreTaxDeduction"
        Dim dt_typehours As DataTable = QueryDatabaseForTable("Typehours", strWhere)

        'Employeelist
        strWhere = "SELECT *, Id AS EmployeeNum FROM PR_EmployeeInfo ORDER BY Id"

        ' The full employee list supplies the columns read by position below, while the reader
        ' only decides which employees are visited.
        Dim dt_employeelist As DataTable = QueryDatabaseForTable("salary_employeelist", strWhere)

        Dim datRow1() As DataRow
        Dim datReportTransaction() As DataRow
        Dim datAdvPayInfo() As DataRow
        Dim datIncludeInfo() As DataRow
        Dim bolIncludeInReport As Boolean = False
        ' bolBoardMember is recomputed for each employee from column 62, with a null treated as
        ' False.
        Dim bolBoardMember As Boolean = False
        Dim strEMP_INFO As String = String.Empty
        Dim strEMP_INFO3 As String = String.Empty
        Dim strEMP_INFO4 As String = String.Empty
        Dim strEMP_INFO5 As String = String.Empty
        Dim strEMP_INFO6 As String = String.Empty
        ' dblLFML is the included total of one check's pay lines, and dblTotal sums those totals
        ' over the employee's checks.
        Dim dblLFML As Decimal = 0
        Dim dblTotal As Decimal = 0

        Dim m_SM As New WELSANOR.MainSecurityManager

        'Employees
        strWhere = "SELECT Id AS EmployeeNum FROM PR_EmployeeInfo WHERE (DateOfTermination IS NULL OR DateOfTermination >= @First) AND DateHired <= @Last"

        ' The employee query keeps people not terminated before the quarter starts (null or
        ' on/after the first day) and hired on or before the quarter's last day.
        Using cn As New SqlServerCe.SqlCeConnection(g_strConnectionString)
            Using cmd As New SqlServerCe.SqlCeCommand(strWhere, cn)
                ' The same quarter bounds feed the hire and termination tests, so the employees
                ' visited match the quarter tables' range.
                cmd.Parameters.AddWithValue("@First", datQuarterFirstDay)
                cmd.Parameters.AddWithValue("@Last", datQuarterLastDay)
                ' Any error ends the loop and its message is shown. The grid and
                ' decTotalAmount keep whatever was added before it.
                Try
                    cn.Open()
                    Using dr As SqlServerCe.SqlCeDataReader = cmd.ExecuteReader()

                        While dr.Read
                            strEMP_INFO = "EmployeeNum = " & dr.Item("employeenum").ToString
                            datRow1 = dt_employeelist.Select(strEMP_INFO)

                            If datRow1.Length <> 0 Then
                                ' Only employees whose column 51 equals the postal code go
                                ' further; the others add nothing.
                                If datRow1(0).Item(51) = strState Then
                                    dblTotal = 0

                                    ' Null text columns become empty strings, so the Length tests
                                    ' and name joins below need no further null checks.
                                    strEMP_INFO3 = CStr(IIf(Not IsDBNull(datRow1(0).Item(4)), datRow1(0).Item(4), ""))
                                    strEMP_INFO4 = CStr(IIf(Not IsDBNull(datRow1(0).Item(1)), datRow1(0).Item(1), ""))
                                    strEMP_INFO5 = CStr(IIf(Not IsDBNull(datRow1(0).Item(2)), datRow1(0).Item(2), ""))
                                    strEMP_INFO6 = CStr(IIf(Not IsDBNull(datRow1(0).Item(3)), datRow1(0).Item(3), ""))

                                    strEMP_INFO = "EmployeeNum = " & dr.Item("employeenum").ToString
                                    ' These are the employee's checks in the quarter, ordered by
                                    ' the paycodeid alias. An employee with no checks leaves
                                    ' dblTotal at 0 and gets no row.
                                    datReportTransaction = dt_report_transaction.Select(strEMP_INFO, "paycodeid")

                                    bolBoardMember = False
                                    If Not IsDBNull(datRow1(0).Item(62)) Then
                                        bolBoardMember = CBool(datRow1(0).Item(62))
                                    End If

                                    For lngCount = 0 To datReportTransaction.GetUpperBound(0)
                                        strEMP_INFO = "PaycodeID = " & datReportTransaction(lngCount).Item(0).ToString
                                        datAdvPayInfo = dt_adv_paysetup.Select(strEMP_INFO, "Sequence")
                                        dblLFML = 0

                                        For lngCount2 = 0 To datAdvPayInfo.GetUpperBound(0)
                                            ' A pay line counts only when employee column 19 is
                                            ' true. A board member then has every line counted,
                                            ' and anyone else only lines whose pay type has column
                                            ' 5 true. Lines of 100 and 50 with flags False and
                                            ' True give 50, or 150 for a board member.
                                            If CBool(datAdvPayInfo(lngCount2).Item(20)) Then
                                                strEMP_INFO = "Adv_PayInfoID = " & datAdvPayInfo(lngCount2).Item(19).ToString
                                                datIncludeInfo = dt_report_il.Select(strEMP_INFO)

                                                If datRow1(0).Item(19) AndAlso (bolBoardMember Or datIncludeInfo(0).Item(5)) Then
                                                    dblLFML += datAdvPayInfo(lngCount2).Item(11)
                                                End If
                                            Else
                                                strEMP_INFO = "Adv_PayInfoID = " & datAdvPayInfo(lngCount2).Item(19).ToString
                                                datIncludeInfo = dt_typehours.Select(strEMP_INFO)

                                                ' For pre-tax deductions the flag is True unless
                                                ' column 1 is 2, and the line counts when column 7
                                                ' matches it or the employee is a board member. In
                                                ' either case employee column 19 must also be true.
                                                bolIncludeInReport = CBool(IIf(datIncludeInfo(0).Item(1) = 2, False, True))
                                                If datRow1(0).Item(19) AndAlso (bolBoardMember Or datIncludeInfo(0).Item(7) = bolIncludeInReport) Then
                                                    dblLFML += datAdvPayInfo(lngCount2).Item(11)
                                                End If
                                            End If
                                        Next
                                        dblTotal = dblTotal + dblLFML
                                    Next

                                    ' Only a positive total writes a grid row and adds to
                                    ' decTotalAmount.
                                    If dblTotal > 0 Then
                                        fg1.Rows.Add()

                                        ' Column 1 stays empty when employee column 4 held no
                                        ' text.
                                        If strEMP_INFO3.Length > 0 Then fg1.Item(fg1.Rows.Count - 1, 1) = m_SM.StringDecrypt(strEMP_INFO3, g_MSGText)

                                        If strEMP_INFO6.Length > 0 Then
                                            ' The name reads "col2, col3 col1" when column 3 has
                                            ' text, and "col2 col1" otherwise.
                                            fg1.Item(fg1.Rows.Count - 1, 2) = strEMP_INFO5 & ", " & strEMP_INFO6 & " " & strEMP_INFO4
                                        Else
                                            fg1.Item(fg1.Rows.Count - 1, 2) = strEMP_INFO5 & " " & strEMP_INFO4
                                        End If

                                        ' The grid shows text with two decimals, so 1234.5 shows
                                        ' as 1,234.50 under a culture that groups digits with
                                        ' commas. decTotalAmount receives the unrounded Decimal.
                                        fg1.Item(fg1.Rows.Count - 1, 3) = FormatNumber(dblTotal, 2)
                                        'Add total to total amount for report
                                        decTotalAmount = decTotalAmount + dblTotal
                                    End If
                                End If
                            End If
                        End While

                    End Using

                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    cn.Close()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Shows the Schedule P form modally under a wait cursor. The dialog result is not acted on,
    ''' and the Using block disposes the form once it closes.
    ''' </summary>
    Friend Sub OpenForm_IL_Schedule_P()
        Cursor.Current = Cursors.WaitCursor

        Using frmIL_Schedule_P As New IL_Schedule_P

            If frmIL_Schedule_P.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            End If
        End Using
    End Sub
    ''' <summary>
    ''' This follows the same pattern as OpenForm_IL_Schedule_P, for the IL_Schedule_P_21 form.
    ''' </summary>
    Friend Sub OpenForm_IL_Schedule_P_21()
        Cursor.Current = Cursors.WaitCursor

        Using frmIL_Schedule_P_21 As New IL_Schedule_P_21

            If frmIL_Schedule_P_21.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            End If
        End Using
    End Sub
    ''' <summary>
    ''' This follows the same pattern as OpenForm_IL_Schedule_P, for the IL_Schedule_P_24 form.
    ''' </summary>
    Friend Sub OpenForm_IL_Schedule_P_24()
        Cursor.Current = Cursors.WaitCursor

        Using frmIL_Schedule_P_24 As New IL_Schedule_P_24

            If frmIL_Schedule_P_24.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            End If
        End Using
    End Sub

#End Region

End Module
