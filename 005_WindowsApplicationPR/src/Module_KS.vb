' Fills state withholding screens with figures read from a SQL Server Compact database through
' g_strConnectionString: a combo box of filing periods, running payment totals written into
' caller-supplied text controls, and per-employer quarterly wage rows for two C1FlexGrid grids.
' Table names, the year and the state come from module-level globals such as g_tblPayments, g_Year
' and g_strState. Totals are kept as formatted text and parsed back before each addition, so the
' target controls must be blank or hold numbers in the current culture. Database errors are shown
' in a message box and end the read; whatever was written before the error stays.
Imports System.Data.SqlServerCe

Module Module_KS

    ''' <summary>
    ''' With no As clause this field is typed Object, so the loop below walks the list late-bound;
    ''' items keep the order listed here.
    ''' </summary>
    Friend listFilingPeriods = New List(Of String) From {
        "Monthly",
        "Quarterly",
        "Annually"
    }
    ''' <summary>
    ''' Clears first so repeated calls do not duplicate entries; the combo box ends up holding
    ''' exactly the list, in order.
    ''' </summary>
    Friend Sub GetListStateFilingPeriods(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each strItem In listFilingPeriods
            cmbBox.Items.Add(strItem)
        Next
    End Sub

    ''' <summary>
    ''' Sums one year's payments with PaymentTypeCode 1 for the account strState into the Text of
    ''' items in one of three 1-based Collections. When intSelectPayment is 0, slots 1 to 24 are
    ''' half-months and slot 25 is the total. When it is 1, slots 1 to 12 are months and slot 13 is
    ''' the total. Any other value uses slots 1 to 4 for quarters and slot 5 for the total. Values
    ''' are added to the text already present, so callers wanting fresh totals must blank the
    ''' controls first.
    ''' </summary>
    Friend Sub WithholdingPaymentsByFilingPeriods(ByVal strYear As String,
                                                  ByVal strState As String,
                                                  ByVal intSelectPayment As Integer,
                                                  ByRef SemiMonthPayments As Collection,
                                                  ByRef MonthPayments As Collection,
                                                  ByRef QuarterlyPayments As Collection)

        ' Val reads the leading number of strYear, so "2023x" gives 2023; a non-numeric year gives
        ' 0, and the Date constructor then throws outside the Try, so the error reaches the
        ' caller.
        Dim datBeginYear As Date = New Date(Val(strYear), 1, 1)
        Dim datEndYear As Date = New Date(datBeginYear.Year, 12, 31)
        Dim decTotal As Decimal = 0
        Dim intPeriod As Integer = 0
        Dim dbConnection As SqlCeConnection
        Dim dbCommand As SqlCeCommand
        Dim dbReader As SqlCeDataReader
        Dim strSQL As String

        ' Both dates are written as invariant yyyy-MM-dd literals so the comparison does not
        ' depend on the user's culture; the account number is bound as a parameter, and rows come
        ' back in date order.
        strSQL = "SELECT * FROM " & g_tblPayments & " " &
            "WHERE PaymentDate>='" & datBeginYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
            "AND PaymentDate<='" & datEndYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
            "AND AccountNumber=@AccountNumber " &
            "AND PaymentTypeCode=1 " &
            "ORDER BY PaymentDate"
        dbConnection = New SqlCeConnection(g_strConnectionString)
        Dim datPayment As Date
        Using (dbConnection)
            dbCommand = New SqlCeCommand(strSQL, dbConnection)
            ' A Nothing state becomes an empty string, so the parameter always has a value and
            ' then matches only rows whose AccountNumber is empty.
            dbCommand.Parameters.AddWithValue("@AccountNumber", If(strState, String.Empty))
            Using (dbCommand)
                Try
                    ' Opening inside the Try sends connection failures to the message box; Finally
                    ' and the Using blocks close and dispose the connection either way.
                    dbConnection.Open()
                    dbReader = dbCommand.ExecuteReader()
                    Using (dbReader)
                        While dbReader.Read()
                            Select Case intSelectPayment
                                Case 0

                                    datPayment = dbReader.Item("PaymentDate")
                                    ' Each month has two slots: the 16th onward maps to month
                                    ' times 2, and days 1 to 15 to one less. For example, 10 March
                                    ' gives 6 - 1 = 5 and 20 March gives 6; the slots run from 1
                                    ' (1 to 15 January) to 24 (16 to 31 December).
                                    intPeriod = datPayment.Month * 2
                                    datPayment = dbReader.Item("PaymentDate")
                                    If datPayment.Day < 16 Then
                                        intPeriod = intPeriod - 1
                                    End If
                                    ' An empty slot takes the first value; otherwise the existing
                                    ' text is parsed and added to. FormatNumber inserts group
                                    ' separators, for example "1,234.50", which Decimal.Parse
                                    ' accepts under the same culture, so "1,234.50" plus 10 gives
                                    ' "1,244.50". Each step is rounded to two decimals.
                                    If Len(SemiMonthPayments(intPeriod).Text) = 0 Then
                                        SemiMonthPayments(intPeriod).Text = FormatNumber(dbReader.Item("Withholdings"), 2)
                                    Else
                                        SemiMonthPayments(intPeriod).Text = FormatNumber(Decimal.Parse(SemiMonthPayments(intPeriod).Text) + dbReader.Item("Withholdings"), 2)
                                    End If
                                    ' Slot 25 gathers TotalTaxesDue from every row, whatever its
                                    ' half-month.
                                    If Len(SemiMonthPayments(25).Text) = 0 Then
                                        SemiMonthPayments(25).Text = FormatNumber(dbReader.Item("TotalTaxesDue"), 2)
                                    Else
                                        SemiMonthPayments(25).Text = FormatNumber(Decimal.Parse(SemiMonthPayments(25).Text) + dbReader.Item("TotalTaxesDue"), 2)
                                    End If
                                Case 1
                                    datPayment = dbReader.Item("PaymentDate")
                                    ' Month is 1 to 12 and maps straight to its slot; slot 13
                                    ' collects TotalTaxesDue from every row.
                                    intPeriod = datPayment.Month
                                    If Len(MonthPayments(intPeriod).Text) = 0 Then
                                        MonthPayments(intPeriod).Text = FormatNumber(dbReader.Item("Withholdings"), 2)
                                    Else
                                        MonthPayments(intPeriod).Text = FormatNumber(Decimal.Parse(MonthPayments(intPeriod).Text) + dbReader.Item("Withholdings"), 2)
                                    End If
                                    If Len(MonthPayments(13).Text) = 0 Then
                                        MonthPayments(13).Text = FormatNumber(dbReader.Item("TotalTaxesDue"), 2)
                                    Else
                                        MonthPayments(13).Text = FormatNumber(Decimal.Parse(MonthPayments(13).Text) + dbReader.Item("TotalTaxesDue"), 2)
                                    End If
                                Case Else
                                    datPayment = dbReader.Item("PaymentDate")
                                    ' Month - 1 runs 0 to 11, and each group of three becomes one
                                    ' quarter; May gives 4, which falls in quarter 2. Slot 5 holds
                                    ' the TotalTaxesDue total.
                                    Select Case datPayment.Month - 1
                                        Case 0, 1, 2
                                            intPeriod = 1
                                        Case 3, 4, 5
                                            intPeriod = 2
                                        Case 6, 7, 8
                                            intPeriod = 3
                                        Case 9, 10, 11
                                            intPeriod = 4
                                    End Select
                                    If Len(QuarterlyPayments(intPeriod).Text) = 0 Then
                                        QuarterlyPayments(intPeriod).Text = FormatNumber(dbReader.Item("Withholdings"), 2)
                                    Else
                                        QuarterlyPayments(intPeriod).Text = FormatNumber(Decimal.Parse(QuarterlyPayments(intPeriod).Text) + dbReader.Item("Withholdings"), 2)
                                    End If
                                    If Len(QuarterlyPayments(5).Text) = 0 Then
                                        QuarterlyPayments(5).Text = FormatNumber(dbReader.Item("TotalTaxesDue"), 2)
                                    Else
                                        QuarterlyPayments(5).Text = FormatNumber(Decimal.Parse(QuarterlyPayments(5).Text) + dbReader.Item("TotalTaxesDue"), 2)
                                    End If
                            End Select
                        End While
                    End Using
                Catch ex As Exception
                    ' Errors here include database failures, slot text that cannot be parsed, and
                    ' a collection missing the index. Reading stops, and slots updated so far keep
                    ' their values.
                    MsgBox(ex.Message)
                Finally
                    dbConnection.Close()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Builds one row per employer of the current state that paid in the quarter: column 5 is the
    ''' quarter's counted wages, and column 6 is the part above the state wage base after
    ''' year-to-date wages before the quarter are taken into account. The first 12 rows go to fg1
    ''' and later ones to fg2. htTotalWages keys 0 and 1 collect the two amounts for fg1, and keys 2
    ''' and 3 collect them for fg2.
    ''' </summary>
    Friend Sub Retrieve_KS_K_CNS_100_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid,
                                                ByRef fg2 As C1.Win.C1FlexGrid.C1FlexGrid,
                                                ByRef htTotalWages As Hashtable,
                                                ByVal datQuarterFirstDay As Date,
                                                ByVal datQuarterLastDay As Date)

        ' The state code that employer column 51 must equal for the employer to be reported.
        Dim status As String = g_strState

        ' Clearing data and setting the row count to zero lets the 12-row split below count only
        ' rows added by this call.
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg1.Rows.Count = 0
        fg2.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg2.Rows.Count = 0
        ' The lookups below start at 1 January of g_Year, so wages paid in earlier quarters can
        ' fill the wage base before this quarter is counted.
        Dim datBeginningDate As Date = New Date(g_Year, 1, 1)

        Dim strSelectEmployers As String = String.Empty
        Dim dt_Employer As DataTable
        Dim dt_EmployerPayroll As DataTable
        Dim dt_EmployerPayrollH As DataTable
        Dim dt_Employee As DataTable
        Dim dt_EmployeeInfo As DataTable

        ' Payroll headers with CountryCode 1 from year start to quarter end; this table supplies
        ' the per-employer payroll list and each payroll's date in column 3.
        strSelectEmployers = "SELECT * FROM " & g_tblEmployerPayroll & " " &
               "WHERE " & g_tblEmployerPayroll & ".PayDatePayroll>='" & datBeginningDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
               "AND " & g_tblEmployerPayroll & ".CountryCode=1 " &
               "AND " & g_tblEmployerPayroll & ".PayDatePayroll<='" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
               "ORDER BY " & g_tblEmployerPayroll & ".RecordKey"

        dt_EmployerPayroll = QueryDatabaseForTable(g_tblEmployerPayroll, strSelectEmployers)

        ' Employee payroll lines for the same date span, found later by PayrollIDLink.
        strSelectEmployers = "SELECT " & g_tblEmployeesPayrollTax & ".* FROM " & g_tblEmployeesPayrollTax & " " &
            "INNER JOIN " & g_tblEmployerPayroll & " ON " & g_tblEmployeesPayrollTax & ".PayrollIDLink=" & g_tblEmployerPayroll & ".RecordKey " &
            "WHERE " & g_tblEmployerPayroll & ".PayDatePayroll>='" & datBeginningDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
            "AND " & g_tblEmployerPayroll & ".PayDatePayroll<='" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
            "ORDER BY " & g_tblEmployeesPayrollTax & ".EmployerIDLink"

        dt_Employee = QueryDatabaseForTable(g_tblEmployeesPayrollTax, strSelectEmployers)

        ' The next three tables are loaded whole and searched in memory by RecordKey.
        strSelectEmployers = "SELECT * FROM " & g_tblLastEIN
        dt_EmployerPayrollH = QueryDatabaseForTable(g_tblLastEIN, strSelectEmployers)

        strSelectEmployers = "SELECT * FROM Employees"
        dt_EmployeeInfo = QueryDatabaseForTable("Employees", strSelectEmployers)

        strSelectEmployers = "SELECT * FROM " & g_tblEmployers & " " &
            "ORDER BY " & g_tblEmployers & ".EmployerName"
        dt_Employer = QueryDatabaseForTable(g_tblEmployers, strSelectEmployers)

        Dim hasOfficer As Boolean = False
        Dim hasOwner As Boolean = False
        Dim strRowFilter As String = String.Empty
        Dim strNAICS As String = String.Empty
        Dim dblPayrollTotal As Decimal = 0D
        Dim listQuarterPayrollPrevious As Decimal = 0D
        Dim listQuarterPayroll As Decimal = 0D
        Dim dblTotalTaxableCompensation As Decimal = 0D
        ' The cap on counted wages per employer for the year; selector 2 is passed as it stands to
        ' GetStateSetupInfo.
        Dim dblSUI_TaxableWageBase As Decimal = Module_Main.GetStateSetupInfo(g_Year, status, 2)
        Dim mySecurity As WELSANOR.MainSecurityManager
        ' The driving query returns one row per employee line, so this set makes sure each
        ' EmployerIDLink is processed only once.
        Dim setEmployersDone As New HashSet(Of String)
        mySecurity = New WELSANOR.MainSecurityManager

        '
        ' Retrieve employer information
        '
        strSelectEmployers = "SELECT " & g_tblEmployerPayroll & ".*," &
            g_tblEmployeesPayrollTax & ".* FROM " & g_tblEmployerPayroll & " " &
            "LEFT JOIN " & g_tblEmployeesPayrollTax & " ON " & g_tblEmployeesPayrollTax & ".PayrollIDLink=" & g_tblEmployerPayroll & ".RecordKey " &
            "WHERE " & g_tblEmployerPayroll & ".PayDatePayroll>='" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
            "AND " & g_tblEmployerPayroll & ".PayDatePayroll<='" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
            "AND " & g_tblEmployerPayroll & ".StatusPayroll=1 " &
            "ORDER BY " & g_tblEmployerPayroll & ".EIN_Number,(DatePart(""d""," & g_tblEmployerPayroll & ".PayDatePayroll)),(DatePart(""m""," & g_tblEmployerPayroll & ".PayDatePayroll))"

        ' The driving query covers only payrolls dated inside the quarter with StatusPayroll 1.
        ' Its rows only choose which employers to process and in what order, by EIN first
        ' appearance; the amounts come from the in-memory tables.
        Dim dbConnection As SqlCeConnection
        Dim dbCommand As SqlCeCommand
        Dim dbReader As SqlCeDataReader

        dbConnection = New SqlCeConnection(g_strConnectionString)
        Using (dbConnection)
            dbCommand = New SqlCeCommand(strSelectEmployers, dbConnection)
            Using (dbCommand)
                Try
                    '   openning connection
                    dbConnection.Open()
                    dbReader = dbCommand.ExecuteReader()
                    Using (dbReader)
                        While dbReader.Read()
                            ' HashSet.Add returns False for an EmployerIDLink already seen, which
                            ' skips the repeat.
                            If Not setEmployersDone.Add(dbReader("EmployerIDLink").ToString()) Then Continue While
                            strRowFilter = "RecordKey=" & dbReader("EmployerIDLink").ToString()
                            Dim rowEmployer() As DataRow = dt_Employer.Select(strRowFilter)
                            If rowEmployer.Length <> 0 Then
                                ' Columns are read by position, so a change to the employers table
                                ' layout shifts what 51, 4, 62, 19, 1, 2 and 3 refer to.
                                If rowEmployer(0)(51) = status Then
                                    dblTotalTaxableCompensation = 0
                                    listQuarterPayrollPrevious = 0
                                    listQuarterPayroll = 0
                                    ' A DBNull value becomes an empty string, which leaves grid
                                    ' column 1 blank later.
                                    strNAICS = IIf(Not IsDBNull(rowEmployer(0)(4)), rowEmployer(0)(4), "")
                                    strRowFilter = "EmployerIDLink=" & dbReader("EmployerIDLink").ToString()
                                    ' Sorting payrolls by date makes earlier wages fill the wage
                                    ' base first, which the capping below depends on.
                                    Dim rowPayroll() As DataRow = dt_EmployerPayroll.Select(strRowFilter, "PayDatePayroll")
                                    hasOwner = False
                                    ' When column 62 is true, every employee line counts, provided
                                    ' employer column 19 is also true.
                                    If Not IsDBNull(rowEmployer(0)(62)) Then
                                        hasOwner = rowEmployer(0)(62)
                                    End If
                                    For j As Integer = 0 To rowPayroll.GetUpperBound(0)
                                        strRowFilter = "PayrollIDLink=" & rowPayroll(j)(0).ToString()
                                        ' The employee lines belonging to this one payroll header.
                                        Dim ECA() As DataRow = dt_Employee.Select(strRowFilter, g_tblEmployeesPayrollTax & ".DateEmpStart ASC")
                                        dblPayrollTotal = 0D
                                        For rowEmployee As Integer = 0 To ECA.GetUpperBound(0)
                                            ' Column 20 selects the lookup table for the record in
                                            ' column 19. If no matching record is found,
                                            ' rowEmployment(0) throws, and the Catch ends the
                                            ' whole run.
                                            If ECA(rowEmployee)(20) Then
                                                strRowFilter = "RecordKey=" & ECA(rowEmployee)(19).ToString()
                                                Dim rowEmployment() As DataRow = dt_EmployerPayrollH.Select(strRowFilter)
                                                ' Employer column 19 must be true for any wages to
                                                ' count; the amount added comes from column 11.
                                                If rowEmployer(0)(19) AndAlso (hasOwner Or rowEmployment(0)(5)) Then
                                                    dblPayrollTotal += ECA(rowEmployee)(11)
                                                End If
                                            Else
                                                strRowFilter = "RecordKey=" & ECA(rowEmployee)(19).ToString()
                                                Dim rowEmployment() As DataRow = dt_EmployeeInfo.Select(strRowFilter)
                                                ' hasOfficer is False when employee column 1 equals
                                                ' 2 and True otherwise; the line counts when column
                                                ' 7 equals that flag, or when hasOwner is set.
                                                hasOfficer = IIf(rowEmployment(0)(1) = 2, False, True)
                                                If rowEmployer(0)(19) AndAlso (hasOwner Or rowEmployment(0)(7) = hasOfficer) Then
                                                    dblPayrollTotal += ECA(rowEmployee)(11)
                                                End If
                                            End If
                                        Next rowEmployee
                                        ' Payrolls dated before the quarter only raise the
                                        ' year-to-date total; inside the quarter, that same
                                        ' variable keeps growing as the running capped total.
                                        If rowPayroll(j)(3) < datQuarterFirstDay Then
                                            listQuarterPayrollPrevious += dblPayrollTotal
                                        Else
                                            ' Worked example with a wage base of 14000 and 12000
                                            ' already paid: a 3000 payroll adds 2000 to
                                            ' listQuarterPayroll and brings the running total to
                                            ' 14000. A later 1000 payroll adds nothing, so
                                            ' compensation is 4000 and the excess in column 6 is
                                            ' 4000 - 2000 = 2000.
                                            dblTotalTaxableCompensation += dblPayrollTotal
                                            If dblPayrollTotal > 0D Then
                                                ' The empty branch means that once the base is
                                                ' reached, no more wages count toward
                                                ' listQuarterPayroll.
                                                If listQuarterPayrollPrevious >= dblSUI_TaxableWageBase Then
                                                Else
                                                    If (listQuarterPayrollPrevious + dblPayrollTotal) <= dblSUI_TaxableWageBase Then
                                                        listQuarterPayroll += dblPayrollTotal
                                                        listQuarterPayrollPrevious += dblPayrollTotal
                                                    Else
                                                        listQuarterPayroll += (dblSUI_TaxableWageBase - listQuarterPayrollPrevious)
                                                        listQuarterPayrollPrevious += (dblSUI_TaxableWageBase - listQuarterPayrollPrevious)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next j
                                    ' Employers with no counted wages in the quarter get no row.
                                    If dblTotalTaxableCompensation > 0D Or listQuarterPayroll > 0D Then
                                        ' fg1 takes the first 12 qualifying employers, and every
                                        ' later one goes to fg2.
                                        If fg1.Rows.Count >= 12 Then
                                            fg2.Rows.Add()
                                            If strNAICS.Length > 0 Then
                                                ' Column 1 shows the result of StringDecrypt applied
                                                ' to employer column 4 with g_MSGText; it is left
                                                ' blank when that value is empty.
                                                fg2(fg2.Rows.Count - 1, 1) = mySecurity.StringDecrypt(strNAICS, g_MSGText)
                                            End If
                                            ' Concatenating with "" turns DBNull or Nothing into
                                            ' an empty string before it is placed in the cell.
                                            fg2(fg2.Rows.Count - 1, 2) = rowEmployer(0)(2) & ""
                                            fg2(fg2.Rows.Count - 1, 3) = rowEmployer(0)(1) & ""
                                            fg2(fg2.Rows.Count - 1, 4) = rowEmployer(0)(3) & ""
                                            fg2(fg2.Rows.Count - 1, 5) = FormatNumber(dblTotalTaxableCompensation, 2)
                                            fg2(fg2.Rows.Count - 1, 6) = FormatNumber(dblTotalTaxableCompensation - listQuarterPayroll, 2)
                                            ' The grid totals are built up in step with the rows,
                                            ' so they always match what fg2 shows.
                                            htTotalWages(2) += dblTotalTaxableCompensation
                                            htTotalWages(3) += (dblTotalTaxableCompensation - listQuarterPayroll)
                                        Else
                                            fg1.Rows.Add()
                                            If strNAICS.Length > 0 Then
                                                fg1(fg1.Rows.Count - 1, 1) = mySecurity.StringDecrypt(strNAICS, g_MSGText)
                                            End If
                                            fg1(fg1.Rows.Count - 1, 2) = rowEmployer(0)(2) & ""
                                            fg1(fg1.Rows.Count - 1, 3) = rowEmployer(0)(1) & ""
                                            fg1(fg1.Rows.Count - 1, 4) = rowEmployer(0)(3) & ""
                                            fg1(fg1.Rows.Count - 1, 5) = FormatNumber(dblTotalTaxableCompensation, 2)
                                            fg1(fg1.Rows.Count - 1, 6) = FormatNumber(dblTotalTaxableCompensation - listQuarterPayroll, 2)
                                            ' Keys 0 and 1 hold the totals for the rows in fg1.
                                            htTotalWages(0) += dblTotalTaxableCompensation
                                            htTotalWages(1) += (dblTotalTaxableCompensation - listQuarterPayroll)
                                        End If
                                    End If
                                End If
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    ' Rows and totals added before the error stay in the grids and the hashtable.
                    MsgBox(ex.Message)
                Finally
                    dbConnection.Close()
                End Try
            End Using
        End Using
    End Sub

End Module
