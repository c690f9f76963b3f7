' Works out an employee's vacation and sick amounts (available, used and accumulated) as of a
' given date and hands them back through six ByRef parameters. It first reads the employee from
' PR_EmployeeInfo and chooses the start of the counting window: either from the hire date or from
' the vacation accrual start date, depending on a global setting. It then reads that employee's
' PR_Vacation rows inside the window from SQL Server Compact. For each row it matches rows in the
' caller's pay information and pay type tables to total hours used and accrued. Finally it applies
' the employee's accrue-type rules (0, 1 or 2), using the employee's first row in the caller's
' vacation and sick settings tables.
Imports System.Data.Linq
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Partial Module Module_Calculation

    ''' <summary>
    ''' The four DataTables must already be loaded by the caller, and the vacation and sick tables
    ''' must hold a row for strEmpID. The ByRef outputs are written only after the reader loop
    ''' finishes. On any early Exit Sub, or when no employee is found, they keep whatever values the
    ''' caller passed in.
    ''' </summary>
    Friend Sub NewCalculateVacationAndSickTime(strEmpID As String, table_PR_PayInformation As DataTable, table_PR_PayType As DataTable, table_PR_Vacation As DataTable, table_PR_Sick As DataTable, datAsOfDate As Date, ByRef intVacAvailable As Integer, ByRef intSickAvailable As Integer, ByRef intVacUsed As Integer, ByRef intSickUsed As Integer, ByRef intVacAccumulated As Integer, ByRef intSickAccumulated As Integer)

        ' Jan 1 of the as-of year, parsed in the invariant culture so the month/day order does not
        ' depend on the machine's settings. It becomes the lower bound of the PR_Vacation query
        ' unless one of the branches below moves it.
        Dim datFirstDayOfYear As Date = Date.Parse("1/1/" & datAsOfDate.Year, System.Globalization.CultureInfo.InvariantCulture)
        Dim datStartDateForCalculation As Date

        'BEGIN - Get Start date for calculation
        datStartDateForCalculation = Date.Parse("01/02/" & datAsOfDate.Year, System.Globalization.CultureInfo.InvariantCulture)
        'END - Get Start date for calculation

        Dim dctx As New MyDatabaseContext(g_strConnectionString)
        ' The employee row is only read, so change tracking is not needed.
        dctx.ObjectTrackingEnabled = False
        Dim List_check = From m In dctx.PR_EmployeeInfo Where m.Id.Equals(strEmpID)

        ' FirstOrDefault runs the query here, before the context is disposed on the next line. The
        ' lazy List_check query must not be enumerated after that.
        Dim ExistItem = List_check.FirstOrDefault
        dctx.Dispose()
        Dim intIndexPayPeriod As Integer = 0
        ' When no PR_EmployeeInfo row has this Id, the whole calculation is skipped and every
        ' ByRef output stays as passed.
        If Not IsNothing(ExistItem) Then

            ' The pay-period value looked up here is used only as the divisor for vacation accrue
            ' type 0 when the override column is positive.
            intIndexPayPeriod = listPayPeriodInYear(ExistItem.PayPeriod)

            ' The global setting chooses between two ways of picking the window start: hire-date
            ' mode, or per-employee accrual start dates.
            If g_blnDefaultUseDateOfHiredForCalculationVacAndSickTime_Setup Then
                'Change start date for vacation and sick time calculation. Based on new fomula, the hired date should be used as start date instead of first day of year.  
                If Not IsNothing(ExistItem.DateHired) Then
                    ' If the as-of date falls before the hire date, the Sub exits and nothing is
                    ' calculated.
                    If datAsOfDate >= ExistItem.DateHired Then
                        'Check exist hired date or not to get start day for calculating.
                        If (datFirstDayOfYear <> ExistItem.DateHired) Then
                            ' The window start moves only when the hire date is not Jan 1 of the
                            ' as-of year. Otherwise the default Jan 1 already matches it.
                            datFirstDayOfYear = GetFirstDateForVacationAndSickTime(datAsOfDate, ExistItem.DateHired)
                        End If
                        If (datStartDateForCalculation <> ExistItem.DateHired) Then
                            datStartDateForCalculation = GetFirstDateForVacationAndSickTime(datAsOfDate, ExistItem.DateHired)
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    ' A hire date is required in this mode. Without one, message 15 is shown with
                    ' the field name and no outputs are set.
                    AMEMessageBoxShow(15, "Hired Date.")
                    Exit Sub
                End If
            Else
                ' The vacation accrual start date replaces Jan 1 only if it is in the same
                ' calendar year and strictly before the as-of date. Otherwise the window still
                ' starts on Jan 1. The non-short-circuit And evaluates both CDate calls.
                If Not IsNothing(ExistItem.VacationStartAccrualDate) AndAlso IsDate(ExistItem.VacationStartAccrualDate) Then
                    If CDate(ExistItem.VacationStartAccrualDate).Year = datAsOfDate.Year And CDate(ExistItem.VacationStartAccrualDate) < datAsOfDate Then
                        datFirstDayOfYear = ExistItem.VacationStartAccrualDate
                    End If

                End If
                ' The sick accrual start date is checked under the same same-year, before-as-of
                ' rule and goes into datStartDateForCalculation.
                If Not IsNothing(ExistItem.SickStartAccrualDate) AndAlso IsDate(ExistItem.SickStartAccrualDate) Then
                    If CDate(ExistItem.SickStartAccrualDate).Year = datAsOfDate.Year And CDate(ExistItem.SickStartAccrualDate) < datAsOfDate Then
                        datStartDateForCalculation = ExistItem.SickStartAccrualDate
                    End If
                End If
            End If

            ' These totals build up across every PR_Vacation row the reader returns, not per row.
            Dim intVacUsedTotal As Integer = 0
            Dim intSickUsedTotal As Integer = 0
            Dim intVacAccumulatedTotal As Integer = 0
            Dim intSickAccumulatedTotal As Integer = 0
            Dim intEarn As Integer = 0
            ' These are fed once per reader row from column 4 of the first settings row, while the
            ' matching accrue type is 0 and its flag is set.
            Dim intVacAccumulatedOfLastYear As Integer = 0
            Dim intSickAccumulatedOfLastYear As Integer = 0
            Dim blnAllowVacAccrue As Boolean = False
            Dim blnAllowSickAccrue As Boolean = False
            Dim blnAllowFlag As Boolean

            Dim strQuery As String = String.Empty

            ' The window bounds go into the text as invariant yyyy-MM-dd literals. The employee id
            ' is bound through @EmpID. Rows come back oldest first, inclusive of both bounds.
            Dim strSQL As String
            'BEGIN - Get Vacation and Sick Leave Earning 
            strSQL = "SELECT [EmpID] " &
                    ",[AsOfDate] " &
                    ",[VacationEarned] " &
                    ",[VacationUsed] " &
                    ",[VacationBalance] " &
                    ",[VacationIsPay] " &
                    ",[SickLeaveEarned] " &
                    ",[SickLeaveUsed] " &
                    ",[SickLeaveBalance] " &
                    ",[SickLeaveIsPay] " &
                        ",[AnnualLeaveEarned]  " &
                        ",[AnnualLeaveUsed]  " &
                        ",[AnnualLeaveBalance]  " &
                        ",[AnnualLeaveIsPay]  " &
                        ",[AnnualLeaveEarn]  " &
                        ",[AnnualLeaveAccrued]  " &
                        ",[SickLeaveEarn]  " &
                        ",[SickLeaveAccrued]  " &
                        ",[VacationEarn]  " &
                        ",[VacationAccrued] " &
                        ",[AnnualLeaveAccruedUntil] " &
                        ",[SickLeaveAccruedUntil] " &
                        ",[VacationAccruedUntil] " &
                "FROM[dbo].[PR_Vacation] " &
                "WHERE [AsOfDate] >= '" & datFirstDayOfYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) &
                "' AND [AsOfDate] <= '" & datAsOfDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) &
                "' AND [EmpID] = @EmpID " &
                "Order by AsOfDate asc"

            ' This opens a SQL Server Compact connection on the same connection string used by the
            ' LINQ context above.
            Using con As New SqlCeConnection(g_strConnectionString)

                Using cmd As New SqlCeCommand(strSQL, con)

                    cmd.Parameters.AddWithValue("@EmpID", strEmpID)

                    con.Open()

                    Try
                        ' The flags are reset only here and not per reader row. Once a row sets
                        ' one, it stays True for all later rows in the loop.
                        blnAllowVacAccrue = False
                        blnAllowSickAccrue = False

                        Dim rows_PR_Vacation() As DataRow
                        Dim rows_PR_Sick() As DataRow

                        ' Single quotes are doubled so the id is a valid string literal in the
                        ' DataTable.Select filter. Only element (0) of each result is read later.
                        ' An empty result makes that index throw, and the Catch reports it.
                        strQuery = "EmpID = '" & strEmpID.Replace("'", "''") & "'"
                        rows_PR_Vacation = table_PR_Vacation.Select(strQuery)

                        strQuery = "EmpID = '" & strEmpID.Replace("'", "''") & "'"
                        rows_PR_Sick = table_PR_Sick.Select(strQuery)

                        Using reader As SqlCeDataReader = cmd.ExecuteReader()
                            Do While reader.Read() = True
                                strQuery = "PayType = " & (reader(1)).ToString

                                ' Each matching pay information row is classified by its column
                                ' 19, which is also the ID looked up in the pay type table.
                                Dim rows_PR_PayInformation() As DataRow = table_PR_PayInformation.Select(strQuery)

                                For intRow As Integer = 0 To rows_PR_PayInformation.GetUpperBound(0)

                                    strQuery = "ID = " & rows_PR_PayInformation(intRow)(19)

                                    Dim rows_PR_PayType() As DataRow = table_PR_PayType.Select(strQuery)

                                    ' Pay information rows whose column 19 has no pay type row are
                                    ' ignored entirely, for both used and accrued totals.
                                    If rows_PR_PayType.Length = 0 Then
                                        Continue For
                                    End If

                                    ' Column values are Objects, so this Select Case, and the sums
                                    ' below, rely on late-bound conversion. Values 2 and 4 are
                                    ' counted as used time. Every other value only accrues.
                                    Select Case rows_PR_PayInformation(intRow)(19)
                                        Case 2 'Sick Used
                                            ' Column 3 always counts toward sick used. Column 12
                                            ' of the pay type row decides whether the same hours
                                            ' also count as accrued. They are accrued when there
                                            ' is no sick start accrual date, or when the reader
                                            ' row's AsOfDate is on or after it.
                                            intSickUsedTotal += rows_PR_PayInformation(intRow)(3)
                                            If rows_PR_PayType(0)(12) Then
                                                'Consider confdition to calculate Sick Leave Earned
                                                If IsNothing(ExistItem.SickStartAccrualDate) Then
                                                    intSickAccumulatedTotal += rows_PR_PayInformation(intRow)(3)
                                                    blnAllowSickAccrue = True
                                                ElseIf CDate((reader(1)).ToString) >= ExistItem.SickStartAccrualDate Then
                                                    intSickAccumulatedTotal += rows_PR_PayInformation(intRow)(3)
                                                    blnAllowSickAccrue = True
                                                End If
                                            End If
                                        Case 4 'Vacation Used
                                            ' This mirrors the sick branch for vacation: column 3
                                            ' always adds to used, and accrues under the pay
                                            ' type's column 12 flag and the vacation start accrual
                                            ' date.
                                            intVacUsedTotal += rows_PR_PayInformation(intRow)(3)
                                            If rows_PR_PayType(0)(12) Then
                                                'Consider confdition to calculate Vacation Earned
                                                If IsNothing(ExistItem.VacationStartAccrualDate) Then
                                                    intVacAccumulatedTotal += rows_PR_PayInformation(intRow)(3)
                                                    blnAllowVacAccrue = True
                                                ElseIf CDate((reader(1)).ToString) >= ExistItem.VacationStartAccrualDate Then
                                                    intVacAccumulatedTotal += rows_PR_PayInformation(intRow)(3)
                                                    blnAllowVacAccrue = True
                                                End If
                                            End If
                                        Case Else
                                            ' Any other accruing pay type adds its column 3 to
                                            ' vacation accrued. It also adds to sick accrued, each
                                            ' side checked against its own start accrual date.
                                            If rows_PR_PayType(0)(12) Then
                                                'Consider confdition to calculate Vacation Earned
                                                If IsNothing(ExistItem.VacationStartAccrualDate) Then
                                                    intVacAccumulatedTotal += rows_PR_PayInformation(intRow)(3)
                                                    blnAllowVacAccrue = True
                                                ElseIf CDate(reader(1).ToString) >= ExistItem.VacationStartAccrualDate Then
                                                    intVacAccumulatedTotal += rows_PR_PayInformation(intRow)(3)
                                                    blnAllowVacAccrue = True
                                                End If

                                                'Consider confdition to calculate Sick Leave Earned
                                                If IsNothing(ExistItem.SickStartAccrualDate) Then
                                                    ' Column 13 is tested against four PayTypeEnum
                                                    ' members; the list repeats them, so only those four
                                                    ' match. On a match, columns 3, 4 and 5 are all
                                                    ' added to sick accrued, otherwise only column 3.
                                                    ' Example: 8, 2 and 1 add 11 on a match, 8
                                                    ' otherwise.
                                                    Select Case rows_PR_PayInformation(intRow)(13)
                                                        Case PayTypeEnum.VacationUsed, PayTypeEnum.SickUsed,
                                                         PayTypeEnum.StateVacation, PayTypeEnum.StateLeave,
                                                         PayTypeEnum.VacationUsed, PayTypeEnum.SickUsed,
                                                         PayTypeEnum.StateVacation, PayTypeEnum.StateLeave,
                                                         PayTypeEnum.VacationUsed, PayTypeEnum.SickUsed,
                                                         PayTypeEnum.StateVacation, PayTypeEnum.StateLeave,
                                                         PayTypeEnum.VacationUsed, PayTypeEnum.SickUsed,
                                                         PayTypeEnum.StateVacation, PayTypeEnum.StateLeave
                                                            blnAllowFlag = True
                                                        Case Else
                                                            blnAllowFlag = False
                                                    End Select

                                                    If blnAllowFlag Then
                                                        intEarn = rows_PR_PayInformation(intRow)(3) + rows_PR_PayInformation(intRow)(4) + rows_PR_PayInformation(intRow)(5)
                                                        intSickAccumulatedTotal += intEarn
                                                    Else
                                                        intSickAccumulatedTotal += rows_PR_PayInformation(intRow)(3)
                                                    End If
                                                    blnAllowSickAccrue = True
                                                ElseIf CDate(reader(1).ToString) >= ExistItem.SickStartAccrualDate Then
                                                    ' This is the same column 13 test as above, reached
                                                    ' only when the reader row's AsOfDate is on or after
                                                    ' the sick start accrual date.
                                                    Select Case rows_PR_PayInformation(intRow)(13)
                                                        Case PayTypeEnum.VacationUsed, PayTypeEnum.SickUsed,
                                                         PayTypeEnum.StateVacation, PayTypeEnum.StateLeave,
                                                         PayTypeEnum.VacationUsed, PayTypeEnum.SickUsed,
                                                         PayTypeEnum.StateVacation, PayTypeEnum.StateLeave,
                                                         PayTypeEnum.VacationUsed, PayTypeEnum.SickUsed,
                                                         PayTypeEnum.StateVacation, PayTypeEnum.StateLeave,
                                                         PayTypeEnum.VacationUsed, PayTypeEnum.SickUsed,
                                                         PayTypeEnum.StateVacation, PayTypeEnum.StateLeave
                                                            blnAllowFlag = True
                                                        Case Else
                                                            blnAllowFlag = False
                                                    End Select

                                                    If blnAllowFlag Then
                                                        intEarn = rows_PR_PayInformation(intRow)(3) + rows_PR_PayInformation(intRow)(4) + rows_PR_PayInformation(intRow)(5)
                                                        intSickAccumulatedTotal += intEarn
                                                    Else
                                                        intSickAccumulatedTotal += rows_PR_PayInformation(intRow)(3)
                                                    End If
                                                    blnAllowSickAccrue = True
                                                End If
                                            End If
                                    End Select
                                Next

                                ' Because the flag stays set, column 4 is added once for every
                                ' reader row from the first accruing one onward. Example: the flag
                                ' is set on the first of three rows and column 4 is 8, giving 24.
                                If ExistItem.VacationAccrueType = 0 AndAlso blnAllowVacAccrue Then
                                    intVacAccumulatedOfLastYear += rows_PR_Vacation(0)(4)
                                End If

                                If ExistItem.SickAccrueType = 0 AndAlso blnAllowSickAccrue Then
                                    intSickAccumulatedOfLastYear += rows_PR_Sick(0)(4)
                                End If

                            Loop

                            ' The raw totals are copied to the outputs before the accrue-type
                            ' rules adjust them. A later exception therefore leaves these values
                            ' assigned.
                            intVacAccumulated = intVacAccumulatedTotal
                            intVacUsed = intVacUsedTotal
                            intSickAccumulated = intSickAccumulatedTotal
                            intSickUsed = intSickUsedTotal
                            ' Only accrue types 0, 1 and 2 are handled. Any other value leaves
                            ' intVacAvailable as the caller passed it and keeps the raw totals.
                            Select Case ExistItem.VacationAccrueType
                                Case 0
                                    ' When the settings columns 4 through 8 are all zero, vacation
                                    ' is reported as nothing available and nothing accumulated.
                                    If rows_PR_Vacation(0)(4) = 0 And rows_PR_Vacation(0)(5) = 0 And rows_PR_Vacation(0)(6) = 0 And rows_PR_Vacation(0)(7) = 0 And rows_PR_Vacation(0)(8) = 0 Then
                                        intVacAvailable = 0
                                        intVacAccumulated = 0
                                    Else
                                        ' A positive column 7 overrides everything else:
                                        ' accumulated is column 7 minus used, split per pay
                                        ' period. Example: 120 minus 24 used gives 96, and with 24
                                        ' periods Int gives 4. A zero period count yields a
                                        ' non-finite Double that cannot be stored in the Integer,
                                        ' which ends in the Catch.
                                        If rows_PR_Vacation(0)(7) > 0 Then
                                            intVacAccumulated = rows_PR_Vacation(0)(7) - intVacUsed
                                            intVacAvailable = Int(intVacAccumulated / intIndexPayPeriod)
                                        Else
                                            ' A nonzero sum from column 4 replaces the accrued
                                            ' total. Zero keeps the total built from the pay rows.
                                            If intVacAccumulatedOfLastYear = 0 Then
                                            Else
                                                intVacAccumulated = intVacAccumulatedOfLastYear
                                            End If

                                            ' A positive column 6 adds to accumulated. A zero or
                                            ' negative column 6 is subtracted from used instead,
                                            ' so -4 with 10 used gives 14 used.
                                            If rows_PR_Vacation(0)(6) > 0 Then
                                                intVacAccumulated = intVacAccumulated + rows_PR_Vacation(0)(6)
                                            Else
                                                intVacUsed = intVacUsed - rows_PR_Vacation(0)(6)
                                            End If

                                            ' A positive column 5 caps accumulated. Example: 50
                                            ' accumulated with column 5 at 45 becomes 45. A zero
                                            ' or negative column 5 leaves it uncapped.
                                            If rows_PR_Vacation(0)(5) > 0 Then
                                                intVacAccumulated = IIf(intVacAccumulated > rows_PR_Vacation(0)(5), rows_PR_Vacation(0)(5), intVacAccumulated)
                                            End If

                                            intVacAvailable = intVacAccumulated - intVacUsed
                                        End If
                                    End If
                                Case 1
                                    ' Type 1 also checks column 9, so all six columns 4 through 9
                                    ' must be zero to report nothing.
                                    If rows_PR_Vacation(0)(4) = 0 And rows_PR_Vacation(0)(5) = 0 And rows_PR_Vacation(0)(6) = 0 And rows_PR_Vacation(0)(7) = 0 And rows_PR_Vacation(0)(8) = 0 And rows_PR_Vacation(0)(9) = 0 Then
                                        intVacAvailable = 0
                                        intVacAccumulated = 0
                                    Else
                                        If rows_PR_Vacation(0)(4) <> 0 AndAlso rows_PR_Vacation(0)(5) <> 0 Then
                                            ' Scales accumulated hours by column 5 per column 4,
                                            ' then caps the result at a positive column 6. The Double result
                                            ' is rounded to even when stored in an Integer: 90 /
                                            ' 40 * 2 = 4.5 becomes 4.
                                            intEarn = (intVacAccumulated / rows_PR_Vacation(0)(4)) * rows_PR_Vacation(0)(5)
                                            intVacAccumulated = IIf(rows_PR_Vacation(0)(6) > 0 AndAlso intEarn > rows_PR_Vacation(0)(6), rows_PR_Vacation(0)(6), intEarn)
                                        Else
                                            ' When either scaling column is zero, a nonzero column
                                            ' 6 replaces accumulated outright instead of capping
                                            ' it.
                                            intVacAccumulated = IIf(rows_PR_Vacation(0)(6) <> 0, rows_PR_Vacation(0)(6), intVacAccumulated)
                                        End If

                                        ' Column 7 is added, then a positive column 8 acts as a
                                        ' ceiling only when it does not exceed the new total.
                                        ' Example: 40 plus 10 gives 50. Column 8 at 45 gives 45;
                                        ' column 8 at 60 leaves 50.
                                        If rows_PR_Vacation(0)(7) > 0 Then
                                            intVacAccumulated = intVacAccumulated + rows_PR_Vacation(0)(7)
                                            If rows_PR_Vacation(0)(8) > intVacAccumulated Then
                                            Else
                                                If rows_PR_Vacation(0)(8) > 0 Then
                                                    intVacAccumulated = rows_PR_Vacation(0)(8)
                                                End If
                                            End If
                                        Else
                                            ' A zero or negative column 7 is subtracted from used,
                                            ' so a negative value increases used.
                                            intVacUsed = intVacUsed - rows_PR_Vacation(0)(7)
                                        End If

                                        ' A nonzero column 9 limits how much used time is
                                        ' deducted. Example: 50 accumulated, column 9 at 30 and 40
                                        ' used gives 20 available rather than 10.
                                        If rows_PR_Vacation(0)(9) <> 0 AndAlso intVacUsed > rows_PR_Vacation(0)(9) Then
                                            intVacAvailable = intVacAccumulated - rows_PR_Vacation(0)(9)
                                        Else
                                            intVacAvailable = intVacAccumulated - intVacUsed
                                        End If

                                    End If
                                Case 2
                                    ' Type 2 looks only at columns 4 and 5. Both must be zero to
                                    ' report nothing.
                                    If (rows_PR_Vacation(0)(4) = 0 And rows_PR_Vacation(0)(5) = 0) Then
                                        intVacAvailable = 0
                                        intVacAccumulated = 0
                                    Else
                                        ' Both branches apply column 5 with its sign: -5 subtracts
                                        ' 5 and 5 adds 5.
                                        If rows_PR_Vacation(0)(5) < 0 Then
                                            intVacAccumulated -= Math.Abs(rows_PR_Vacation(0)(5))
                                        Else
                                            intVacAccumulated += rows_PR_Vacation(0)(5)
                                        End If

                                        intEarn = intVacAccumulated - intVacUsed

                                        ' Available is the smaller of column 4 and accumulated
                                        ' minus used. Example: 30 plus -5 gives 25, minus 10 used
                                        ' gives 15, and column 4 at 12 gives 12 available.
                                        If (rows_PR_Vacation(0)(4) >= intEarn) Then
                                            intVacAvailable = intEarn
                                        Else
                                            intVacAvailable = rows_PR_Vacation(0)(4)
                                        End If
                                    End If
                            End Select

                            ' Sick follows the same three accrue types as vacation, read from the
                            ' first sick settings row. Type 0 differs, as noted below.
                            Select Case ExistItem.SickAccrueType
                                Case Is = 0
                                    If (rows_PR_Sick(0)(4) = 0 And rows_PR_Sick(0)(5) = 0 And rows_PR_Sick(0)(6) = 0 And rows_PR_Sick(0)(7) = 0 And rows_PR_Sick(0)(8) = 0) Then
                                        intSickAvailable = 0
                                        intSickAccumulated = 0
                                    Else
                                        ' Unlike vacation type 0, the column 4 sum always replaces
                                        ' the accrued total, even when it is zero.
                                        intSickAccumulated = intSickAccumulatedOfLastYear
                                        If rows_PR_Sick(0)(6) > 0 Then
                                            intSickAccumulated = intSickAccumulated + rows_PR_Sick(0)(6)
                                        Else
                                            intSickUsed = intSickUsed - rows_PR_Sick(0)(6)
                                        End If

                                        ' The column 5 cap applies without a positive check.
                                        ' Example: 24 with column 5 at 20 gives 20, and column 5
                                        ' at 0 gives 0.
                                        intSickAccumulated = IIf(intSickAccumulated > rows_PR_Sick(0)(5), rows_PR_Sick(0)(5), intSickAccumulated)
                                        intSickAvailable = intSickAccumulated - intSickUsed
                                    End If
                                Case Is = 1
                                    If (rows_PR_Sick(0)(4) = 0 And rows_PR_Sick(0)(5) = 0 And rows_PR_Sick(0)(6) = 0 And rows_PR_Sick(0)(7) = 0 And rows_PR_Sick(0)(8) = 0 And rows_PR_Sick(0)(9) = 0) Then
                                        intSickAvailable = 0
                                        intSickAccumulated = 0
                                    Else
                                        ' This uses the same scaling, capping and Integer rounding
                                        ' as vacation type 1.
                                        If rows_PR_Sick(0)(4) <> 0 AndAlso rows_PR_Sick(0)(5) <> 0 Then
                                            intEarn = (intSickAccumulated / rows_PR_Sick(0)(4)) * rows_PR_Sick(0)(5)
                                            intSickAccumulated = IIf(rows_PR_Sick(0)(6) > 0 AndAlso intEarn > rows_PR_Sick(0)(6), rows_PR_Sick(0)(6), intEarn)
                                        Else
                                            intSickAccumulated = IIf(rows_PR_Sick(0)(6) <> 0, rows_PR_Sick(0)(6), intSickAccumulated)
                                        End If

                                        ' Column 7 handling and the column 8 ceiling work as in
                                        ' vacation type 1.
                                        If rows_PR_Sick(0)(7) > 0 Then
                                            intSickAccumulated = intSickAccumulated + rows_PR_Sick(0)(7)
                                            If rows_PR_Sick(0)(8) > intSickAccumulated Then
                                            Else
                                                If rows_PR_Sick(0)(8) > 0 Then
                                                    intSickAccumulated = rows_PR_Sick(0)(8)
                                                End If
                                            End If
                                        Else
                                            intSickUsed = intSickUsed - rows_PR_Sick(0)(7)
                                        End If

                                        ' A nonzero column 9 limits the used deduction, as for
                                        ' vacation.
                                        If rows_PR_Sick(0)(9) <> 0 AndAlso intSickUsed > rows_PR_Sick(0)(9) Then
                                            intSickAvailable = intSickAccumulated - rows_PR_Sick(0)(9)
                                        Else
                                            intSickAvailable = intSickAccumulated - intSickUsed
                                        End If

                                    End If
                                Case Is = 2
                                    If (rows_PR_Sick(0)(4) = 0 And rows_PR_Sick(0)(5) = 0) Then
                                        intSickAvailable = 0
                                        intSickAccumulated = 0
                                    Else
                                        ' Type 2 applies column 5 with its sign, then takes the
                                        ' smaller of column 4 and accumulated minus used.
                                        If rows_PR_Sick(0)(5) < 0 Then
                                            intSickAccumulated -= Math.Abs(rows_PR_Sick(0)(5))
                                        Else
                                            intSickAccumulated += rows_PR_Sick(0)(5)
                                        End If

                                        intEarn = intSickAccumulated - intSickUsed

                                        If (rows_PR_Sick(0)(4) >= intEarn) Then
                                            intSickAvailable = intEarn
                                        Else
                                            intSickAvailable = rows_PR_Sick(0)(4)
                                        End If
                                    End If
                            End Select
                        End Using

                    Catch ex As Exception
                        ' Any failure in the loop or the rules, such as a missing settings row or
                        ' a value that cannot convert, is only shown as a message. Outputs
                        ' assigned before the failure keep their values.
                        MsgBox(ex.Message)
                    Finally
                        ' The connection is closed whether or not an exception occurred. The
                        ' enclosing Using then disposes it.
                        con.Close()
                    End Try
                End Using
                'END - Get Vacation and Sick Leave Earning 
            End Using
        End If

    End Sub

End Module
