' Fills the grid passed in with one row per employee of the company's state who was employed
' during the quarter and had qualifying unemployment wages. It first loads the quarter's pay
' lines, check deductions and per-employee totals into DataTables, along with the pay types',
' pre-tax deductions' and employees' unemployment flags. An open reader then walks the employees
' in name order. For each one, DataTable.Select lookups find that employee's pay lines and
' deductions, and accumulators that are reset per employee sum them. A grid row is appended only
' when a wage total is positive, and the grid is emptied first, so its rows are exactly this
' quarter's result.
Imports System.Drawing.Printing
Imports WELSANOR.MainSecurityManager
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1Input.C1EditorMode
Imports C1.Win.C1Ribbon
Imports System.Data.SqlServerCe
Imports System.Reflection


Partial Module Module_OR

    'New OR Form B-132 Add Employee SUI Info
    Friend Sub New_OR_Form132_AddEmployeeSUIInfo(ByRef fg1 As C1FlexGrid, datQuarterFirstDay As Date, datQuarterLastDay As Date)
        Dim strSql As String
        Dim str_UBINo As String
        Dim bol_HasMaleEmployee As Boolean
        Dim bol_HasFemaleEmployee As Boolean
        Dim ole_dbAccessConnection As SqlCeConnection
        Dim ole_dbAccessCommand As SqlCeCommand
        Dim ole_dbAccessDataReader As SqlCeDataReader
        Dim tbl_EmployeeDetails As DataTable
        Dim tbl_EmploymentHistoryDetails As DataTable
        Dim tbl_PayrollHistoryDetails160 As DataTable
        Dim tbl_PayrollTaxDetails As DataTable
        Dim tbl_PayrollHistoryDetails As DataTable
        Dim tbl_PayrollSummaryDetails As DataTable
        Dim str_EmployeeNumber As String
        Dim rows_EmployeeNumbern() As DataRow
        Dim J As Integer
        Dim rows_EmployeeDetails() As DataRow
        Dim rows_PayrollSummaryDetails() As DataRow
        Dim rows_PayrollHistoryDetails160() As DataRow
        ' dec_L, dec_M and dec_N add a pay line's amount under the same unemployment test and go
        ' to grid columns 8, 6 and 9. dec_N also requires the employee's SpecialEmpType and the
        ' code's SUI flag to be non-null.
        Dim dec_L As Decimal
        Dim dec_M As Decimal
        Dim dec_N As Decimal
        Dim dec_O As Decimal
        Dim dec_P As Decimal
        Dim dec_Q As Decimal
        ' dec_SumMeHours sums deductions with TaxID 20 for column 5, and dec_O sums those with the
        ' transit tax ID for column 7.
        Dim dec_SumMeHours As Decimal
        Dim int_SUTransitTaxID As Integer
        Dim str_StateName As String
        Dim str_SupplyPickUpCode As String
        ' Holds regular plus overtime minutes, not money; it is divided by 60 only when written to
        ' the grid.
        Dim ld_SumWages As Long
        Dim str_State As String
        Dim MSignment As WELSANOR.MainSecurityManager

        ' The employees' state is its postal code.
        str_State = GetStateCode(g_strState)
        int_SUTransitTaxID = 0

        ' With every row removed, the grid holds only rows appended below, and Rows.Count - 1
        ' always indexes the row just added.
        fg1.Clear(ClearFlags.UserData)
        fg1.Rows.Count = 0

        strSql = String.Empty

        ' The data model's tables under the names this list reads: the pay lines of the quarter's
        ' payroll checks (JobCode their description, OtherCompensation pay or pre-tax deduction, the
        ' wage amounts their amount, the minutes their regular and overtime minutes), the checks'
        ' deductions (TaxID their description), the pay types' and pre-tax deductions' unemployment
        ' flags (Allocated, Hours; OtherCategory the tax method) and the employees (as RI TX-17's
        ' employee detail reads them).
        Dim strPayLines As String = "FROM PR_PayInformation p INNER JOIN Main_CheckRegister c ON c.Id = p.PostID WHERE c.CheckType = 2 AND (c.CheckVoid IS NULL OR c.CheckVoid = 0) AND c.CheckDate >= @First AND c.CheckDate <= @Last"
        ' Grouping by employee gives at most one row per employee, so the J loop below runs once
        ' or not at all for each employee.
        strSql = "SELECT c.IdEmployee AS EmployeeNumber, SUM(p.TotalAmount) AS [Total Hours] " & strPayLines & " GROUP BY c.IdEmployee"
        ' The quarter's first and last days fill the @First and @Last parameters in the shared
        ' pay-line filter, which keeps only non-void checks of type 2 in that range.
        tbl_EmployeeDetails = QueryQuarterForTable("tblPRHistory160", strSql, datQuarterFirstDay, datQuarterLastDay)

        'Get payroll history
        strSql = "SELECT c.IdEmployee AS EmployeeNumber, p.IdDescription AS JobCode, p.IdDescription AS PayCode, p.PayType AS OtherCompensation, p.TotalAmount AS Category, p.TotalAmount AS TaxClassification, p.TotalAmount AS Hours, p.RegHours AS RegularMinutes, p.OTHours AS OvertimeMinutes " & strPayLines & " ORDER BY c.IdEmployee, p.IdDescription"
        ' Every column aliased from p.TotalAmount carries the same value, so Category,
        ' TaxClassification and Hours add identical amounts to dec_L, dec_M and dec_N.
        tbl_PayrollHistoryDetails160 = QueryQuarterForTable("tblPRHistory160", strSql, datQuarterFirstDay, datQuarterLastDay)

        ' The deductions use the same check filter as the pay lines, so both describe the same set
        ' of checks.
        strSql = "SELECT c.IdEmployee AS EmployeeNumber, d.IdDescription AS TaxID, d.Amount AS TaxAmount FROM PR_DeductionInformation d INNER JOIN Main_CheckRegister c ON c.Id = d.PostID WHERE c.CheckType = 2 AND (c.CheckVoid IS NULL OR c.CheckVoid = 0) AND c.CheckDate >= @First AND c.CheckDate <= @Last ORDER BY c.IdEmployee"
        tbl_PayrollTaxDetails = QueryQuarterForTable("tblPRHistoryTax", strSql, datQuarterFirstDay, datQuarterLastDay)

        ' SUI is read twice here: Allocated is used as a Boolean, and Hours is tested only for
        ' null.
        strSql = "SELECT IdDescription AS JobCode, SUI AS Allocated, SUI AS Hours FROM PR_PayType"
        tbl_PayrollHistoryDetails = QueryDatabaseForTable(g_strConnectionString, strSql)

        'Get payroll summary
        strSql = "SELECT IdDescription AS JobCode, TaxMethod AS OtherCategory, SUI AS Allocated, SUI AS Hours FROM PR_PreTaxDeduction"
        tbl_PayrollSummaryDetails = QueryDatabaseForTable(g_strConnectionString, strSql)

        'Get employment history
        strSql = "SELECT Id AS EmployeeNumber, StateCode AS StateAbbreviation, SSN AS SupplyPickUpCode, LName AS SUName, FName AS UBINo, SpecialEmpType AS Male, SUI AS HasNoAllocation FROM PR_EmployeeInfo ORDER BY LName, FName, DateHired DESC, DateOfTermination ASC"
        ' Loads every employee whatever the dates. It serves only as a lookup for the employee's
        ' own row; the reader below decides who is visited.
        tbl_EmploymentHistoryDetails = QueryDatabaseForTable(g_strConnectionString, strSql)

        bol_HasFemaleEmployee = False
        bol_HasMaleEmployee = False
        str_EmployeeNumber = String.Empty
        str_SupplyPickUpCode = String.Empty
        str_StateName = String.Empty
        str_UBINo = String.Empty
        dec_L = 0
        dec_M = 0
        dec_N = 0
        dec_O = 0
        dec_SumMeHours = 0
        dec_Q = 0
        dec_P = 0
        ld_SumWages = 0
        MSignment = New WELSANOR.MainSecurityManager
        ' A Case in the deduction loop compares against this ID. If it equals 20, the first Case
        ' takes those amounts instead.
        int_SUTransitTaxID = RetrieveStatewideTransitTaxID()

        'SQL to retrieve employee history
        strSql = "SELECT Id AS EmployeeNumber FROM PR_EmployeeInfo WHERE (DateOfTermination IS NULL OR DateOfTermination >= @First) AND (DateHired <= @Last) ORDER BY LName, FName, DateHired DESC, DateOfTermination ASC"

        ' The reader's query visits employees hired by the quarter's last day and not terminated
        ' before its first day. An employee terminated the day before the first day is skipped.
        ole_dbAccessConnection = New SqlCeConnection(g_strConnectionString)
        Try
            ole_dbAccessCommand = New SqlCeCommand(strSql, ole_dbAccessConnection)
            ole_dbAccessCommand.Parameters.AddWithValue("@First", datQuarterFirstDay)
            ole_dbAccessCommand.Parameters.AddWithValue("@Last", datQuarterLastDay)
            Try
                ole_dbAccessConnection.Open()

                ' Any exception from here through the loop is shown to the user. The loop stops,
                ' and the grid keeps the rows already added.
                Try
                    ole_dbAccessDataReader = ole_dbAccessCommand.ExecuteReader
                    Try
                        'Filtering the Employee History to get only 1 record for Statewide
                        'Next sequencing to get only the latest employee state data and the latest employee history data

                        While ole_dbAccessDataReader.Read

                            ' Builds a DataTable filter expression from the numeric Id, for
                            ' example "EmployeeNumber = 57".
                            str_EmployeeNumber = "EmployeeNumber = " & ole_dbAccessDataReader.Item("EmployeeNumber").ToString
                            rows_EmployeeNumbern = tbl_EmploymentHistoryDetails.Select(str_EmployeeNumber)

                            ' An Id missing from the employee table produces no row.
                            If rows_EmployeeNumbern.Length <> 0 Then
                                ' The employment history holds one row per employee, so row 0 is
                                ' the employee's own record. Only that record's state decides
                                ' whether the employee is reported.
                                If rows_EmployeeNumbern(0).Item("StateAbbreviation") = str_State Then

                                    ' Resetting here keeps one employee's totals from carrying
                                    ' into the next employee's row.
                                    dec_L = 0
                                    dec_M = 0
                                    dec_N = 0
                                    dec_SumMeHours = 0
                                    dec_O = 0
                                    ld_SumWages = 0
                                    dec_P = 0

                                    ' DBNull becomes an empty string. Both IIf arms are evaluated,
                                    ' which is harmless here because neither arm can throw.
                                    str_SupplyPickUpCode = IIf(IsDBNull(rows_EmployeeNumbern(0).Item("SupplyPickUpCode")) = False, rows_EmployeeNumbern(0).Item("SupplyPickUpCode"), "")
                                    str_StateName = IIf(IsDBNull(rows_EmployeeNumbern(0).Item("SUName")) = False, rows_EmployeeNumbern(0).Item("SUName"), "")
                                    str_UBINo = IIf(IsDBNull(rows_EmployeeNumbern(0).Item("UBINo")) = False, rows_EmployeeNumbern(0).Item("UBINo"), "")

                                    str_EmployeeNumber = "EmployeeNumber = " & ole_dbAccessDataReader.Item("EmployeeNumber").ToString
                                    rows_EmployeeDetails = tbl_EmployeeDetails.Select(str_EmployeeNumber, "[EmployeeNumber]")
                                    bol_HasMaleEmployee = False
                                    ' A null SpecialEmpType leaves the flag False; a set flag
                                    ' makes every code count for this employee.
                                    If IsDBNull(rows_EmployeeNumbern(0).Item("Male")) = False Then
                                        bol_HasMaleEmployee = rows_EmployeeNumbern(0).Item("Male")
                                    End If

                                    For J = 0 To rows_EmployeeDetails.GetUpperBound(0)


                                        If IsDBNull(rows_EmployeeDetails(J).Item("Total Hours")) = False Then dec_P += rows_EmployeeDetails(J).Item("Total Hours")
                                        str_EmployeeNumber = "EmployeeNumber = " & rows_EmployeeDetails(J).Item("EmployeeNumber").ToString
                                        rows_PayrollHistoryDetails160 = tbl_PayrollHistoryDetails160.Select(str_EmployeeNumber, "[EmployeeNumber]")

                                        'Process all job code within the quarter
                                        For K As Integer = 0 To rows_PayrollHistoryDetails160.GetUpperBound(0)

                                            ' PayType converts to Boolean: non-zero takes the
                                            ' pay-type branch, and zero takes the pre-tax
                                            ' deduction branch.
                                            If rows_PayrollHistoryDetails160(K).Item("OtherCompensation") Then
                                                str_EmployeeNumber = "JobCode = " & rows_PayrollHistoryDetails160(K).Item("JobCode").ToString
                                                ' The code is expected to exist in PR_PayType. If it
                                                ' doesn't, index 0 on the empty array throws, the
                                                ' message box shows it, and no further employees are
                                                ' processed.
                                                rows_PayrollSummaryDetails = tbl_PayrollHistoryDetails.Select(str_EmployeeNumber)
                                                ' A line counts only if the employee's SUI is set
                                                ' and either the employee's SpecialEmpType or the
                                                ' pay type's SUI is set. Or evaluates both sides.
                                                If rows_EmployeeNumbern(0).Item("HasNoAllocation") AndAlso (bol_HasMaleEmployee Or rows_PayrollSummaryDetails(0).Item("Allocated")) Then dec_L += rows_PayrollHistoryDetails160(K).Item("Category")
                                                If rows_EmployeeNumbern(0).Item("HasNoAllocation") AndAlso (bol_HasMaleEmployee Or rows_PayrollSummaryDetails(0).Item("Allocated")) Then dec_M += rows_PayrollHistoryDetails160(K).Item("TaxClassification")

                                                If IsDBNull(rows_EmployeeNumbern(0).Item("Male")) = False AndAlso IsDBNull(rows_PayrollSummaryDetails(0).Item("Hours")) = False Then
                                                    If rows_EmployeeNumbern(0).Item("HasNoAllocation") AndAlso (bol_HasMaleEmployee Or rows_PayrollSummaryDetails(0).Item("Allocated")) Then dec_N += rows_PayrollHistoryDetails160(K).Item("Hours")
                                                End If

                                                ' Lines with code 2, 3 or 4 still add money but
                                                ' contribute no minutes, which is why the Then
                                                ' branch is empty.
                                                If rows_PayrollHistoryDetails160(K).Item("PayCode") = 2 Or rows_PayrollHistoryDetails160(K).Item("PayCode") = 3 Or rows_PayrollHistoryDetails160(K).Item("PayCode") = 4 Then
                                                Else
                                                    ' Both minute columns add into the same total, so
                                                    ' 2,400 regular plus 300 overtime minutes give
                                                    ' 2,700.
                                                    If IsDBNull(rows_PayrollHistoryDetails160(K).Item("RegularMinutes")) = False Then ld_SumWages += rows_PayrollHistoryDetails160(K).Item("RegularMinutes")
                                                    If IsDBNull(rows_PayrollHistoryDetails160(K).Item("OvertimeMinutes")) = False Then ld_SumWages += rows_PayrollHistoryDetails160(K).Item("OvertimeMinutes")
                                                End If

                                            Else

                                                str_EmployeeNumber = "JobCode = " & rows_PayrollHistoryDetails160(K).Item("JobCode").ToString

                                                ' As with the pay types, a code missing from
                                                ' PR_PreTaxDeduction throws at index 0 and ends the
                                                ' list.
                                                rows_PayrollSummaryDetails = tbl_PayrollSummaryDetails.Select(str_EmployeeNumber)
                                                ' The flag is True for every tax method except 2.
                                                bol_HasFemaleEmployee = IIf(rows_PayrollSummaryDetails(0).Item("OtherCategory") = 2, False, True)

                                                ' The comparison binds before Or, so the test is
                                                ' SpecialEmpType Or (SUI = flag). For tax method 2
                                                ' with SUI False, False = False, so the line counts.
                                                ' For tax method 1 with SUI True it also counts. For
                                                ' tax method 2 with SUI True it counts only when
                                                ' SpecialEmpType is set.
                                                If rows_EmployeeNumbern(0).Item("HasNoAllocation") AndAlso (bol_HasMaleEmployee Or rows_PayrollSummaryDetails(0).Item("Allocated") = bol_HasFemaleEmployee) Then dec_L += rows_PayrollHistoryDetails160(K).Item("Category")
                                                If rows_EmployeeNumbern(0).Item("HasNoAllocation") AndAlso (bol_HasMaleEmployee Or rows_PayrollSummaryDetails(0).Item("Allocated") = bol_HasFemaleEmployee) Then dec_M += rows_PayrollHistoryDetails160(K).Item("TaxClassification")

                                                If IsDBNull(rows_EmployeeNumbern(0).Item("Male")) = False AndAlso IsDBNull(rows_PayrollSummaryDetails(0).Item("Hours")) = False Then
                                                    If rows_EmployeeNumbern(0).Item("HasNoAllocation") AndAlso (bol_HasMaleEmployee Or rows_PayrollSummaryDetails(0).Item("Allocated") = bol_HasFemaleEmployee) Then dec_N += rows_PayrollHistoryDetails160(K).Item("Hours")
                                                End If

                                            End If
                                        Next

                                        str_EmployeeNumber = "EmployeeNumber = " & rows_EmployeeDetails(J).Item("EmployeeNumber").ToString
                                        ' The array variable is reused here for the employee's
                                        ' deduction rows from the quarter's checks.
                                        rows_PayrollHistoryDetails160 = tbl_PayrollTaxDetails.Select(str_EmployeeNumber, "[EmployeeNumber]")

                                        For L As Integer = 0 To rows_PayrollHistoryDetails160.GetUpperBound(0)
                                            ' Select Case takes only the first matching Case, so a
                                            ' deduction adds to at most one total.
                                            Select Case rows_PayrollHistoryDetails160(L).Item("TaxID")
                                                Case 20
                                                    dec_SumMeHours += rows_PayrollHistoryDetails160(L).Item("TaxAmount")
                                                Case int_SUTransitTaxID
                                                    dec_O += rows_PayrollHistoryDetails160(L).Item("TaxAmount")
                                            End Select
                                        Next

                                    Next

                                    'Get employer and employee contribution
                                    If dec_L > 0 Or dec_M > 0 Or dec_N > 0 Then

                                        ' A row is added only when one of the wage totals is
                                        ' positive. Minutes or deductions alone, with no
                                        ' qualifying wages, add nothing.
                                        fg1.Rows.Add()
                                        ' The SSN is decrypted through
                                        ' MainSecurityManager.StringDecrypt with g_MSGText. An
                                        ' empty value leaves column 1 blank instead of being
                                        ' decrypted.
                                        If str_SupplyPickUpCode.Length > 0 Then
                                            fg1.Item(fg1.Rows.Count - 1, 1) = MSignment.StringDecrypt(str_SupplyPickUpCode, g_MSGText)
                                        End If
                                        ' Takes the first character of FName; Mid on an empty
                                        ' string returns "", so column 2 is blank.
                                        fg1.Item(fg1.Rows.Count - 1, 2) = Mid(str_UBINo, 1, 1)
                                        fg1.Item(fg1.Rows.Count - 1, 3) = str_StateName & ""
                                        ' Converts minutes to whole hours: 2,700 minutes / 60 =
                                        ' 45, shown as "45".
                                        fg1.Item(fg1.Rows.Count - 1, 4) = FormatNumber(ld_SumWages / 60, 0)
                                        fg1.Item(fg1.Rows.Count - 1, 5) = FormatNumber(dec_SumMeHours, 0)
                                        fg1.Item(fg1.Rows.Count - 1, 6) = FormatNumber(dec_M, 2)
                                        fg1.Item(fg1.Rows.Count - 1, 7) = FormatNumber(dec_O, 2)
                                        fg1.Item(fg1.Rows.Count - 1, 8) = FormatNumber(dec_L, 2)
                                        fg1.Item(fg1.Rows.Count - 1, 9) = FormatNumber(dec_N, 2)
                                    End If

                                End If
                            End If
                        End While
                    Finally
                        ' The reader is still Nothing if ExecuteReader threw, so the guard keeps
                        ' this Finally from throwing over the original error.
                        If Not ole_dbAccessDataReader Is Nothing Then
                            CType(ole_dbAccessDataReader, IDisposable).Dispose()
                        End If
                    End Try
                Catch ex As Exception
                    ' Showing the message ends the method normally, and the grid keeps the rows
                    ' already added.
                    MsgBox(ex.Message)
                Finally
                    ' Runs whether or not the loop failed, so the connection is closed before the
                    ' command and connection are disposed below.
                    ole_dbAccessConnection.Close()
                End Try
            Finally
                If Not ole_dbAccessCommand Is Nothing Then
                    CType(ole_dbAccessCommand, IDisposable).Dispose()
                End If
            End Try
        Finally
            ' The connection is disposed last, after the reader and command that used it.
            If Not ole_dbAccessConnection Is Nothing Then
                CType(ole_dbAccessConnection, IDisposable).Dispose()
            End If
        End Try

    End Sub

End Module
