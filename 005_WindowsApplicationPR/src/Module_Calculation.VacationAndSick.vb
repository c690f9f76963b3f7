' Works out an employee's vacation and sick hours accumulated, used and available as of a date,
' and returns them through ByRef arguments. It first loads the employee row and picks the start of
' the counting window: 1 January of the as-of year, a date derived from the hire date, or the
' employee's own accrual start dates. Time card rows in that window and several lookup tables are
' read into DataTables. A per-group sum query is then streamed so each qualifying time card
' group's rows can be sorted into sick, vacation or other hours. Finally the employee's setup row
' is applied according to the vacation and sick accrue types (0, 1 or 2) to turn the raw totals
' into the returned figures.
Imports System.Data.SqlServerCe

Partial Module Module_Calculation
#Region "Calculate employee vacation Time And Sick Time"

    ''' <summary>
    ''' Results come back only through the six ByRef integers. When no employee matches, the hire
    ''' date is missing, or the as-of date is before the hire date, the method returns without
    ''' assigning any of them, so the caller's values stay as they were.
    ''' </summary>
    Friend Sub CalculateVacationAndSickTime(ByVal strEmpID As String, ByVal datAsOfDate As Date, ByRef intVacAvailable As Integer, ByRef intSickAvailable As Integer, ByRef intVacUsed As Integer, ByRef intSickUsed As Integer, ByRef intVacAccumulated As Integer, ByRef intSickAccumulated As Integer)
        Dim strEmployeeID As String
        strEmployeeID = strEmpID

        ' The month-first text is parsed in the invariant culture, so it gives 1 January whatever
        ' the machine's culture.
        Dim datStartDateOfVacYear As Date = Date.Parse("1/1/" & datAsOfDate.Year, System.Globalization.CultureInfo.InvariantCulture)
        ' Kept apart from the vacation start because the accrual-date branch below can move the
        ' two starts independently.
        Dim datStartDateOfSickYear As Date = Date.Parse("1/1/" & datAsOfDate.Year, System.Globalization.CultureInfo.InvariantCulture)
        ' Scratch date reused for several unrelated conversions: the accrual start dates here, and
        ' each group's creation date inside the reader loop.
        Dim datTempDate As Date

        Dim intAsOfPayPeriod As Integer = 0 'so that pay period number of the employee as of date
        ' Used only for the single employee lookup; tracking is off because nothing read here is
        ' written back.
        Dim myDBContext As MyDatabaseContext = New MyDatabaseContext(g_strConnectionString)
        myDBContext.ObjectTrackingEnabled = False

        Dim objEmpInfo = From EmpInfo In myDBContext.PR_EmployeeInfo
                         Where EmpInfo.Id.Equals(strEmployeeID)
                         Select EmpInfo
        ' FirstOrDefault gives Nothing when no employee row has this Id, and the check below then
        ' skips the whole calculation.
        Dim resEmp As PR_EmployeeInfo = objEmpInfo.FirstOrDefault()
        ' The context is disposed as soon as the query has run; after this only the fields already
        ' read into resEmp are used.
        myDBContext.Dispose()
        If Not IsNothing(resEmp) Then
            ' The employee's PayPeriod value indexes listPayPeriodInYear, and the result is used
            ' later only as the divisor in vacation accrue type 0.
            intAsOfPayPeriod = CType(listPayPeriodInYear(resEmp.PayPeriod), Integer)
            ' A global setting chooses between a window based on the hire date and one based on 1
            ' January or the employee's accrual start dates.
            If g_blnDefaultUseDateOfHiredForCalculationVacAndSickTime_Setup Then
                If Not IsNothing(resEmp.DateHired) Then
                    ' An as-of date before the hire date leaves nothing to count, so the method
                    ' leaves without setting any outputs.
                    If datAsOfDate >= resEmp.DateHired Then
                        If datStartDateOfVacYear <> resEmp.DateHired Then
                            ' The call is skipped only when the hire date already equals 1
                            ' January; vacation and sick then get the same date computed from the
                            ' as-of date and the hire date.
                            datStartDateOfVacYear = GetFirstDateForVacationAndSickTime(datAsOfDate, resEmp.DateHired)
                        End If
                        If datStartDateOfSickYear <> resEmp.DateHired Then
                            datStartDateOfSickYear = GetFirstDateForVacationAndSickTime(datAsOfDate, resEmp.DateHired)
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    'This situation is missing date hired.
                    AMEMessageBoxShow(15, "Date Hired")
                    ' A missing hire date is reported to the user and ends the calculation with
                    ' the outputs untouched.
                    Exit Sub
                End If
            Else
                'If there is no start date for Vacation or Start date for Sick
                'then starts at January First for current year At As Of date
                If Not IsNothing(resEmp.VacationStartAccrualDate) AndAlso IsDate(resEmp.VacationStartAccrualDate) Then
                    ' An accrual start date is used only when it falls in the as-of year and
                    ' strictly before the as-of date. A date from the previous year, or one on or
                    ' after the as-of date, leaves the 1 January start in place.
                    datTempDate = resEmp.VacationStartAccrualDate
                    If datTempDate.Year = datAsOfDate.Year And CDate(resEmp.VacationStartAccrualDate) < datAsOfDate Then
                        datStartDateOfVacYear = resEmp.VacationStartAccrualDate
                    End If
                End If
                If Not IsNothing(resEmp.SickStartAccrualDate) AndAlso IsDate(resEmp.SickStartAccrualDate) Then
                    ' Same rule as vacation, applied to the sick start date on its own.
                    datTempDate = resEmp.SickStartAccrualDate
                    If datTempDate.Year = datAsOfDate.Year And CDate(resEmp.SickStartAccrualDate) < datAsOfDate Then
                        datStartDateOfSickYear = resEmp.SickStartAccrualDate
                    End If
                End If
            End If
            ' Doubling single quotes lets the ID sit inside the single-quoted literals of the SQL
            ' text below and of the DataTable filter expressions used in the reader block.
            Dim strSafeEmployeeID As String = Replace(strEmployeeID, "'", "''")
            Dim strSQLQuery As String = String.Empty

            ' Rows are read later by column position (Item(3), Item(13) and so on), so changing
            ' this column list changes what those positions refer to. The date window uses the
            ' vacation start date for every leave type. The dates are written as yyyy-MM-dd, so
            ' the text is in a form the database parses whatever the current culture.
            strSQLQuery = "SELECT EmployeeID, PayPeriod, LeaveType, HoursPerLeaveDay, Vacation, Vacation2, Over100pct, DollarTotal, " & _
                            " EarnType, IsTaxable, PayPeriod2, HoursUsedPerLeaveDay, SeqNo, TC_Group, Comment, DateUsed, " & _
                            " (Select Created from PR_TimeCardGroups a Where a.ID=PR_TimeCardFromPayroll.GroupID) as DateCreated, GroupID  " & _
                            "From PR_TimeCardFromPayroll " & _
                            "Where DateUsed>= '" & datStartDateOfVacYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & " 00:00' And DateUsed<= '" & datAsOfDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & " 23:59' " & _
                                " And EmployeeID = '" & strSafeEmployeeID & "' And Status In (1,2,4) " & _
                            " Order By EmployeeID, LeaveType, SeqNo"


            ' This table holds every time card row in the window, whatever its earn type; the
            ' reader loop picks rows out of it by GroupID.
            Dim dtTimeCard As DataTable = QueryDatabaseForTable("PR_TimeCardFromPayroll", strSQLQuery)

            strSQLQuery = "Select Distinct GroupType,ByPassGroup From PR_TCGroupAttribute"
            ' The lookup tables below are read whole and then narrowed in memory with
            ' DataTable.Select.
            Dim dtTimeCardGroupAttr As DataTable = QueryDatabaseForTable("PR_TCGroupAttribute", strSQLQuery)

            strSQLQuery = "Select [EmpID], [Allow_Sick_PR_CorpEXDivide_1],[Allow_Sick_PR_CorpEXDivide_2] From PR_EmpTimeCard_User"
            Dim dtEmpAllowSickUsed As DataTable = QueryDatabaseForTable("PR_EmpTimeCard_User", strSQLQuery)

            strSQLQuery = "Select * From PR_EmployeeSickVacationTotalCalculationSetup"
            Dim dtEmpSVSetup As DataTable = QueryDatabaseForTable("PR_EmployeeSickVacationTotalCalculationSetup", strSQLQuery)

            ' The two *Accumulated totals collect hours taken straight from time card rows, while
            ' intTempVacAcc and intTempSickAcc collect one setup value per group, used only by
            ' accrue type 0.
            Dim intTempVacAccumulated As Integer = 0
            Dim intTempSickAccumulated As Integer = 0
            Dim intTempVacAcc As Integer = 0
            Dim intTempVacUsed As Integer = 0
            Dim intTempSickUsed As Integer = 0
            Dim intTempSickAcc As Integer = 0
            Dim intTemp As Integer = 0
            ' These flags are cleared once before the loop, so after any row sets one it stays
            ' True for every later group.
            Dim blnCanAccrueOnVacation As Boolean = False
            Dim blnCanAccrueOnSick As Boolean = False

            Dim strFilter As String = String.Empty

            ' This sum query drives the reader loop. It is filtered to one employee and grouped by
            ' time card group, so the loop runs once per group. With no qualifying rows the totals stay
            ' 0, while the accrual setup steps below still run.
            strSQLQuery = "Select t.GroupID, Max(g.Created) as DateCreated, Sum(t.DollarTotal) as TotalAllowSick_1 " & _
                        "From PR_TimeCardFromPayroll t Left Join PR_TimeCardGroups g On g.ID = t.GroupID " & _
                        "Where t.DateUsed>= '" & datStartDateOfVacYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & " 0:00' And t.DateUsed<= '" & datAsOfDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & " 23:59' And t.EmployeeID = '" & strSafeEmployeeID & "' And t.Status In (1,2,4) And t.EarnType = '6a' And t.DollarTotal <> 0 " & _
                        " Group By t.EmployeeID, t.GroupID"

            ' A dedicated connection is opened because this query is streamed through a reader
            ' instead of being loaded into a DataTable.
            Using connection As New SqlCeConnection(g_strConnectionString)
                Using CommandObject As SqlCeCommand = New SqlCeCommand(strSQLQuery, connection)
                    connection.Open()

                    Try
                        blnCanAccrueOnVacation = False : blnCanAccrueOnSick = False
                        strFilter = "EmployeeID = '" & strSafeEmployeeID & "'"
                        ' The employee's rows are looked up once, outside the loop. Later code
                        ' always takes the first row, (0), so a missing row raises an exception
                        ' that the Catch below shows as a message.
                        Dim dtFilterStaySame As DataRow() = dtEmpAllowSickUsed.Select(strFilter)
                        strFilter = "EmployeeID = '" & strSafeEmployeeID & "'"
                        ' The first result feeds every vacation step and the second every sick
                        ' step, including the per-group additions inside the loop.
                        Dim dtFilterAdd As DataRow() = dtEmpSVSetup.Select(strFilter)

                        Using reader As SqlCeDataReader = CommandObject.ExecuteReader()
                            Dim dtTCGroupAttrRows() As DataRow

                            While reader.Read
                                ' GroupID goes into the filter without quotes, so the comparison
                                ' is numeric.
                                strFilter = "GroupID=" & reader("GroupID").ToString
                                ' The reader returns only groups that have at least one earn type
                                ' '6a' row with a non-zero dollar total. Every row of such a group
                                ' is then counted here, whatever its own earn type.
                                Dim dtTimeCardRows As DataRow() = dtTimeCard.Select(strFilter)

                                ' For an empty array GetUpperBound(0) is -1, so a group with no
                                ' matching rows adds nothing.
                                For i As Integer = 0 To dtTimeCardRows.GetUpperBound(0)
                                    ' Position 13 is TC_Group in the first query's column list.
                                    ' Positions 3, 4, 5 and 8 used below are HoursPerLeaveDay,
                                    ' Vacation, Vacation2 and EarnType.
                                    strFilter = "TC_Group = " & dtTimeCardRows(i).Item(13)
                                    dtTCGroupAttrRows = dtTimeCardGroupAttr.Select(strFilter)
                                    ' A row whose group has no attribute row is left out
                                    ' completely: it counts toward neither used nor accumulated
                                    ' hours.
                                    If dtTCGroupAttrRows.Length <> 0 Then
                                        Select Case dtTimeCardRows(i).Item(13)
                                            Case 2 'Sick
                                                ' Used sick hours are added for every sick row with
                                                ' an attribute row, before and regardless of the
                                                ' accrual check below.
                                                intTempSickUsed += dtTimeCardRows(i).Item(3)

                                                ' The first attribute row's value at position 12
                                                ' decides whether this row's hours also accrue.
                                                If dtTCGroupAttrRows(0).Item(12) Then
                                                    'No SickStartAccrualDate then accrue directly
                                                    If IsNothing(resEmp.SickStartAccrualDate) Then
                                                        intTempSickAccumulated += dtTimeCardRows(i).Item(3)
                                                        blnCanAccrueOnSick = True
                                                    Else
                                                        'Check the DateCreated vs SickStartAccrualDate
                                                        datTempDate = reader("DateCreated").ToString
                                                        ' The group's creation date comes back from the
                                                        ' reader, is converted to text and then to a Date.
                                                        ' Only groups created on or after the sick accrual
                                                        ' start date accrue.
                                                        If datTempDate >= resEmp.SickStartAccrualDate Then
                                                            intTempSickAccumulated += dtTimeCardRows(i).Item(3)
                                                            blnCanAccrueOnSick = True
                                                        End If
                                                    End If
                                                End If
                                            Case 4 'Vacation
                                                ' Vacation rows are handled like sick rows, but
                                                ' against the vacation accrual start date.
                                                intTempVacUsed += dtTimeCardRows(i).Item(3)

                                                If dtTCGroupAttrRows(0).Item(12) Then
                                                    If IsNothing(resEmp.VacationStartAccrualDate) Then
                                                        intTempVacAccumulated += dtTimeCardRows(i).Item(3)
                                                        blnCanAccrueOnVacation = True
                                                    Else
                                                        'Check the DateCreated vs VacationStartAccrualDate
                                                        datTempDate = reader("DateCreated").ToString()
                                                        If datTempDate >= resEmp.VacationStartAccrualDate Then
                                                            intTempVacAccumulated += dtTimeCardRows(i).Item(3)
                                                            blnCanAccrueOnVacation = True
                                                        End If
                                                    End If
                                                End If
                                            ' Rows that are neither sick nor vacation never count
                                            ' as used. When accrual is allowed, they add to the
                                            ' vacation accumulation and also to the sick
                                            ' accumulation.
                                            Case Else 'could be more data type involved
                                                If dtTCGroupAttrRows(0).Item(12) Then
                                                    If IsNothing(resEmp.VacationStartAccrualDate) Then
                                                        intTempVacAccumulated += dtTimeCardRows(i).Item(3)
                                                        blnCanAccrueOnVacation = True
                                                    Else
                                                        'Check the DateCreated vs VacationStartAccrualDate
                                                        datTempDate = reader("DateCreated").ToString()
                                                        If datTempDate >= resEmp.VacationStartAccrualDate Then
                                                            intTempVacAccumulated += dtTimeCardRows(i).Item(3)
                                                            blnCanAccrueOnVacation = True
                                                        End If
                                                    End If

                                                    If IsNothing(resEmp.SickStartAccrualDate) Then
                                                        ' For these four earn types the sick accumulation
                                                        ' takes HoursPerLeaveDay plus both vacation columns,
                                                        ' e.g. 8 + 2 + 1 = 11. Any other earn type adds only
                                                        ' the 8.
                                                        Select Case dtTimeCardRows(i).Item(8)
                                                            Case "3a", "3b", "3c", "61"
                                                                intTemp = dtTimeCardRows(i).Item(3) + dtTimeCardRows(i).Item(4) + dtTimeCardRows(i).Item(5)
                                                                intTempSickAccumulated += intTemp
                                                            Case Else
                                                                intTempSickAccumulated += dtTimeCardRows(i).Item(3)
                                                        End Select
                                                        blnCanAccrueOnSick = True
                                                    Else
                                                        'with SickStartAccrualDate then check the earn type need to be continued
                                                        datTempDate = reader("DateCreated").ToString
                                                        If datTempDate >= resEmp.SickStartAccrualDate Then
                                                            Select Case dtTimeCardRows(i).Item(8)
                                                                Case "3a", "3b", "3c", "61"
                                                                    intTemp = dtTimeCardRows(i).Item(3) + dtTimeCardRows(i).Item(4) + dtTimeCardRows(i).Item(5)
                                                                    intTempSickAccumulated += intTemp
                                                                Case Else
                                                                    intTempSickAccumulated += dtTimeCardRows(i).Item(3)
                                                            End Select
                                                            blnCanAccrueOnSick = True
                                                        End If
                                                    End If
                                                End If

                                        End Select

                                    End If
                                Next
                                'For the Vacation
                                If resEmp.VacationAccrueType = 0 And blnCanAccrueOnVacation = True Then
                                    ' One setup value is added per visited group once accrual has
                                    ' been allowed, e.g. three groups with position 4 = 2 give 6.
                                    ' This sum is read only by vacation accrue type 0.
                                    intTempVacAcc += dtFilterStaySame(0).Item(4)
                                End If
                                'For the Sick Time
                                If resEmp.SickAccrueType = 0 And blnCanAccrueOnSick = True Then
                                    ' The same per-group addition for sick, taken from the sick
                                    ' setup row and read only by sick accrue type 0.
                                    intTempSickAcc += dtFilterAdd(0).Item(4)
                                End If
                            End While

                            ' The raw time card totals are copied out first; each accrue type
                            ' below then adjusts these outputs in place.
                            intVacAccumulated = intTempVacAccumulated
                            intVacUsed = intTempVacUsed
                            intSickAccumulated = intTempSickAccumulated
                            intSickUsed = intTempSickUsed

                            'For the vacation
                            Select Case resEmp.VacationAccrueType
                                ' Type 0: positions 4 to 8 all zero count as no setup and give
                                ' zero. A positive position 7 overrides the rest. Otherwise a
                                ' non-zero per-group sum replaces the time card total, position 6
                                ' is applied, and a positive position 5 caps the result.
                                Case 0
                                    If dtFilterStaySame(0).Item(4) = 0 And dtFilterStaySame(0).Item(5) = 0 And dtFilterStaySame(0).Item(6) = 0 And dtFilterStaySame(0).Item(7) = 0 And dtFilterStaySame(0).Item(8) = 0 Then
                                        intVacAvailable = 0
                                        intVacAccumulated = 0
                                    Else
                                        If dtFilterStaySame(0).Item(7) > 0 Then
                                            intVacAccumulated = dtFilterStaySame(0).Item(7) - intVacUsed
                                            ' Int floors the quotient before CInt, e.g.
                                            ' accumulated 80 - 16 used = 64 over 26 pay periods is
                                            ' 2.46, giving 2 available.
                                            intVacAvailable = CInt(Int(intVacAccumulated / intAsOfPayPeriod))
                                        Else
                                            If intTempVacAcc <> 0 Then
                                                ' A zero per-group sum keeps the time card total
                                                ' instead of replacing it.
                                                intVacAccumulated = intTempVacAcc
                                            End If
                                            If dtFilterStaySame(0).Item(6) > 0 Then
                                                intVacAccumulated += dtFilterStaySame(0).Item(6)
                                            Else
                                                ' A zero or negative position 6 raises used hours by
                                                ' its size instead, e.g. -4 turns 10 used into 14.
                                                intVacUsed -= dtFilterStaySame(0).Item(6)
                                            End If
                                            If dtFilterStaySame(0).Item(5) > 0 Then
                                                ' The cap applies only when position 5 is positive,
                                                ' e.g. 50 accumulated with a limit of 40 becomes 40.
                                                intVacAccumulated = IIf(intVacAccumulated > dtFilterStaySame(0).Item(5), dtFilterStaySame(0).Item(5), intVacAccumulated)
                                            End If
                                            intVacAvailable = intVacAccumulated - intVacUsed
                                        End If
                                    End If
                                ' Type 1: positions 4 to 9 all zero give zero. Otherwise the hours
                                ' are converted, a position 7 adjustment is applied with an
                                ' optional ceiling, and position 9 can limit the used hours that
                                ' are subtracted.
                                Case 1
                                    If dtFilterStaySame(0).Item(4) = 0 And dtFilterStaySame(0).Item(5) = 0 And dtFilterStaySame(0).Item(6) = 0 And dtFilterStaySame(0).Item(7) = 0 And dtFilterStaySame(0).Item(8) = 0 And dtFilterStaySame(0).Item(9) = 0 Then
                                        intVacAvailable = 0
                                        intVacAccumulated = 0
                                    Else
                                        If dtFilterStaySame(0).Item(4) <> 0 AndAlso dtFilterStaySame(0).Item(5) <> 0 Then
                                            ' Per-hour accrual is hours counted / position 4 *
                                            ' position 5, capped at a positive position 6, e.g. 520 / 40 * 2
                                            ' = 26. The division is floating point, and the
                                            ' assignment to Integer rounds.
                                            intTemp = (intVacAccumulated / dtFilterStaySame(0).Item(4)) * dtFilterStaySame(0).Item(5)
                                            intVacAccumulated = IIf(dtFilterStaySame(0).Item(6) > 0 AndAlso intTemp > dtFilterStaySame(0).Item(6), dtFilterStaySame(0).Item(6), intTemp)

                                        Else
                                            ' When position 4 or 5 is zero, a non-zero position 6
                                            ' becomes the accumulated value outright; a zero
                                            ' position 6 keeps the time card total.
                                            intVacAccumulated = IIf(dtFilterStaySame(0).Item(6) <> 0, dtFilterStaySame(0).Item(6), intVacAccumulated)
                                        End If

                                        If dtFilterStaySame(0).Item(7) > 0 Then
                                            ' E.g. 26 + 10 = 36. A position 8 of 30 lowers this to
                                            ' 30, one of 40 keeps 36, and one of 0 leaves it
                                            ' uncapped.
                                            intVacAccumulated += dtFilterStaySame(0).Item(7)
                                            If dtFilterStaySame(0).Item(8) > intVacAccumulated Then
                                                'below the maximum, keep the accumulated hours
                                            ElseIf dtFilterStaySame(0).Item(8) > 0 Then
                                                intVacAccumulated = dtFilterStaySame(0).Item(8)
                                            End If
                                        Else
                                            ' A zero or negative position 7 is taken from used
                                            ' hours instead, so a negative value increases them.
                                            intVacUsed -= dtFilterStaySame(0).Item(7)
                                        End If
                                        '>>>>>>>>>> *1 Comment: MAX VACATION
                                        If dtFilterStaySame(0).Item(9) <> 0 AndAlso intVacUsed > dtFilterStaySame(0).Item(9) Then
                                            ' Once used hours exceed a non-zero position 9, only
                                            ' position 9 is subtracted, e.g. 40 accumulated, 30
                                            ' used and a limit of 24 give 16 available.
                                            intVacAvailable = intVacAccumulated - dtFilterStaySame(0).Item(9)
                                        Else
                                            intVacAvailable = intVacAccumulated - intVacUsed
                                        End If
                                    End If
                                ' Type 2: positions 4 and 5 both zero give zero. Position 5 is
                                ' then added to the accumulation (a negative value lowers it), and
                                ' position 4 caps what is available.
                                Case 2
                                    If dtFilterStaySame(0).Item(4) = 0 And dtFilterStaySame(0).Item(5) = 0 Then
                                        intVacAvailable = 0 : intVacAccumulated = 0
                                    Else '>>>>>>>>>> *2 Comment: Carryover
                                        If dtFilterStaySame(0).Item(5) < 0 Then
                                            intVacAccumulated -= Math.Abs(dtFilterStaySame(0).Item(5))
                                        Else
                                            intVacAccumulated += dtFilterStaySame(0).Item(5)
                                        End If
                                        intTemp = intVacAccumulated - intVacUsed 'THIS IS MAX VAC AVAILABLE
                                        If dtFilterStaySame(0).Item(4) >= intTemp Then 'DONT LET VAC USE>MAX VAC
                                            ' E.g. 40 + 8 = 48 accumulated minus 10 used is 38. A
                                            ' position 4 of 50 keeps 38, while a position 4 of 30
                                            ' returns 30.
                                            intVacAvailable = intTemp
                                        Else
                                            intVacAvailable = CType(dtFilterStaySame(0).Item(4), Integer)
                                        End If
                                    End If
                            End Select

                            'For the sick time
                            Select Case resEmp.SickAccrueType
                                ' Sick type 0 differs from vacation type 0: position 7 has no
                                ' override, and the per-group sum always replaces the time card
                                ' total, even when it is zero.
                                Case 0
                                    If dtFilterAdd(0).Item(4) = 0 And dtFilterAdd(0).Item(5) = 0 And dtFilterAdd(0).Item(6) = 0 And dtFilterAdd(0).Item(7) = 0 And dtFilterAdd(0).Item(8) = 0 Then
                                        intSickAvailable = 0
                                        intSickAccumulated = 0
                                    Else
                                        ' With no group that allowed sick accrual, this sets the
                                        ' accumulation to 0 before position 6 is applied.
                                        intSickAccumulated = intTempSickAcc
                                        If dtFilterAdd(0).Item(6) > 0 Then
                                            intSickAccumulated += dtFilterAdd(0).Item(6)
                                        Else
                                            intSickUsed -= dtFilterAdd(0).Item(6)
                                        End If

                                        ' The cap at position 5 is applied whatever its sign, e.g.
                                        ' 20 accumulated with position 5 = 0 becomes 0, and 20
                                        ' with 16 becomes 16.
                                        intSickAccumulated = IIf(intSickAccumulated > dtFilterAdd(0).Item(5), dtFilterAdd(0).Item(5), intSickAccumulated)
                                        intSickAvailable = intSickAccumulated - intSickUsed
                                    End If
                                ' Sick type 1 follows the same steps as vacation type 1, using the
                                ' sick setup row and the sick totals.
                                Case 1
                                    If dtFilterAdd(0).Item(4) = 0 And dtFilterAdd(0).Item(5) = 0 And dtFilterAdd(0).Item(6) = 0 And dtFilterAdd(0).Item(7) = 0 And dtFilterAdd(0).Item(8) = 0 And dtFilterAdd(0).Item(9) = 0 Then
                                        intSickAvailable = 0
                                        intSickAccumulated = 0
                                    Else
                                        '>>>>>>>>>> *1 Comment: Accumulated by hour
                                        If dtFilterAdd(0).Item(4) <> 0 AndAlso dtFilterAdd(0).Item(5) <> 0 Then
                                            ' This follows the same per-hour rule as vacation type
                                            ' 1, e.g. 520 hours / 40 * 2 = 26, capped at a positive
                                            ' position 6.
                                            intTemp = (intSickAccumulated / dtFilterAdd(0).Item(4)) * dtFilterAdd(0).Item(5)
                                            intSickAccumulated = IIf(dtFilterAdd(0).Item(6) > 0 AndAlso intTemp > dtFilterAdd(0).Item(6), dtFilterAdd(0).Item(6), intTemp)

                                        Else
                                            ' As for vacation, a non-zero position 6 replaces the
                                            ' accumulation when the per-hour inputs are
                                            ' incomplete.
                                            intSickAccumulated = IIf(dtFilterAdd(0).Item(6) <> 0, dtFilterAdd(0).Item(6), intSickAccumulated)
                                        End If

                                        If dtFilterAdd(0).Item(7) > 0 Then
                                            ' E.g. 26 + 10 = 36, lowered to a positive position 8
                                            ' only when position 8 does not exceed 36.
                                            intSickAccumulated += dtFilterAdd(0).Item(7)
                                            If dtFilterAdd(0).Item(8) > intSickAccumulated Then
                                                'below the maximum, keep the accumulated hours
                                            ElseIf dtFilterAdd(0).Item(8) > 0 Then
                                                intSickAccumulated = dtFilterAdd(0).Item(8)
                                            End If
                                        Else
                                            intSickUsed -= dtFilterAdd(0).Item(7)
                                        End If
                                        If dtFilterAdd(0).Item(9) <> 0 AndAlso intSickUsed > dtFilterAdd(0).Item(9) Then
                                            ' Used hours above a non-zero position 9 are replaced
                                            ' by position 9 in the subtraction, as in vacation
                                            ' type 1.
                                            intSickAvailable = intSickAccumulated - dtFilterAdd(0).Item(9)
                                        Else
                                            intSickAvailable = intSickAccumulated - intSickUsed
                                        End If
                                    End If
                                ' Sick type 2 mirrors vacation type 2: position 5 is carried over,
                                ' and available hours are capped at position 4.
                                Case 2
                                    If dtFilterAdd(0).Item(4) = 0 And dtFilterAdd(0).Item(5) = 0 Then
                                        intSickAvailable = 0
                                        intSickAccumulated = 0
                                    Else
                                        '>>>>>>>>>> *4 Comment: carry over
                                        If dtFilterAdd(0).Item(5) < 0 Then
                                            intSickAccumulated -= Math.Abs(dtFilterAdd(0).Item(5))
                                        Else
                                            intSickAccumulated += dtFilterAdd(0).Item(5)
                                        End If
                                        intTemp = intSickAccumulated - intSickUsed 'same as vacation
                                        If dtFilterAdd(0).Item(4) >= intTemp Then
                                            intSickAvailable = intTemp
                                        Else
                                            ' E.g. 30 accumulated minus 5 used is 25; a position 4
                                            ' of 20 returns 20.
                                            intSickAvailable = dtFilterAdd(0).Item(4)
                                        End If
                                    End If
                            End Select
                        End Using

                    Catch ex As Exception
                        ' Any exception from the query, the filters or the setup row indexing is
                        ' only shown to the user. Outputs already assigned before the failure keep
                        ' those values, e.g. the raw totals copied out above.
                        MsgBox(ex.Message)
                    Finally
                        ' The Using blocks dispose the connection as well; closing here ensures it
                        ' is closed on the error path too.
                        connection.Close()
                    End Try
                End Using
            End Using

        End If
    End Sub

#End Region
End Module
