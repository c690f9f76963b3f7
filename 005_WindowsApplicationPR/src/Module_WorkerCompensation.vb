' Builds a pay summary in a C1FlexGrid for a date range and state by reading week rows from a SQL
' Server Compact database and matching them against in-memory DataTables. Each reader row is
' matched to an ssn record and its date-sorted timecard rows, and those rows are summed into
' hours, earnings, withholding and a weighted total. A grid row is written whenever the rate
' changes between consecutive timecards and again after a person's last timecard. The second
' routine does the same work, but fills its timecard table from a department-filtered query.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe

''' <summary>
''' Both routines write the same grid layout: column 1 the name text, 2 blank, 3 earnings, 4
''' regular, 5 column-12 sum, 6 overtime, 7 column-13 sum, 8 double time, 9 weighted total, 10 rate
''' to three decimals, 11 rate times weighted total over 100, 12 to 14 raw regular/overtime/double
''' values, and 15 the decrypted value. Column 0 is never written.
''' </summary>
Module Module_WorkerCompensation
    ''' <summary>
    ''' Fills fg for all departments. fg is cleared first, so the grid holds only the rows produced
    ''' by this call. Exceptions raised after the reader opens are shown in a message box rather
    ''' than passed to the caller.
    ''' </summary>
    Friend Sub GetWorkerCompensationInfo(ByRef fg As C1FlexGrid, ByVal datFirstDay As Date,
                                          ByVal datLastDay As Date, ByVal strState As String, ByVal blnIncludeTipsWages As Boolean)
        ' Clearing user data and cutting the grid to one row leaves only the header row, so the
        ' first row added below is row 1.
        fg.Clear(ClearFlags.UserData)
        fg.Rows.Count = 1
        ' The single security manager instance created here does every decryption for column 15 in
        ' this call.
        Dim clsSecurity As WELSANOR.MainSecurityManager
        Dim blnFirstRow As Boolean
        Dim TimecardRows() As DataRow
        Dim SSNRows() As DataRow
        Dim wageCategoryRows() As DataRow
        Dim calData As DataTable
        Dim strEmployee As String = String.Empty
        Dim strQuery As String = String.Empty
        Dim strSSN As String = String.Empty
        Dim strCalWorker As String = String.Empty
        Dim timeCardData As DataTable
        Dim ssnData As DataTable
        Dim wageCategoryFilters() As DataRow
        Dim wageCategoryTable As DataTable
        Dim blnNightDiff As Boolean
        ' These accumulators hold the totals for one rate group of one person. They are reset when
        ' a new person starts and again after each rate-break row is written.
        Dim decRegular As Decimal = 0.0
        Dim decOT As Decimal = 0.0
        Dim decDoubletimeOT As Decimal = 0.0
        Dim decTotalEarnings As Decimal = 0.0
        Dim decMuniWithheld As Decimal = 0.0
        Dim decPercentageWithheld As Decimal = 0.0
        Dim decGroupLifeHours As Decimal = 0.0
        Dim decEmployeeTotal As Decimal = 0.0
        Dim decRate As Decimal = 0.0
        clsSecurity = New WELSANOR.MainSecurityManager
        Dim strCal As String = String.Empty

        ' blnFirstRow makes the first timecard of a person set the rate without writing a row.
        blnNightDiff = False
        blnFirstRow = True
        ' The dates are embedded with ToShortDateString, so their text follows the current
        ' culture's short date pattern. Later code filters this table by timecard_ssn, sorts it by
        ' timecard_date, and reads rate, workcal_index and columns 6 to 13 and 19 by position, so
        ' the result must expose those columns in that order.
        strCal = "DECLARE @StartDate DateTime;" & vbCrLf & "DECLARE @EndDate DateTime;" & vbCrLf & "DECLARE @City VarChar(50);" & vbCrLf &
                "SET @StartDate = '" & datFirstDay.ToShortDateString & "';" & vbCrLf & "SET @EndDate = '" & datLastDay.ToShortDateString & "';" & vbCrLf &
        "select * from worker order by lastname;"
        timeCardData = QueryDatabaseForTable("timeCard", strCal)
        ' The calendar, wage category and ssn tables are each loaded once in full. Each timecard
        ' is then looked up with DataTable.Select in memory instead of with one query per row.
        strCal = "select * from workercal"
        calData = QueryDatabaseForTable("calData", strCal)
        strCal = "select * from wagecategory"
        wageCategoryTable = QueryDatabaseForTable("wageCategory", strCal)
        strCal = "select * from ssn"
        ssnData = QueryDatabaseForTable("ssn", strCal)
        ' Single quotes in strState are doubled so the state value stays inside its SQL string
        ' literal. The rows this query returns drive the main loop, one lookup per row.
        strCal = "DECLARE @StartDate DateTime;" & vbCrLf & "DECLARE @EndDate DateTime;" & vbCrLf & "DECLARE @State VarChar(50);" & vbCrLf &
                "SET @StartDate = '" & datFirstDay.ToShortDateString & "';" & vbCrLf & "SET @EndDate = '" & datLastDay.ToShortDateString & "';" & vbCrLf &
                "SET @State = '" & Replace(strState, "'", "''") & "';" & vbCrLf &
                "select week_no_year, min(workcal_date) as startCalDate , max(workcal_date) as endCalDate from workercal where workcal_date >= @STARTDATE and workcal_date <= @EndDate and state = @State" & vbCrLf &
                "group by week_no_year order by startCalDate"
        ' The connection is opened inside the Using block. The Finally clause closes it even when
        ' a lookup throws.
        Using clsConnection As New SqlCeConnection(Utility.g_strConnectionString)
            Using cmd As New SqlCeCommand(strCal, clsConnection)
                clsConnection.Open()
                Try
                    Using reader As SqlCeDataReader = cmd.ExecuteReader()
                        ' Each reader row starts a new person. If the same ssn value comes back in
                        ' more than one row, that person's timecards are summed again and written
                        ' again.
                        While reader.Read()
                            ' The ssn value is quoted into a DataTable filter expression. A person
                            ' with no ssn record, or with no timecards, adds nothing to the grid.
                            strCalWorker = "ssn = '" & reader.Item("ssn").ToString & "'"
                            SSNRows = ssnData.Select(strCalWorker)
                            If SSNRows.Length <> 0 Then
                                strCalWorker = "timecard_ssn = '" & reader.Item("ssn").ToString & "'"
                                ' Sorting by timecard_date makes rate breaks follow date order.
                                ' For example, rates 10, 10, 12 on successive dates give one row
                                ' at rate 10 covering two timecards, then a row at rate 12.
                                TimecardRows = timeCardData.Select(strCalWorker, "timecard_date ASC")
                                If TimecardRows.Count > 0 Then
                                    ' Every total is zeroed before a new person's timecards are
                                    ' summed, so nothing carries over from the previous person.
                                    decRegular = 0
                                    decOT = 0
                                    decDoubletimeOT = 0
                                    decRate = 0
                                    decTotalEarnings = 0
                                    decMuniWithheld = 0
                                    decPercentageWithheld = 0
                                    decEmployeeTotal = 0
                                    decGroupLifeHours = 0
                                    blnFirstRow = True

                                    ' The name column is built as "lastname, firstname sac_number"
                                    ' from the first matching ssn record.
                                    strEmployee = String.Concat(SSNRows(0).Item("employee_lastname").ToString, ", ", SSNRows(0).Item("employee_firstname").ToString, " ", SSNRows(0).Item("sac_number").ToString)
                                    strSSN = SSNRows(0).Item("encrypted_ssn").ToString
                                    For l As Integer = 0 To TimecardRows.GetUpperBound(0)
                                        ' The first timecard only sets decRate. It is then summed
                                        ' like any other row further down.
                                        If blnFirstRow Then
                                            If IsNothing(TimecardRows(l).Item("rate")) Then
                                                decRate = 0.0
                                            Else
                                                decRate = CDec(TimecardRows(l).Item("rate").ToString)
                                            End If
                                            blnFirstRow = False
                                        Else
                                            ' The Double rate is compared with the row's rate
                                            ' text, which VB converts to a number for the
                                            ' comparison. A change closes the current group: its
                                            ' totals are written out before the current timecard
                                            ' is counted.
                                            If CType(decRate, Double) <> TimecardRows(l).Item("rate").ToString Then
                                                ' For example, a weighted total of 400 at rate 1.25
                                                ' gives 400 × 1.25 / 100 = 5.00.
                                                decGroupLifeHours = (decEmployeeTotal * decRate) / CDec(100)
                                                ' The rate-break row uses the same column layout as
                                                ' the final row written after the loop.
                                                fg.Rows.Add()
                                                fg.Item(fg.Rows.Count - 1, 1) = strEmployee
                                                fg.Item(fg.Rows.Count - 1, 2) = ""
                                                fg.Item(fg.Rows.Count - 1, 3) = decTotalEarnings.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 4) = decRegular.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 5) = decMuniWithheld.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 6) = decOT.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 7) = decPercentageWithheld.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 8) = decDoubletimeOT.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 9) = decEmployeeTotal.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 10) = FormatNumber(decRate, 3).ToString
                                                fg.Item(fg.Rows.Count - 1, 11) = decGroupLifeHours.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 12) = decRegular
                                                fg.Item(fg.Rows.Count - 1, 13) = decOT
                                                fg.Item(fg.Rows.Count - 1, 14) = decDoubletimeOT
                                                ' Column 15 is filled only when encrypted_ssn has
                                                ' text. Otherwise that cell stays empty for this
                                                ' row.
                                                If Not SSNRows(0).Item("encrypted_ssn") Is Nothing Then
                                                    If SSNRows(0).Item("encrypted_ssn").ToString.Length > 0 Then
                                                        fg.Item(fg.Rows.Count - 1, 15) = clsSecurity.StringDecrypt(String.Concat(SSNRows(0).Item("encrypted_ssn").ToString, ""), g_MSGText)
                                                    End If
                                                End If
                                                ' After the break row, the totals restart. The
                                                ' current timecard's rate becomes the new group's
                                                ' rate, and the timecard itself is summed below into
                                                ' the new group.
                                                decRegular = 0
                                                decOT = 0
                                                decDoubletimeOT = 0
                                                decTotalEarnings = 0
                                                decMuniWithheld = 0
                                                decPercentageWithheld = 0
                                                decEmployeeTotal = 0
                                                decGroupLifeHours = 0
                                                blnNightDiff = False

                                                If IsNothing(TimecardRows(l).Item("rate")) Then
                                                    decRate = 0.0
                                                Else
                                                    decRate = CDec(TimecardRows(l).Item("rate").ToString)
                                                End If
                                            End If
                                        End If
                                        ' A nonzero workcal_index selects the calendar-table
                                        ' lookup. Zero selects the wage-category lookup. Either
                                        ' way, the key used is the value in column 19.
                                        If CBool(TimecardRows(l).Item("workcal_index")) Then
                                            strQuery = "workcal_index = " & TimecardRows(l).Item(19).ToString
                                            wageCategoryRows = calData.Select(strQuery)
                                            ' If no calendar row matches, indexing element 0
                                            ' throws. The Catch below then reports it, and the
                                            ' remaining reader rows are not processed.
                                            blnNightDiff = CBool(wageCategoryRows(0).Item(11))
                                            ' Timecards whose column 19 equals 5 are dropped when
                                            ' tips wages are excluded, whatever the calendar flag
                                            ' says.
                                            If TimecardRows(l).Item(19) = 5 And Not blnIncludeTipsWages Then
                                                blnNightDiff = False
                                            End If
                                        Else
                                            strQuery = "wagecategory_id = " & TimecardRows(l).Item(19).ToString
                                            wageCategoryFilters = wageCategoryTable.Select(strQuery)
                                            ' When the category's column 1 equals 2, its column 13
                                            ' flag is inverted. Otherwise the flag is used as
                                            ' stored. IIf evaluates both branches, so column 13
                                            ' must be convertible for the Not as well.
                                            blnNightDiff = CBool(IIf(wageCategoryFilters(0).Item(1) = CInt(2), Not wageCategoryFilters(0).Item(13), wageCategoryFilters(0).Item(13)))
                                        End If

                                        ' Only timecards whose flag ends up True add anything.
                                        ' Timecards with a False flag leave every total unchanged,
                                        ' though they can still trigger a rate break above.
                                        If blnNightDiff Then
                                            ' Category 1 timecards get their own hour calculation.
                                            ' All other categories use the
                                            ' ConvertMinutesToRateHours path in the Else branch.
                                            If TimecardRows(l).Item(19) = 1 Then
                                                ' Column 8 is coerced to Boolean, so any nonzero
                                                ' value counts. A timecard with zero in columns 6, 7
                                                ' and 8 takes the Else branch and adds only column
                                                ' 11.
                                                If TimecardRows(l).Item(6) <> 0 Or TimecardRows(l).Item(7) <> 0 Or TimecardRows(l).Item(8) Then
                                                    ' When column 10 is zero, the three amounts go
                                                    ' through ConvertMinutesToRateHours rather than
                                                    ' being divided by column 10.
                                                    If TimecardRows(l).Item(10) = 0 Then
                                                        decRegular += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(6)))
                                                        decOT += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(7)))
                                                        decDoubletimeOT += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(8)))
                                                    Else
                                                        ' Each amount is divided by column 10, scaled by 1.5
                                                        ' for overtime and 2 for double time. For example,
                                                        ' 100, 30 and 20 with column 10 at 10 give 10, 2 and
                                                        ' 1. FormatNumber with -1 rounds to the regional
                                                        ' default digits and returns text, which is
                                                        ' converted back when added.
                                                        decRegular += FormatNumber(TimecardRows(l).Item(6) / TimecardRows(l).Item(10), -1)
                                                        decOT += FormatNumber(TimecardRows(l).Item(7) / (TimecardRows(l).Item(10) * 1.5), -1)
                                                        decDoubletimeOT += FormatNumber(TimecardRows(l).Item(8) / (TimecardRows(l).Item(10) * 2), -1)
                                                    End If

                                                    ' Columns 11, 12 and 13 are added as they stand into
                                                    ' earnings and the two withholding totals.
                                                    decTotalEarnings += TimecardRows(l).Item(11)
                                                    decMuniWithheld += TimecardRows(l).Item(12)
                                                    decPercentageWithheld += TimecardRows(l).Item(13)
                                                    ' The weighted total adds column 6 plus column 7
                                                    ' over 1.5 plus column 8 over 2. For example, 100 +
                                                    ' 30/1.5 + 20/2 = 130.
                                                    decEmployeeTotal += TimecardRows(l).Item(6) + TimecardRows(l).Item(7) / 1.5 + TimecardRows(l).Item(8) / 2
                                                Else
                                                    ' With no amounts in columns 6 to 8, column 11 feeds
                                                    ' both the earnings total and the weighted total, so
                                                    ' the weighted total mixes both kinds of figure.
                                                    decTotalEarnings += TimecardRows(l).Item(11)
                                                    decEmployeeTotal += TimecardRows(l).Item(11)
                                                End If
                                            Else
                                                ' This path applies ConvertMinutesToRateHours
                                                ' whatever column 10 holds, unlike category 1.
                                                If TimecardRows(l).Item(6) <> 0 Or TimecardRows(l).Item(7) <> 0 Or TimecardRows(l).Item(8) Then
                                                    decRegular += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(6)))
                                                    decOT += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(7)))
                                                    decDoubletimeOT += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(8)))
                                                    decTotalEarnings += TimecardRows(l).Item(11)
                                                    decMuniWithheld += TimecardRows(l).Item(12)
                                                    decPercentageWithheld += TimecardRows(l).Item(13)
                                                    decEmployeeTotal += TimecardRows(l).Item(6) + TimecardRows(l).Item(7) / 1.5 + TimecardRows(l).Item(8) / 2
                                                Else
                                                    decTotalEarnings += TimecardRows(l).Item(11)
                                                    decEmployeeTotal += TimecardRows(l).Item(11)
                                                End If
                                            End If
                                        End If
                                    Next
                                    ' This uses the rate of the last group, which is the rate of
                                    ' the person's latest timecard.
                                    decGroupLifeHours = (decEmployeeTotal * decRate) / 100
                                    ' The closing row for a person is written even when no
                                    ' timecard had its flag set. In that case every total shows
                                    ' 0.00.
                                    fg.Rows.Add()
                                    fg.Item(fg.Rows.Count - 1, 1) = strEmployee
                                    fg.Item(fg.Rows.Count - 1, 2) = ""
                                    fg.Item(fg.Rows.Count - 1, 3) = decTotalEarnings.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 4) = decRegular.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 5) = decMuniWithheld.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 6) = decOT.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 7) = decPercentageWithheld.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 8) = decDoubletimeOT.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 9) = decEmployeeTotal.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 10) = FormatNumber(decRate, 3).ToString
                                    fg.Item(fg.Rows.Count - 1, 11) = decGroupLifeHours.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 12) = decRegular
                                    fg.Item(fg.Rows.Count - 1, 13) = decOT
                                    fg.Item(fg.Rows.Count - 1, 14) = decDoubletimeOT

                                    ' The same decryption rule as for the rate-break row applies
                                    ' to the closing row.
                                    If Not SSNRows(0).Item("encrypted_ssn") Is Nothing Then
                                        If SSNRows(0).Item("encrypted_ssn").ToString.Length > 0 Then
                                            fg.Item(fg.Rows.Count - 1, 15) = clsSecurity.StringDecrypt(String.Concat(SSNRows(0).Item("encrypted_ssn").ToString, ""), g_MSGText)
                                        End If
                                    End If
                                End If
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    ' Any failure stops the read loop. The message text is shown, and the grid
                    ' keeps the rows already added.
                    MsgBox(ex.Message)
                Finally
                    ' Closing here comes before the Using blocks dispose the command and the
                    ' connection.
                    clsConnection.Close()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Same summary as GetWorkerCompensationInfo, but the timecard table comes from a query
    ''' restricted to intDepartmentID. After a rate break it also blanks the name for later rows of
    ''' that person.
    ''' </summary>
    Friend Sub GetDepartmentWorkerCompensationInfo(ByRef fg As C1FlexGrid, ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String, ByVal blnIncludeTipsWages As Boolean, ByVal intDepartmentID As Integer)
        fg.Clear(ClearFlags.UserData)
        fg.Rows.Count = 1
        Dim clsSecurity As WELSANOR.MainSecurityManager
        Dim blnFirstRow As Boolean
        Dim TimecardRows() As DataRow
        Dim SSNRows() As DataRow
        Dim wageCategoryRows() As DataRow
        Dim calData As DataTable
        Dim strEmployee As String = String.Empty
        Dim strQuery As String = String.Empty
        Dim strSSN As String = String.Empty
        Dim strCalWorker As String = String.Empty
        Dim timeCardData As DataTable
        Dim ssnData As DataTable
        Dim wageCategoryFilters() As DataRow
        Dim wageCategoryTable As DataTable
        Dim blnNightDiff As Boolean
        Dim decRegular As Decimal = 0.0
        Dim decOT As Decimal = 0.0
        Dim decDoubletimeOT As Decimal = 0.0
        Dim decTotalEarnings As Decimal = 0.0
        Dim decMuniWithheld As Decimal = 0.0
        Dim decPercentageWithheld As Decimal = 0.0
        Dim decGroupLifeHours As Decimal = 0.0
        Dim decEmployeeTotal As Decimal = 0.0
        Dim decRate As Decimal = 0.0
        clsSecurity = New WELSANOR.MainSecurityManager
        Dim strCal As String = String.Empty

        blnNightDiff = False
        blnFirstRow = True
        ' This query joins the calendar to its employment link table and filters on department_id.
        ' Its result becomes timeCardData, which the loop below filters by timecard_ssn and reads
        ' by rate, workcal_index and column position. intDepartmentID is appended as a number, so
        ' no quoting is needed.
        strCal = "DECLARE @StartDate DateTime;" & vbCrLf & "DECLARE @EndDate DateTime;" & vbCrLf & "DECLARE @State VarChar(50);" & vbCrLf &
                "SET @StartDate = '" & datFirstDay.ToShortDateString & "';" & vbCrLf & "SET @EndDate = '" & datLastDay.ToShortDateString & "';" & vbCrLf &
                "SET @State = '" & Replace(strState, "'", "''") & "';" & vbCrLf & "DECLARE @DepartmentId As Integer;" & vbCrLf &
                "SET @DepartmentID = " & intDepartmentID & ";" & vbCrLf &
                "SELECT week_no_year, MIN(workcal_date) AS startCalDate, MAX(workcal_date) AS endCalDate" & vbCrLf &
                "FROM WorkerCal INNER JOIN" & vbCrLf &
                "                      WorkerCalXEmployment ON WorkerCal.workcal_index = WorkerCalXEmployment.workcal_index INNER JOIN" & vbCrLf &
                "                      WorkerEmployment ON WorkerCalXEmployment.employee_id = WorkerEmployment.employee_id" & vbCrLf &
                "WHERE WorkerCal.Workcal_date >= @StartDate And WorkerCal.Workcal_date <= @EndDate AND WorkerCal.state = @State AND department_id = @DepartmentID" & vbCrLf &
                "group by week_no_year" & vbCrLf &
                "order by startCalDate"
        ' Only the timecard source differs from the first routine. The three lookup tables below
        ' are loaded the same way.
        timeCardData = QueryDatabaseForTable("timeCard", strCal)
        strCal = "select * from workercal"
        calData = QueryDatabaseForTable("calData", strCal)
        strCal = "select * from wagecategory"
        wageCategoryTable = QueryDatabaseForTable("wageCategory", strCal)
        strCal = "select * from ssn"
        ssnData = QueryDatabaseForTable("ssn", strCal)
        ' The reader query has no department condition. The department limit applies only through
        ' the timecard rows matched for each reader row.
        strCal = "DECLARE @StartDate DateTime;" & vbCrLf & "DECLARE @EndDate DateTime;" & vbCrLf & "DECLARE @State VarChar(50);" & vbCrLf &
                "SET @StartDate = '" & datFirstDay.ToShortDateString & "';" & vbCrLf & "SET @EndDate = '" & datLastDay.ToShortDateString & "';" & vbCrLf &
                "SET @State = '" & Replace(strState, "'", "''") & "';" & vbCrLf &
                "select week_no_year, min(workcal_date) as startCalDate , max(workcal_date) as endCalDate from workercal where workcal_date >= @STARTDATE and workcal_date <= @EndDate and state = @State" & vbCrLf &
                "group by week_no_year order by startCalDate"
        Using clsConnection As New SqlCeConnection(Utility.g_strConnectionString)
            Using cmd As New SqlCeCommand(strCal, clsConnection)
                clsConnection.Open()
                Try
                    Using reader As SqlCeDataReader = cmd.ExecuteReader()
                        ' Each reader row is processed as in the first routine. A person with no
                        ' matching timecards in the department-filtered table produces no grid
                        ' row.
                        While reader.Read()
                            strCalWorker = "ssn = '" & reader.Item("ssn").ToString & "'"
                            SSNRows = ssnData.Select(strCalWorker)
                            If SSNRows.Length <> 0 Then
                                strCalWorker = "timecard_ssn = '" & reader.Item("ssn").ToString & "'"
                                TimecardRows = timeCardData.Select(strCalWorker, "timecard_date ASC")
                                If TimecardRows.Count > 0 Then
                                    decRegular = 0
                                    decOT = 0
                                    decDoubletimeOT = 0
                                    decRate = 0
                                    decTotalEarnings = 0
                                    decMuniWithheld = 0
                                    decPercentageWithheld = 0
                                    decEmployeeTotal = 0
                                    decGroupLifeHours = 0
                                    blnFirstRow = True

                                    strEmployee = String.Concat(SSNRows(0).Item("employee_lastname").ToString, ", ", SSNRows(0).Item("employee_firstname").ToString, " ", SSNRows(0).Item("sac_number").ToString)
                                    strSSN = SSNRows(0).Item("encrypted_ssn").ToString
                                    ' The per-timecard logic here mirrors
                                    ' GetWorkerCompensationInfo step for step, except for the name
                                    ' reset after a rate break.
                                    For l As Integer = 0 To TimecardRows.GetUpperBound(0)
                                        If blnFirstRow Then
                                            If IsNothing(TimecardRows(l).Item("rate")) Then
                                                decRate = 0.0
                                            Else
                                                decRate = CDec(TimecardRows(l).Item("rate").ToString)
                                            End If
                                            blnFirstRow = False
                                        Else
                                            ' A rate change between consecutive date-sorted
                                            ' timecards writes the group so far and starts a new
                                            ' group with the current timecard.
                                            If CType(decRate, Double) <> TimecardRows(l).Item("rate").ToString Then
                                                decGroupLifeHours = (decEmployeeTotal * decRate) / CDec(100)
                                                fg.Rows.Add()
                                                fg.Item(fg.Rows.Count - 1, 1) = strEmployee
                                                fg.Item(fg.Rows.Count - 1, 2) = ""
                                                fg.Item(fg.Rows.Count - 1, 3) = decTotalEarnings.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 4) = decRegular.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 5) = decMuniWithheld.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 6) = decOT.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 7) = decPercentageWithheld.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 8) = decDoubletimeOT.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 9) = decEmployeeTotal.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 10) = FormatNumber(decRate, 3).ToString
                                                fg.Item(fg.Rows.Count - 1, 11) = decGroupLifeHours.ToString("0.00")
                                                fg.Item(fg.Rows.Count - 1, 12) = decRegular
                                                fg.Item(fg.Rows.Count - 1, 13) = decOT
                                                fg.Item(fg.Rows.Count - 1, 14) = decDoubletimeOT
                                                If Not SSNRows(0).Item("encrypted_ssn") Is Nothing Then
                                                    If SSNRows(0).Item("encrypted_ssn").ToString.Length > 0 Then
                                                        fg.Item(fg.Rows.Count - 1, 15) = clsSecurity.StringDecrypt(String.Concat(SSNRows(0).Item("encrypted_ssn").ToString, ""), g_MSGText)
                                                    End If
                                                End If
                                                decRegular = 0
                                                decOT = 0
                                                decDoubletimeOT = 0
                                                decTotalEarnings = 0
                                                decMuniWithheld = 0
                                                decPercentageWithheld = 0
                                                decEmployeeTotal = 0
                                                decGroupLifeHours = 0
                                                blnNightDiff = False
                                                ' Clearing the name here leaves column 1 empty on
                                                ' this person's later rate-break rows and on the
                                                ' closing row. The next person sets the name again
                                                ' at the top of the loop.
                                                strEmployee = ""
                                                If IsNothing(TimecardRows(l).Item("rate")) Then
                                                    decRate = 0.0
                                                Else
                                                    decRate = CDec(TimecardRows(l).Item("rate").ToString)
                                                End If
                                            End If
                                        End If
                                        ' Nonzero workcal_index uses the calendar flag in column
                                        ' 11. Zero uses the wage category flag, inverted when its
                                        ' column 1 equals 2.
                                        If CBool(TimecardRows(l).Item("workcal_index")) Then
                                            strQuery = "workcal_index = " & TimecardRows(l).Item(19).ToString
                                            wageCategoryRows = calData.Select(strQuery)
                                            blnNightDiff = CBool(wageCategoryRows(0).Item(11))
                                            If TimecardRows(l).Item(19) = 5 And Not blnIncludeTipsWages Then
                                                blnNightDiff = False
                                            End If
                                        Else
                                            strQuery = "wagecategory_id = " & TimecardRows(l).Item(19).ToString
                                            wageCategoryFilters = wageCategoryTable.Select(strQuery)
                                            ' As above, both branches of IIf are evaluated before
                                            ' the choice is made.
                                            blnNightDiff = CBool(IIf(wageCategoryFilters(0).Item(1) = CInt(2), Not wageCategoryFilters(0).Item(13), wageCategoryFilters(0).Item(13)))
                                        End If
                                        ' Timecards whose flag is False still count toward rate
                                        ' breaks, but they add no hours or money.
                                        If blnNightDiff Then
                                            If TimecardRows(l).Item(19) = 1 Then
                                                If TimecardRows(l).Item(6) <> 0 Or TimecardRows(l).Item(7) <> 0 Or TimecardRows(l).Item(8) Then
                                                    If TimecardRows(l).Item(10) = 0 Then
                                                        decRegular += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(6)))
                                                        decOT += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(7)))
                                                        decDoubletimeOT += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(8)))
                                                    Else
                                                        decRegular += FormatNumber(TimecardRows(l).Item(6) / TimecardRows(l).Item(10), -1)
                                                        decOT += FormatNumber(TimecardRows(l).Item(7) / (TimecardRows(l).Item(10) * 1.5), -1)
                                                        decDoubletimeOT += FormatNumber(TimecardRows(l).Item(8) / (TimecardRows(l).Item(10) * 2), -1)
                                                    End If

                                                    decTotalEarnings += TimecardRows(l).Item(11)
                                                    decMuniWithheld += TimecardRows(l).Item(12)
                                                    decPercentageWithheld += TimecardRows(l).Item(13)
                                                    ' The weighted total again divides overtime by 1.5
                                                    ' and double time by 2. For example, 40 + 15/1.5 +
                                                    ' 8/2 = 54.
                                                    decEmployeeTotal += TimecardRows(l).Item(6) + TimecardRows(l).Item(7) / 1.5 + TimecardRows(l).Item(8) / 2
                                                Else
                                                    decTotalEarnings += TimecardRows(l).Item(11)
                                                    decEmployeeTotal += TimecardRows(l).Item(11)
                                                End If
                                            Else
                                                If TimecardRows(l).Item(6) <> 0 Or TimecardRows(l).Item(7) <> 0 Or TimecardRows(l).Item(8) Then
                                                    decRegular += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(6)))
                                                    decOT += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(7)))
                                                    decDoubletimeOT += ConvertMinutesToRateHours(CDec(TimecardRows(l).Item(8)))
                                                    decTotalEarnings += TimecardRows(l).Item(11)
                                                    decMuniWithheld += TimecardRows(l).Item(12)
                                                    decPercentageWithheld += TimecardRows(l).Item(13)
                                                    decEmployeeTotal += TimecardRows(l).Item(6) + TimecardRows(l).Item(7) / 1.5 + TimecardRows(l).Item(8) / 2
                                                Else
                                                    decTotalEarnings += TimecardRows(l).Item(11)
                                                    decEmployeeTotal += TimecardRows(l).Item(11)
                                                End If
                                            End If
                                        End If
                                    Next
                                    ' For example, a weighted total of 54 at rate 2.5 gives 1.35
                                    ' in column 11.
                                    decGroupLifeHours = (decEmployeeTotal * decRate) / 100
                                    fg.Rows.Add()
                                    fg.Item(fg.Rows.Count - 1, 1) = strEmployee
                                    fg.Item(fg.Rows.Count - 1, 2) = ""
                                    fg.Item(fg.Rows.Count - 1, 3) = decTotalEarnings.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 4) = decRegular.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 5) = decMuniWithheld.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 6) = decOT.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 7) = decPercentageWithheld.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 8) = decDoubletimeOT.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 9) = decEmployeeTotal.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 10) = FormatNumber(decRate, 3).ToString
                                    fg.Item(fg.Rows.Count - 1, 11) = decGroupLifeHours.ToString("0.00")
                                    fg.Item(fg.Rows.Count - 1, 12) = decRegular
                                    fg.Item(fg.Rows.Count - 1, 13) = decOT
                                    fg.Item(fg.Rows.Count - 1, 14) = decDoubletimeOT

                                    ' Column 15 is decrypted only when encrypted_ssn has text.
                                    If Not SSNRows(0).Item("encrypted_ssn") Is Nothing Then
                                        If SSNRows(0).Item("encrypted_ssn").ToString.Length > 0 Then
                                            fg.Item(fg.Rows.Count - 1, 15) = clsSecurity.StringDecrypt(String.Concat(SSNRows(0).Item("encrypted_ssn").ToString, ""), g_MSGText)
                                        End If
                                    End If
                                End If
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    ' Any exception stops the loop, with the grid partly filled.
                    MsgBox(ex.Message)
                Finally
                    ' The connection is closed whether or not the loop finished.
                    clsConnection.Close()
                End Try
            End Using
        End Using
    End Sub
End Module
