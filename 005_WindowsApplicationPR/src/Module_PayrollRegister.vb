' Computes payroll-register tax and workers' compensation amounts from check-register rows in a
' SQL Server Compact database, and loads lookup hashtables and report rows for the register. Each
' calculation follows the same path. It reads whole setup tables into DataTables through
' Module_DataTable.QueryDatabaseForTable, then streams check-register rows with a SqlCeDataReader.
' Each row is matched against those tables with DataTable.Select before it adds to a running
' total. Each method that queries directly opens its own connection from
' Utility.g_strConnectionString, shows an exception raised while reading in a message box instead
' of rethrowing it, and closes the connection in Finally. The locality routine also writes its
' results into a caller-owned C1 RenderTable and adds them to the caller's totals through ByRef
' parameters.
Imports System.Data.SqlServerCe

''' <summary>
''' Members are Friend, so any code in this assembly can call them without an instance. The module
''' holds no fields, so every value passes through parameters, ByRef arguments or the database.
''' </summary>
Module Module_PayrollRegister

#Region "Worker Comp Calculation"

  ' ******************************************************************************************
  ' CalculateWC()
  '
  ' Return Worker Comp Taxes for specific Employee
  '
  ' ******************************************************************************************
  Friend Function CalculateWC(datFirstDay As Date, datLastDay As Date, strState As String, lngEmployeeID As Long) As Decimal
    ' Sums workers' compensation amounts over check-register rows dated datFirstDay through
    ' datLastDay, for one employee, or for all employees when lngEmployeeID is 0. A row counts
    ' only when its work-code setup row has column 22 set. Its amount then comes from either the
    ' pay-type rule or the pre-tax-deduction rule, and each rule multiplies a base by the joined
    ' PR_PayType.Value and divides by 100.
    Dim strSQL As String
    Dim WCAmount As Decimal
    Dim strEmployeeId As String
    Dim blnSalary As Boolean
    Dim drSetup() As DataRow
    Dim drQuerySetup() As DataRow
    Dim dtPayType As DataTable
    Dim dtPreTaxDeduction As DataTable
    Dim dtWorkCodeSetup As DataTable

    WCAmount = 0
    strSQL = String.Empty
    strEmployeeId = String.Empty
    blnSalary = False

    ' The three lookup tables are read whole, once per call, so each check-register row can be
    ' matched in memory with DataTable.Select instead of through another query.
    strSQL = "SELECT * FROM PR_PayType"
    dtPayType = Module_DataTable.QueryDatabaseForTable("PR_PayType", strSQL)

    strSQL = "SELECT * FROM PR_PreTaxDeduction"
    dtPreTaxDeduction = Module_DataTable.QueryDatabaseForTable("PR_PreTaxDeduction", strSQL)

    strSQL = "SELECT * FROM PR_WorkCodeSetup"
    dtWorkCodeSetup = Module_DataTable.QueryDatabaseForTable("PR_WorkCodeSetup", strSQL)

    ' An id of 0 means all employees; any other id adds an equality filter and orders the rows by
    ' employee and pay type.
    If lngEmployeeID = 0 Then
      ' Dates are written into the SQL as yyyy-MM-dd, so the literal does not follow the current
      ' culture's short date format.
      strSQL = "SELECT PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.IdPayType, PR_PayType.Value, FGross, PRCHECKREGISTER.CurrentRegular, PRCHECKREGISTER.CurrentOTPay, PRCHECKREGISTER.CurrentSickPay, PRCHECKREGISTER.CurrentHoursGross FROM PRCHECKREGISTER LEFT JOIN PR_PayType ON PRCHECKREGISTER.IdPayType = PR_PayType.Id WHERE PRCHECKREGISTER.IdPayType IS NOT NULL AND FDate >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND FDate <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
    Else
      strSQL = "SELECT PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.IdPayType, PR_PayType.Value, FGross, PRCHECKREGISTER.CurrentRegular, PRCHECKREGISTER.CurrentOTPay, PRCHECKREGISTER.CurrentSickPay, PRCHECKREGISTER.CurrentHoursGross FROM PRCHECKREGISTER LEFT JOIN PR_PayType ON PRCHECKREGISTER.IdPayType = PR_PayType.Id WHERE PRCHECKREGISTER.IdPayType IS NOT NULL AND FDate >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND FDate <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND PRCHECKREGISTER.IdEmployee = " & lngEmployeeID & " ORDER BY PRCHECKREGISTER.IdEmployee ASC, PRCHECKREGISTER.IdPayType ASC"
    End If

    ' Using disposes the command and the connection even when the reader throws; the Close in
    ' Finally only closes the connection sooner.
    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              ' The filter matches the employee's id against the setup table's IdWorkCodeId
              ' column. When several setup rows match, only the first is consulted below.
              strEmployeeId = "IdWorkCodeId = " & db_reader("IdEmployee").ToString

              ' Select from WorkCodeSetup based on WC Work Codes
              drSetup = dtWorkCodeSetup.Select(strEmployeeId)

              ' If there is a record in the WorkCodeSetup, then we must include the Taxable expenses
              If drSetup.Length <> 0 Then
                ' Column 22 of that first setup row is read as a flag, and rows whose setup flag
                ' is false add nothing.
                If drSetup(0)(22) Then
                  If db_reader("") Then
                    ' The pay type is found by IdDescription. If Select returns no row, indexing
                    ' (0) raises and the Catch ends the whole calculation with 0.
                    strEmployeeId = "IdDescription = " & db_reader("IdPayType")
                    drQuerySetup = dtPayType.Select(strEmployeeId)

                    ' Column 11 of the pay-type row gates this path; when it is false the row adds
                    ' nothing.
                    If drQuerySetup(0)(11) Then
                      ' Pay Type amount is calculated as a percent
                      If db_reader("CurrentRegular") <> 0 Or db_reader("CurrentOTPay") <> 0 Or db_reader("CurrentSickPay") <> 0 Then
                        ' Overtime pay is divided by 1.5 and sick pay by 2, each rounded to two
                        ' places by FormatNumber, then both are added to FGross and the sum is
                        ' taken as a percent. Example: FGross 1000, CurrentOTPay 150,
                        ' CurrentSickPay 0 and Value 2 give (1000 + 100.00 + 0.00) * 2 / 100 = 22.
                        WCAmount = WCAmount + ((db_reader("FGross") + FormatNumber(db_reader("CurrentOTPay") / 1.5, 2) + FormatNumber(db_reader("CurrentSickPay") / 2, 2)) * db_reader("Value")) / 100
                      Else
                        ' When regular, overtime and sick pay are all zero, CurrentHoursGross is
                        ' the base instead; for example, 800 at Value 1.5 adds 12.
                        WCAmount = WCAmount + ((db_reader("CurrentHoursGross")) * (db_reader("Value"))) / 100
                      End If
                    End If
                  Else
                    strEmployeeId = "IdEmployeeId = " & db_reader("IdEmployee")
                    ' Only the first pre-tax-deduction row for the employee is used. If no row
                    ' matches, (0) raises and the Catch handles it.
                    drQuerySetup = dtPreTaxDeduction.Select(strEmployeeId)

                    ' This is a pre tax deduction taking care for all employees
                    blnSalary = IIf(drQuerySetup(0)(1) = 2, False, True)

                    ' blnSalary is False only when column 1 equals 2. The row therefore counts
                    ' when column 13 is False for that code, or True for any other code. For
                    ' example, column 1 = 2 with column 13 = False adds CurrentHoursGross * Value
                    ' / 100.
                    If drQuerySetup(0)(13) = blnSalary Then
                      WCAmount = WCAmount + ((db_reader("CurrentHoursGross")) * (db_reader("Value"))) / 100
                    End If
                  End If
                End If
              End If
            Loop
          End Using
        Catch ex As Exception
          ' The error is shown, and the function returns 0 rather than a partial sum.
          MsgBox(ex.Message)
          WCAmount = 0
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using

    ' Assigning to the function name sets the return value, which is the total, or 0 after an
    ' error.
    CalculateWC = WCAmount
  End Function

  ' ******************************************************************************************
  ' CalculateWC_NM()
  '
  ' Return Worker Comp New Mexico Taxes for specific Employee
  '
  ' ******************************************************************************************
  Friend Function CalculateWC_NM(datFirstDay As Date, datLastDay As Date, strState As String, lngEmployeeID As Long) As Decimal
    ' Sums the stored FWC amount of every check-register row in the date range whose employee's
    ' WorkState equals strState, for one employee, or for all when lngEmployeeID is 0. No rates
    ' are applied here.
    Dim strSQL As String
    Dim WCAmount As Decimal

    WCAmount = 0
    strSQL = String.Empty

    If lngEmployeeID = 0 Then
      ' The state is compared through the @WorkState parameter. Because the test sits in WHERE,
      ' rows whose LEFT JOIN found no employee, or whose WorkState is null, are excluded.
      strSQL = "SELECT PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.FWC, PR_Employee.Address3, PR_Employee.WorkState FROM PRCHECKREGISTER LEFT JOIN PR_PayType ON PRCHECKREGISTER.IdPayType = PR_PayType.Id LEFT JOIN PR_Employee ON PRCHECKREGISTER.IdEmployee = PR_Employee.Id WHERE WorkState = @WorkState AND PRCHECKREGISTER.IdPayType IS NOT NULL AND PRCHECKREGISTER.FDate >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND PRCHECKREGISTER.FDate <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
    Else
      strSQL = "SELECT PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.FWC, PR_Employee.Address3, PR_Employee.WorkState FROM PRCHECKREGISTER LEFT JOIN PR_PayType ON PRCHECKREGISTER.IdPayType = PR_PayType.Id LEFT JOIN PR_Employee ON PRCHECKREGISTER.IdEmployee = PR_Employee.Id WHERE WorkState = @WorkState AND PRCHECKREGISTER.IdPayType IS NOT NULL AND PRCHECKREGISTER.FDate >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND PRCHECKREGISTER.FDate <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND PRCHECKREGISTER.IdEmployee = " & lngEmployeeID & " ORDER BY PRCHECKREGISTER.IdEmployee ASC, PRCHECKREGISTER.IdPayType ASC"
    End If

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        ' A Nothing state is passed as String.Empty so the parameter always carries a value.
        db_comm.Parameters.AddWithValue("@WorkState", If(strState, String.Empty))
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              ' Each FWC is added directly. A null FWC raises, and this Catch leaves WCAmount as
              ' it was, so the sum collected up to that row is returned, unlike in CalculateWC.
              WCAmount = WCAmount + db_reader("FWC")
            Loop
          End Using
        Catch ex As Exception
          MsgBox(ex.Message)
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using

    CalculateWC_NM = WCAmount
  End Function
#End Region

#Region "State Industrial Calculation"

  ' ******************************************************************************************
  ' CalculateIndustrialInsurance_WA()
  '
  ' Return Worst Comp Washington Taxes for specific Employee
  '
  ' ******************************************************************************************
  Friend Function CalculateIndustrialInsurance_WA(datFirstDay As Date, datLastDay As Date, strState As String, Optional lngEmployeeID As Long = 0) As Decimal
    ' Accumulates Washington industrial insurance over matched check-register rows. For each row
    ' whose description has a pay type, it gathers hours from the periods linked to that
    ' description's work-code rates. When those hours are positive, it looks up the work code and
    ' the year's WA payroll rate and turns the hours into a two-place amount.
    Dim strSQL As String
    Dim intIndex As Integer
    Dim intIndex2 As Integer
    Dim strID As String
    Dim drQuerySetup() As DataRow
    Dim drQueryWC() As DataRow
    Dim drQuerySUI() As DataRow
    Dim drQueryWC_State() As DataRow
    Dim intYear As Integer
    Dim dblTotalIndustrialWA As Decimal
    Dim dtPayrollRate_WA As DataTable
    Dim dtWorkCodeInfo As DataTable
    Dim dtWorkCodeRate_WA As DataTable
    Dim dtPeriod As DataTable
    Dim dtPayType As DataTable
    Dim intHours As Integer
    Dim dblTotal As Decimal

    dblTotalIndustrialWA = 0
    dblTotal = 0
    strSQL = String.Empty
    strID = String.Empty
    intHours = 0
    ' Rates are chosen by the year of datLastDay, so a range spanning two years uses the later
    ' year's rates throughout.
    intYear = datLastDay.Year
    strSQL = "SELECT * FROM PR_PayrollRate_WA WHERE IdYear = " & intYear & " AND IdState = 'WA'"
    dtPayrollRate_WA = Module_DataTable.QueryDatabaseForTable("PR_PayrollRate_WA", strSQL)

    ' Only work codes with an industrial tax id are loaded, so descriptions without one never find
    ' a rate below.
    strSQL = "SELECT * FROM PR_WorkCodeInformation WHERE IdIndustrialTax IS NOT NULL"
    dtWorkCodeInfo = Module_DataTable.QueryDatabaseForTable("PR_WorkCodeInformation", strSQL)

    strSQL = "SELECT * FROM PR_WorkCodeRate_WA" & datFirstDay.ToShortDateString & "" & datLastDay.ToShortDateString & ""
    dtWorkCodeRate_WA = Module_DataTable.QueryDatabaseForTable("PR_WorkCodeRate_WA", strSQL)

    ' Only periods ending inside the range are loaded, so hours from periods ending outside it are
    ' never counted.
    strSQL = "SELECT * FROM PR_Period WHERE DatePeriodEnd >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND DatePeriodEnd <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
    dtPeriod = Module_DataTable.QueryDatabaseForTable("PR_Period", strSQL)

    ' With an employee id, only that employee's pay types without a local tax are loaded; with 0,
    ' all pay types are loaded.
    If lngEmployeeID = 0 Then
      strSQL = "SELECT * FROM PR_PayType"
    Else
      strSQL = "SELECT * FROM PR_PayType WHERE IdEmployeeId = " & lngEmployeeID & " AND IdLocalTax IS NULL"
    End If
    dtPayType = Module_DataTable.QueryDatabaseForTable("PR_PayType", strSQL)

    strSQL = "SELECT PR_Period.Id, PR_Period.DatePeriodEnd, PR_PayType.IdDescription, PR_PayType.Value, PRCHECKREGISTER.CurrentHours, PR_Description.Actions, PR_Description.Liability FROM PRCHECKREGISTER INNER JOIN PR_Period ON PRCHECKREGISTER.IdPeriod = PR_Period.Id INNER JOIN PR_PayType ON PRCHECKREGISTER.IdPayType = PR_PayType.Id INNER JOIN PR_Description ON PR_Description.Id = PR_PayType.IdDescription" & datFirstDay.ToShortDateString & "" & datLastDay.ToShortDateString & ""

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              ' The check-register row is matched to a pay type through its description id, and
              ' only the first match is used.
              strID = "IdDescription = " & db_reader("IdDescription").ToString
              drQuerySetup = dtPayType.Select(strID)

              ' If there is a record in the StateSetup, then we must calculate the Industrial Insurance
              If drQuerySetup.Length <> 0 Then
                ' The hour and amount subtotals restart for each matched row, so one row's hours
                ' never feed another row's amount.
                intHours = 0
                dblTotal = 0

                If Not IsDBNull(drQuerySetup(0)("")) AndAlso drQuerySetup(0)("").ToString.Length > 0 Then
                  strID = "IdWorkCode = " & db_reader("IdDescription").ToString
                  drQueryWC = dtWorkCodeRate_WA.Select(strID, "")

                  ' GetUpperBound(0) is -1 for an empty result, so the loop body is skipped when
                  ' no rate rows match.
                  For intIndex = 0 To drQueryWC.GetUpperBound(0)
                    ' We need to check for previous hours on the same period and its work code, if any.
                    strID = "Id = " & drQueryWC(intIndex)(0).ToString
                    drQuerySUI = dtPeriod.Select(strID, "")

                    For intIndex2 = 0 To drQuerySUI.GetUpperBound(0)
                      If drQuerySUI(intIndex2)("").ToString = "" Then
                        Select Case drQuerySUI(intIndex2)("")
                          ' Values 2 through 4 of the tested column add no hours; any other value
                          ' adds the sum of three period columns.
                          Case 2 To 4
                          Case Else
                            intHours += drQuerySUI(intIndex2)("") + drQuerySUI(intIndex2)("") + drQuerySUI(intIndex2)("")
                        End Select
                      End If
                    Next
                  Next

                  ' Hours of zero or less skip the rate lookup, and the row then adds nothing.
                  If intHours > 0 Then
                    strID = "" & drQuerySetup(0)("")
                    drQueryWC_State = dtWorkCodeInfo.Select(strID, "")

                    If drQueryWC_State.Length <> 0 Then
                      strID = "" & drQueryWC_State(0)("").ToString
                      drQuerySUI = dtPayrollRate_WA.Select(strID, "")

                      ' When no rate row exists, dblTotal stays at the 0 set for this row, so the
                      ' addition below adds nothing.
                      If drQuerySUI.Count > 0 Then
                        If drQuerySUI(0)("") <> drQuerySUI(0)("") + drQuerySUI(0)("") + drQuerySUI(0)("") Then
                          ' intHours is divided by 60 before any rate is applied. When the
                          ' compared values differ, the amount uses the difference of two rates;
                          ' for example, intHours 600 with rates 0.9 and 0.3 gives 10 * 0.6 =
                          ' 6.00.
                          dblTotal = FormatNumber(intHours / 60 * (drQuerySUI(0)("") - drQuerySUI(0)("")), 2)
                        Else
                          ' Otherwise the first rate is applied in full and the next two at half,
                          ' each term rounded to two places. With intHours 600 and rates 0.5, 0.4
                          ' and 0.2, the terms are 5.00, 2.00 and 1.00, giving 8.00.
                          dblTotal = FormatNumber(intHours / 60 * drQuerySUI(0)(""), 2)
                          dblTotal += FormatNumber(intHours / 60 * (drQuerySUI(0)("") / 2), 2)
                          dblTotal += FormatNumber(intHours / 60 * (drQuerySUI(0)("") / 2), 2)
                        End If
                      End If

                      dblTotalIndustrialWA += FormatNumber(dblTotal, 2)
                    End If
                  End If
                End If
              End If
            Loop
          End Using
        Catch ex As Exception
          ' The partial total gathered before the error is still returned.
          MsgBox(ex.Message)
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using

    CalculateIndustrialInsurance_WA = dblTotalIndustrialWA
  End Function

  ' ******************************************************************************************
  ' CalculateWC_NV()
  '
  ' Return Worst Comp Nevada Taxes for specific Employee
  '
  ' ******************************************************************************************
  Friend Function CalculateWC_NV(datFirstDay As Date, datLastDay As Date, strState As String, lngEmployeeID As Long) As Decimal
    ' Computes Nevada workers' compensation with a per-employee wage ceiling. For each qualifying
    ' check-register row it walks that year's periods and splits work-code wages into two groups.
    ' Wages of periods ending before datFirstDay only fill the reserve. Wages of periods inside
    ' the range are taxed until the reserve reaches the ceiling.
    Dim strSQL As String
    Dim intIndex As Integer
    Dim intIndex2 As Integer
    Dim strEmployeeId As String
    Dim blnPercent As Boolean
    Dim drQuery() As DataRow
    Dim drSetup() As DataRow
    Dim drQuerySetup() As DataRow
    Dim dtPayType As DataTable
    Dim dtPreTaxDeduction As DataTable
    Dim dtWorkCodeSetup As DataTable
    Dim blnSalary As Boolean
    Dim dblWCReserveLimit As Decimal
    Dim dtFirstDay As Date
    Dim drWorkCodeRate() As DataRow
    Dim dtEmployeeWCReserve As DataTable
    Dim dtWorkCodeRate_NV As DataTable
    Dim dblWCReserve As Decimal
    Dim dblWC As Decimal
    Dim dblTotalWC As Decimal

    dblTotalWC = 0
    dblWC = 0
    dblWCReserve = 0
    ' The ceiling is state setup item 4 for the year of datLastDay, rounded to two places.
    dblWCReserveLimit = FormatNumber(GetStateSetupInfo(datLastDay.Year, strState, 4), 2)
    ' The period scan starts on January 1 of datFirstDay's year, so wages paid earlier that year
    ' count toward the ceiling.
    dtFirstDay = New Date(datFirstDay.Year, 1, 1)

    strSQL = String.Empty
    strEmployeeId = String.Empty
    blnSalary = False
    blnPercent = False

    strSQL = "SELECT * FROM PR_PayType"
    dtPayType = Module_DataTable.QueryDatabaseForTable("PR_PayType", strSQL)

    strSQL = "SELECT * FROM PR_PreTaxDeduction"
    dtPreTaxDeduction = Module_DataTable.QueryDatabaseForTable("PR_PreTaxDeduction", strSQL)

    ' Periods are ordered oldest first, so earlier periods fill the reserve before current ones.
    strSQL = "SELECT PR_Period.Id, PR_Period.DateBegin, PR_Period.DatePeriodEnd, PR_Period.FiscalPeriods, PR_Period_WA.QuarterCounted, PR_Period_WA.YearCounted FROM PR_Period LEFT JOIN PR_Period_WA ON PR_Period.Id = PR_Period_WA.IdPeriod WHERE PR_Period.DatePeriodEnd >= '" & dtFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND PR_Period.DatePeriodEnd <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY DatePeriodEnd ASC"
    dtEmployeeWCReserve = Module_DataTable.QueryDatabaseForTable("PR_Period", strSQL)

    strSQL = "SELECT * FROM PR_WorkCodeRate_NV" & dtFirstDay.ToShortDateString & "" & datLastDay.ToShortDateString & ""
    dtWorkCodeRate_NV = Module_DataTable.QueryDatabaseForTable("PR_WorkCodeRate_NV", strSQL)

    If lngEmployeeID = 0 Then
      strSQL = "SELECT * FROM PR_WorkCodeSetup"
    Else
      strSQL = "" & lngEmployeeID & ""
    End If
    dtWorkCodeSetup = Module_DataTable.QueryDatabaseForTable("PR_WorkCodeSetup", strSQL)

    ' This query has no employee filter. lngEmployeeID only limits which setup rows load, and
    ' register rows without a setup match are skipped below.
    strSQL = "SELECT PRCHECKREGISTER.IdPeriod, PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.IdPayType, PR_PayType.Value, FGross, PR_PayType.IdDescription FROM PRCHECKREGISTER LEFT JOIN PR_PayType ON PRCHECKREGISTER.IdPayType = PR_PayType.Id WHERE PRCHECKREGISTER.IdPayType IS NOT NULL AND FDate >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND FDate <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              strEmployeeId = "IdWorkCodeId = " & db_reader("IdEmployee").ToString

              ' Select from WorkCodeSetup based on WC Work Codes
              drSetup = dtWorkCodeSetup.Select(strEmployeeId)

              ' If there is a record in the WorkCodeSetup, then we must include the Taxable expenses
              If drSetup.Length <> 0 Then
                ' As in CalculateWC, column 22 of the first setup row must be set for the row to
                ' count.
                If drSetup(0)(22) Then
                  ' The reserve restarts at zero for every check-register row.
                  dblWCReserve = 0

                  strEmployeeId = "IdWorkCodeId = " & db_reader("IdEmployee").ToString
                  drQuerySetup = dtEmployeeWCReserve.Select(strEmployeeId, "")

                  For intIndex = 0 To drQuerySetup.GetUpperBound(0)
                    ' Once the reserve is over the ceiling, later periods cannot add taxable
                    ' wages, so the scan stops. A reserve exactly at the ceiling continues.
                    If dblWCReserve > dblWCReserveLimit Then
                      Exit For
                    End If

                    strEmployeeId = "IdInsuranceId = " & drQuerySetup(intIndex)(0).ToString
                    ' Rate rows are those whose IdInsuranceId equals the period's Id.
                    drWorkCodeRate = dtWorkCodeRate_NV.Select(strEmployeeId, "")

                    For intIndex2 = 0 To drWorkCodeRate.GetUpperBound(0)
                      dblWC = 0

                      ' Column 20 picks how the rate row qualifies: through its pay type's column
                      ' 11 flag, or through the salary test on the pre-tax deduction found by
                      ' column 19.
                      If drWorkCodeRate(intIndex2)(20) Then
                        strEmployeeId = "IdDescription = " & drWorkCodeRate(intIndex2)(19).ToString
                        drQuery = dtPayType.Select(strEmployeeId)

                        If drQuery(0)(11) Then
                          ' Column 2 of the period row is DatePeriodEnd, by the SELECT order.
                          ' Periods ending before datFirstDay add their column-11 wages to the
                          ' reserve only, and the others add to dblWC. Comparing against
                          ' datFirstDay's short date string drops any time of day.
                          If CDate(drQuerySetup(intIndex)(2)) < CDate(datFirstDay.ToShortDateString) Then
                            dblWCReserve += drWorkCodeRate(intIndex2)(11)
                          Else
                            dblWC += drWorkCodeRate(intIndex2)(11)
                          End If
                        End If
                      Else
                        strEmployeeId = "IdEmployeeId = " & drWorkCodeRate(intIndex2)(19).ToString
                        drQuery = dtPreTaxDeduction.Select(strEmployeeId)

                        ' This is a pre tax deduction taking care for all employees
                        blnSalary = IIf(drQuery(0)(1) = 2, False, True)

                        ' This is the same salary test as in CalculateWC: column 1 equal to 2
                        ' requires column 13 to be False, and any other value requires True.
                        If drQuery(0)(13) = blnSalary Then
                          If CDate(drQuerySetup(intIndex)(2)) < CDate(datFirstDay.ToShortDateString) Then
                            dblWCReserve += drWorkCodeRate(intIndex2)(11)
                          Else
                            dblWC += drWorkCodeRate(intIndex2)(11)
                          End If
                        End If
                      End If

                      ' Caps taxable wages so the reserve never goes past the ceiling. Example:
                      ' ceiling 36000, reserve 35000 and dblWC 2000 make the reserve 37000, so
                      ' dblWC becomes 36000 - (37000 - 2000) = 1000, which adds 20 at a column-12
                      ' rate of 2.
                      If dblWC <> 0 Then
                        If dblWCReserve > dblWCReserveLimit Then
                          dblWC = 0
                        Else
                          dblWCReserve += dblWC

                          If dblWCReserve > dblWCReserveLimit Then
                            dblWC = dblWCReserveLimit - (dblWCReserve - dblWC)
                          End If
                        End If

                        dblTotalWC += (dblWC * drWorkCodeRate(intIndex2)(12)) / 100
                      End If
                    Next
                  Next
                End If
              End If
            Loop
          End Using
        Catch ex As Exception
          MsgBox(ex.Message)
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using

    CalculateWC_NV = dblTotalWC
  End Function

#End Region

#Region "GetStateRatesInformation"

  ' ******************************************************************************************
  ' GetStateRatesInformation()
  '
  ' Load dblSUIRate, dblSAUXRate1, dblSAUXRate2 and dblSAUXRate3 with state rates
  '
  ' ******************************************************************************************
  Friend Sub GetStateRatesInformation(intYear As Integer, strState As String, ByRef dblSUIRate As Decimal,
                                      ByRef dblSAUXRate1 As Decimal, ByRef dblSAUXRate2 As Decimal, ByRef dblSAUXRate3 As Decimal)
    ' Selects, per state, which setup items fill the SUI rate and up to three auxiliary rates, and
    ' how many decimals FormatNumber rounds each one to. Only the first Case whose list contains
    ' the state runs. An output not assigned in that Case keeps whatever value the caller passed
    ' in.
    Select Case strState
      Case "CA", "AK", "", ""
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 3)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 2), 3)
        dblSAUXRate2 = FormatNumber(GetStateSetupInfo(intYear, strState, 4), 3)
      Case "CO"
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 3)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 2), 3)
        ' Colorado's second auxiliary rate keeps four decimals, so 0.01234 becomes 0.0123 rather
        ' than 0.012.
        dblSAUXRate2 = FormatNumber(GetStateSetupInfo(intYear, strState, 4), 4)
        dblSAUXRate3 = FormatNumber(GetStateSetupInfo(intYear, strState, 9), 3)
      Case "MT", "SC", "TX", "VA", "VT", "WI", "WY", "", "", "", ""
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 3)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 2), 3)
      Case "LA", "RI", "", "", "", "", "", ""
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 3)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 3), 3)
      Case ""
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 3)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 2), 5)
      Case "NC", ""
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 3)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 5), 3)
        dblSAUXRate2 = FormatNumber(GetStateSetupInfo(intYear, strState, 3), 3)
      Case "IL"
        ' Illinois takes its SUI rate from item 5 rather than item 1, with four decimals, and
        ' rounds its first auxiliary rate to two decimals.
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 5), 4)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 7), 2)
        dblSAUXRate2 = FormatNumber(GetStateSetupInfo(intYear, strState, 9), 4)
        dblSAUXRate3 = FormatNumber(GetStateSetupInfo(intYear, strState, 11), 4)
      Case "KS"
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 3)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 4), 3)
      Case "NJ"
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 4)
        dblSAUXRate1 = FormatNumber(GetStateSetupInfo(intYear, strState, 3), 3)
      ' Unlisted states get only the SUI rate from item 1, and the three auxiliary outputs are
      ' left untouched.
      Case Else
        dblSUIRate = FormatNumber(GetStateSetupInfo(intYear, strState, 1), 3)
    End Select
  End Sub
#End Region

#Region "GetPayrollPayTypeInformationForWC()"

  ' ******************************************************************************************
  ' GetPayrollPayTypeInformationForWC()
  '
  ' Load Hashtable with PayType information
  '
  ' ******************************************************************************************
  Friend Sub GetPayrollPayTypeInformationForWC(ByRef data As Hashtable)
    ' Adds one entry per pay type to the caller's Hashtable, keyed by the boxed Id as read and
    ' holding its Value. Entries already in the table stay. Hashtable.Add raises on a key already
    ' present, and the Catch then shows the message and keeps the entries added so far.
    Dim strSQL As String

    strSQL = "SELECT Id, Value FROM PR_PayType"

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              ' The key keeps the reader's column type, so lookups must use a key of that same
              ' type; a boxed Integer and a boxed Long of equal value are different Hashtable
              ' keys.
              data.Add(db_reader("Id"), db_reader("Value"))
            Loop
          End Using
        Catch ex As Exception
          MsgBox(ex.Message)
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using
  End Sub
#End Region

#Region "GetPayrollPreTaxInformationForWC()"

  ' ******************************************************************************************
  ' GetPayrollPreTaxInformationForWC()
  '
  ' Load Hashtable with PreTaxDeduction information
  '
  ' ******************************************************************************************
  Friend Sub GetPayrollPreTaxInformationForWC(ByRef data As Hashtable)
    ' Works like GetPayrollPayTypeInformationForWC but reads the Id and Value pairs of
    ' PR_PreTaxDeduction, and the same duplicate-key and key-type rules apply.
    Dim strSQL As String

    strSQL = "SELECT Id, Value FROM PR_PreTaxDeduction"

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              data.Add(db_reader("Id"), db_reader("Value"))
            Loop
          End Using
        Catch ex As Exception
          MsgBox(ex.Message)
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using
  End Sub
#End Region

#Region "GetPayrollDescriptionInformation"

  ' ******************************************************************************************
  ' GetPayrollDescriptionInformation()
  '
  ' Get Paytypes based on criteria of PR_Description.Tips = True
  '
  ' ******************************************************************************************
  Friend Sub GetPayrollDescriptionInformation(ByRef PayrollDescription As Collections.Hashtable)
    Dim strSQL As String

    ' Tips is compared with the text 'True', and only descriptions passing that test are added.
    strSQL = "SELECT Id, Description FROM PR_Description WHERE Tips = 'True'"

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              ' Keys and values are stored as strings, so callers look up with the Id's string
              ' form, for example "12" rather than 12.
              PayrollDescription.Add(db_reader("Id").ToString, db_reader("Description").ToString)
            Loop
          End Using
        Catch ex As Exception
          MsgBox(ex.Message)
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using
  End Sub
#End Region

#Region "GetPayrollEmployeeInformation()"

  ' ******************************************************************************************
  ' GetPayrollEmployeeInformation()
  '
  ' Load Hashtable with Employee information
  '
  ' ******************************************************************************************
  Friend Sub GetPayrollEmployeeInformation(ByRef PayrollEmployee As Hashtable)
    ' Fills the caller's Hashtable with one display name per employee, keyed by EmployeeNumber as
    ' a string. Each name starts "LastName, FirstName" and is followed by further text.
    Dim strSQL As String

    strSQL = "SELECT Id, LastName, FirstName, EmployeeNumber FROM PR_Employee"

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              ' Two employees sharing an EmployeeNumber make Add raise. The Catch shows the
              ' message, and the remaining employees are not loaded.
              PayrollEmployee.Add(db_reader("EmployeeNumber").ToString, db_reader("LastName").ToString & ", " & db_reader("FirstName").ToString & "" & db_reader("").ToString & "")
            Loop
          End Using
        Catch ex As Exception
          MsgBox(ex.Message)
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using
  End Sub
#End Region

#Region "CalculateLocalTax"
  ' ******************************************************************************************
  ' CalculateLocalTax()
  '
  ' ******************************************************************************************
  Friend Function CalculateLocalTax(datFirstDay As Date, datLastDay As Date, IdLocalTax As Long, Optional strState As String = Nothing, Optional lngEmployeeID As Long = 0L) As Decimal
    ' Totals the check-register values that fall under the local tax IdLocalTax. Each reader row
    ' is matched to a preloaded check-register row, whose column 62 picks one of three rules. Each
    ' rule counts the row's Value at most once, and only when tax slot 1 or 2 is enabled and holds
    ' IdLocalTax.
    Dim strSQL As String
    Dim strID As String
    Dim drQuerySetup() As DataRow
    Dim drQueryWC() As DataRow
    Dim dblTotalLocalTax As Decimal
    Dim dtLocalTax As DataTable
    Dim dtPayType As DataTable
    Dim dtCheckRegister As DataTable
    Dim blnSalary As Boolean

    dblTotalLocalTax = 0
    strSQL = String.Empty
    strID = String.Empty
    blnSalary = False

    strSQL = "SELECT * FROM PR_PayType"
    dtPayType = Module_DataTable.QueryDatabaseForTable("PR_PayType", strSQL)

    strSQL = "SELECT * FROM PR_LocalTax"
    dtLocalTax = Module_DataTable.QueryDatabaseForTable("", strSQL)

    If lngEmployeeID = 0 Then
      ' The register table is loaded for all employees when lngEmployeeID is 0 and for one
      ' employee otherwise, with no date filter. Its Value column is the sum of three pay columns
      ' computed in SQL.
      strSQL = "SELECT PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.IdPayType, (PRCHECKREGISTER.FDefaultTaxInc + FFICAErned + PRCHECKREGISTER.FVacationPay) AS Value FROM PRCHECKREGISTER"
    Else
      strSQL = "SELECT PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.IdPayType, (PRCHECKREGISTER.FDefaultTaxInc + FFICAErned + PRCHECKREGISTER.FVacationPay) AS Value FROM PRCHECKREGISTER WHERE PRCHECKREGISTER.IdEmployee = " & lngEmployeeID & ""
    End If
    dtCheckRegister = Module_DataTable.QueryDatabaseForTable("", strSQL)

    strSQL = "" & IdLocalTax & "" & IdLocalTax & "" & datFirstDay.ToShortDateString & "" & datLastDay.ToShortDateString & ""

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              strID = "Id = " & db_reader("IdPayType").ToString
              drQuerySetup = dtCheckRegister.Select(strID)

              If drQuerySetup.Length <> 0 Then
                ' IsDBNull is tested first with AndAlso, so a null column 62 never reaches the
                ' Boolean test and falls to the Else rules.
                If Not IsDBNull(drQuerySetup(0)(62)) AndAlso drQuerySetup(0)(62) Then
                  ' Slot 1 is tried before slot 2 through ElseIf, so a row whose two slots both
                  ' hold IdLocalTax is counted once. Inside the parentheses, And evaluates both
                  ' operands, and IdTax1 is already known not to be null.
                  If Not IsDBNull(db_reader("IdTax1")) AndAlso (drQuerySetup(0)(20) And db_reader("IdTax1") = IdLocalTax) Then
                    dblTotalLocalTax += db_reader("Value")
                  ElseIf Not IsDBNull(db_reader("IdTax2")) AndAlso (drQuerySetup(0)(21) And db_reader("IdTax2") = IdLocalTax) Then
                    dblTotalLocalTax += db_reader("Value")
                  End If
                Else
                  If db_reader("IdLocalTax") Then
                    strID = "IdDescription = " & db_reader("IdPayType")
                    drQueryWC = dtPayType.Select(strID)

                    ' This rule also requires column 7 (slot 1) or column 8 (slot 2) of the
                    ' matching pay type to be set.
                    If Not IsDBNull(db_reader("IdTax1")) AndAlso (drQuerySetup(0)(20) And db_reader("IdTax1") = IdLocalTax) AndAlso drQueryWC(0)(7) Then
                      dblTotalLocalTax += db_reader("Value")
                    ElseIf Not IsDBNull(db_reader("IdTax2")) AndAlso (drQuerySetup(0)(21) And db_reader("IdTax2") = IdLocalTax) AndAlso drQueryWC(0)(8) Then
                      dblTotalLocalTax += db_reader("Value")
                    End If
                  Else
                    strID = "IdLocalTax = " & db_reader("IdPayType")
                    drQueryWC = dtLocalTax.Select(strID)

                    If Not IsDBNull(db_reader("IdTax1")) AndAlso (drQuerySetup(0)(20) And db_reader("IdTax1") = IdLocalTax) Then
                      ' This is the same salary test used elsewhere in this module: column 1 equal
                      ' to 2 gives False, and any other value gives True.
                      blnSalary = IIf(drQueryWC(0)(1) = 2, False, True)

                      If drQueryWC(0)("") = blnSalary Then
                        dblTotalLocalTax += db_reader("Value")
                      End If
                    ElseIf Not IsDBNull(db_reader("IdTax2")) AndAlso (drQuerySetup(0)(21) And db_reader("IdTax2") = IdLocalTax) Then
                      blnSalary = IIf(drQueryWC(0)("") = 2, False, True)

                      If drQueryWC(0)("") = blnSalary Then
                        dblTotalLocalTax += db_reader("Value")
                      End If
                    End If
                  End If
                End If
              End If
            Loop
          End Using

          ' The total is set only after the loop completes. On an error the function returns 0,
          ' not a partial sum.
          CalculateLocalTax = dblTotalLocalTax
        Catch ex As Exception
          MsgBox(ex.Message)

          Return 0
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using

  End Function
#End Region

#Region "PayrollRegisterLocality"
  ' ******************************************************************************************
  ' GetPayrollRegisterLocalityInformation()
  '
  ' ******************************************************************************************
  Friend Sub GetPayrollRegisterLocalityInformation(ByRef tableEmployerExpenses As C1.C1Preview.RenderTable, ByRef intRow As Integer, _
                                                   ByRef dblEmployerExpenses As Decimal, ByRef dblStateDeposit As Decimal, datDate1 As Date, datDate2 As Date, strState As String, lngEmployeeID As Long)
    ' Handles employer-liability rates of strState for datDate1's year whose description code is
    ' PFMLOYER or PFMLEMPLO. For each one it sums matching wages from the range's check-register
    ' rows and applies the rate. It then adds the amount to both caller totals and writes the code
    ' and amount into the next row of tableEmployerExpenses. Other rate rows leave the table and
    ' the totals unchanged.
    Dim strSQL As String
    Dim drLocality() As DataRow
    Dim drQueryLocality() As DataRow
    Dim drQueryPayType() As DataRow
    Dim blnPercent As Boolean
    Dim dblValue As Decimal
    Dim dtLocality As DataTable
    Dim dtLocality2 As DataTable
    Dim dtLocality3 As DataTable
    Dim dtPreEmployeeDeduction As DataTable
    Dim intYear As Integer
    Dim intIndex As Integer
    Dim strID As String

    dblValue = 0
    ' The rate year comes from datDate1, the start of the range.
    intYear = datDate1.Year
    strSQL = String.Empty
    strID = String.Empty
    blnPercent = False

    strSQL = "SELECT * FROM PR_PayType"
    dtLocality2 = Module_DataTable.QueryDatabaseForTable("PR_PayType", strSQL)

    strSQL = "SELECT PR_Locality.Id, PR_Locality.Percent, PR_Locality.Country, PR_Locality.State, PR_Locality.County, PR_Locality.City, PR_Locality.Location FROM PR_Locality"
    dtLocality = Module_DataTable.QueryDatabaseForTable("PR_Locality", strSQL)

    If lngEmployeeID = 0 Then
      strSQL = ""
    Else
      strSQL = "" & lngEmployeeID & ""
    End If
    dtPreEmployeeDeduction = Module_DataTable.QueryDatabaseForTable("", strSQL)

    If lngEmployeeID = 0 Then
      ' Register rows are joined to their employees, limited to the date range and ordered by
      ' Address3.
      strSQL = "SELECT PR_Employee.Address3, PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.IdPayType, PRCHECKREGISTER.IdTax1, PRCHECKREGISTER.IdTax2 FROM PR_Employee INNER JOIN PRCHECKREGISTER ON PR_Employee.Id = PRCHECKREGISTER.IdEmployee WHERE FDate >= '" & datDate1.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND FDate <= '" & datDate2.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY PR_Employee.Address3 ASC"
    Else
      strSQL = "SELECT PR_Employee.Address3, PRCHECKREGISTER.IdEmployee, PRCHECKREGISTER.IdPayType, PRCHECKREGISTER.IdTax1, PRCHECKREGISTER.IdTax2 FROM PR_Employee INNER JOIN PRCHECKREGISTER ON PR_Employee.Id = PRCHECKREGISTER.IdEmployee WHERE PRCHECKREGISTER.IdEmployee = " & lngEmployeeID & " AND FDate >= '" & datDate1.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND FDate <= '" & datDate2.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY PR_Employee.Address3 ASC"
    End If
    dtLocality3 = Module_DataTable.QueryDatabaseForTable("PRCHECKREGISTER", strSQL)

    ' Only rates whose description is flagged as a liability and has a tax type are read.
    strSQL = "SELECT PR_PayrollRate.Id, PR_PayrollRate.IdTaxType, PR_PayrollRate.IdCodeDescription, PR_PayrollRate.LiabilityCode, PR_PayrollRate.ExpenseCode, PR_PayrollRate.Rate, PR_PayrollRate.IdYear, PR_PayrollRate.IdState FROM PR_PayrollRate LEFT JOIN PR_Description ON PR_PayrollRate.IdCodeDescription = PR_Description.Id WHERE PR_PayrollRate.IdState = @IdState AND PR_PayrollRate.IdYear = " & intYear & " AND PR_Description.Liability = 1 AND PR_Description.IdTaxType IS NOT NULL"

    Using db_conn As New SqlCeConnection(Utility.g_strConnectionString)
      Using db_comm As New SqlCeCommand(strSQL, db_conn)
        db_comm.Parameters.AddWithValue("@IdState", If(strState, String.Empty))
        db_conn.Open()

        Try
          Using db_reader As SqlCeDataReader = db_comm.ExecuteReader
            Do While db_reader.Read()
              ' Rate rows without a description code are skipped.
              If IsDBNull(db_reader("IdCodeDescription")) Then

              Else

                ' ToUpper makes the code comparison case-insensitive; Or evaluates both sides,
                ' which only repeats the string conversion.
                If db_reader("IdCodeDescription").ToString.ToUpper = "PFMLOYER" Or _
                    db_reader("IdCodeDescription").ToString.ToUpper = "PFMLEMPLO" Then
                  ' Each rate row starts its wage sum from zero.
                  dblValue = 0

                  ' A null or true LiabilityCode builds the register filter from the rate's tax
                  ' type, and a false one builds it from the description code.
                  If IsDBNull(db_reader("LiabilityCode")) Then
                    strID = "Id = " & db_reader("IdTaxType").ToString
                  Else
                    If db_reader("LiabilityCode") Then
                      strID = "Id = " & db_reader("IdTaxType").ToString
                    Else
                      strID = "Id = " & db_reader("IdCodeDescription").ToString
                    End If
                  End If

                  drLocality = dtLocality3.Select(strID)

                  For intIndex = 0 To drLocality.GetUpperBound(0)
                    strID = "IdEmployeeId = " & drLocality(intIndex)("").ToString

                    ' The calculation will contemplate default tax 1 or Default Tax 2 if that is the case
                    drQueryPayType = dtPreEmployeeDeduction.Select(strID)

                    ' Register rows without a matching deduction row add nothing.
                    If drQueryPayType.Length <> 0 Then
                      ' Column 62 chooses between three rules, mirroring CalculateLocalTax. The
                      ' first uses only the slot flags in columns 20 and 21, the second adds
                      ' pay-type columns 7 and 8, and the third adds the locality test.
                      If Not IsDBNull(drQueryPayType(0)(62)) AndAlso drQueryPayType(0)(62) Then
                        If Not IsDBNull(drLocality(intIndex)("")) AndAlso (drQueryPayType(0)(20) And drLocality(intIndex)("") = db_reader("IdDescription").ToString) Then
                          dblValue += drLocality(intIndex)("")
                        ElseIf Not IsDBNull(drLocality(intIndex)("")) AndAlso (drQueryPayType(0)(21) And drLocality(intIndex)("") = db_reader("IdDescription").ToString) Then
                          dblValue += drLocality(intIndex)("")
                        End If
                      Else
                        If drLocality(intIndex)("") Then
                          strID = "Id = " & drLocality(intIndex)("")
                          drQueryLocality = dtLocality2.Select(strID)

                          If Not IsDBNull(drLocality(intIndex)("")) AndAlso (drQueryPayType(0)(20) And drLocality(intIndex)("") = db_reader("IdDescription").ToString) AndAlso drQueryLocality(0)(7) Then
                            dblValue += drLocality(intIndex)("")
                          ElseIf Not IsDBNull(drLocality(intIndex)("")) AndAlso (drQueryPayType(0)(21) And drLocality(intIndex)("") = db_reader("IdDescription").ToString) AndAlso drQueryLocality(0)(8) Then
                            dblValue += drLocality(intIndex)("")
                          End If
                        Else
                          strID = "Id = " & drLocality(intIndex)("")
                          drQueryLocality = dtLocality.Select(strID)

                          If Not IsDBNull(drLocality(intIndex)("")) AndAlso (drQueryPayType(0)(20) And drLocality(intIndex)("") = db_reader("IdDescription").ToString) Then
                            ' blnPercent is False only when locality column 1 equals 2.
                            blnPercent = IIf(drQueryLocality(0)(1) = 2, False, True)

                            If drQueryLocality(0)(7) = blnPercent Then
                              dblValue += drLocality(intIndex)("")
                            End If
                          ElseIf Not IsDBNull(drLocality(intIndex)("")) AndAlso (drQueryPayType(0)(21) And drLocality(intIndex)("") = db_reader("IdDescription").ToString) Then
                            blnPercent = IIf(drQueryLocality(0)(1) = 2, False, True)

                            If drQueryLocality(0)(8) = blnPercent Then
                              dblValue += drLocality(intIndex)("")
                            End If
                          End If
                        End If
                      End If
                    End If
                  Next

                  ' With LiabilityCode true or null (as above) the rate is a percent; otherwise it is a plain
                  ' multiplier. Example: wages of 50000 at rate 0.6 give 300.00 as a percent and
                  ' 30000.00 as a multiplier.
                  If IsDBNull(db_reader("LiabilityCode")) OrElse db_reader("LiabilityCode") Then
                    dblValue = FormatNumber(dblValue * db_reader("Rate") / 100, 2)
                  Else
                    dblValue = FormatNumber(dblValue * db_reader("Rate"), 2)
                  End If

                  ' The same rounded amount is added to both running totals, so they rise
                  ' together.
                  dblEmployerExpenses += dblValue
                  dblStateDeposit += dblValue

                  ' intRow is advanced before writing, so the caller passes the last used row and
                  ' gets back the row just written.
                  intRow += 1

                  ' Column 0 gets the description code, and column 1 gets the amount formatted to
                  ' two places.
                  tableEmployerExpenses.Cells(intRow, 0).Text = db_reader("IdCodeDescription").ToString
                  tableEmployerExpenses.Cells(intRow, 1).Text = FormatNumber(dblValue, 2).ToString
                End If
              End If
            Loop
          End Using
        Catch ex As Exception
          MsgBox(ex.Message)
        Finally
          db_conn.Close()
        End Try
      End Using
    End Using
  End Sub
#End Region

End Module
