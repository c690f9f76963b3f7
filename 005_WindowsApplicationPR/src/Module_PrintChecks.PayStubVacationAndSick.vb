' Works out one employee's vacation and sick hours as of a date for a pay stub, and returns the
' available, used and accumulated counts through ByRef arguments. It finds the employee row and
' picks the start dates for counting. When the global hire-date setting is on, those dates come
' from the hire date; otherwise they start at 1 January and can move forward to the stop-working
' or get-vacation dates. It then walks that employee's checks in pay-date order and totals the
' hours on each check's pay lines by pay code. The employee's vacation and sick calculation
' choices then reshape those raw totals, using only the first vacation row and the first sick row
' for that employee. Any exception is shown in a message box and ends the work.
Partial Module Module_PrintChecks


#Region "PayStub_VacationAndSickTimeCalculation"
    ''' <summary>
    ''' id is the UserKeyPrefix of the check being printed, so that check counts even when it is
    ''' dated on the as-of day. The outputs are written only when an employee row and at least one
    ''' check exist; otherwise the caller's values come back unchanged.
    ''' </summary>
    Friend Sub PayStub_VacationAndSickTimeCalculation(ByVal table_Main_CheckRegister As DataTable, ByVal table_PR_PayInformation As DataTable, ByVal table_PR_PayType As DataTable, ByVal table_PR_Vacation As DataTable, ByVal table_PR_Sick As DataTable, ByVal table_PR_EmployeeInfo As DataTable,
                                              ByVal id As String, ByVal datAsOfDate As Date, ByVal employeeID As String, ByRef intVacAvailable As Integer, ByRef intSickAvailable As Integer, ByRef intVacUsed As Integer, ByRef intSickUsed As Integer, ByRef intVacAccumulated As Integer, ByRef intSickAccumulated As Integer)

        ' The month-first text is parsed in the invariant culture, so it gives 1 January whatever
        ' the machine's culture.
        Dim datFirstDateForHoursAccrued As DateTime = Date.Parse("1/1/" & datAsOfDate.Year, System.Globalization.CultureInfo.InvariantCulture)
        ' Both start dates begin equal and may be moved apart below; the check filter in the loop
        ' uses whichever of them is earlier.
        Dim datFirstDateForHoursUsed As DateTime = Date.Parse("1/1/" & datAsOfDate.Year, System.Globalization.CultureInfo.InvariantCulture)

        Dim _dataRow_PR_PayInformation() As DataRow
        Dim _dataRow_UserKeyPrefix() As DataRow
        Dim _dataRow_PR_PayType() As DataRow
        Dim _dataRow_PR_Vacation() As DataRow
        Dim _dataRow_PR_Sick() As DataRow

        Dim dr_PR_EmployeeInfo() As DataRow
        Dim payPeriodInYear As Integer = 0

        Dim i As Integer
        Dim index As Integer

        ' Used as a scratch value for a pay line's summed hours and for the choice 1 and choice 2
        ' results on both the vacation and sick sides.
        Dim intVacAccrued As Integer = 0
        ' Tally of flagged hours counted toward sick time; it becomes the sick accumulated output
        ' before the sick choice is applied.
        Dim intSickAccrued As Integer = 0

        ' Hours on pay code 4 lines, returned as vacation used.
        Dim intVacUsedFromSubQuery As Integer = 0
        ' Grows by the vacation row's column 4 for each qualifying check after vacation accrual
        ' has been seen; only vacation choice 0 reads it.
        Dim intVacAccruedFromSubQuery As Integer = 0

        Dim intSickUsedFromSubQuery As Integer = 0
        ' Sick counterpart of the per-check amount above; only sick choice 0 reads it.
        Dim intSickAccruedFromSubQuery As Integer = 0

        ' Becomes the vacation accumulated output: it sums the hours of flagged pay types on
        ' checks paid on or after DateStopWorking.
        Dim intVacUsedFromAndDate As Integer = 0

        ' The two flags are cleared once before the check loop, not for each check, so after one
        ' check sets a flag every later qualifying check also adds its per-check amount.
        Dim boolCurrentSickAccruedWithoutAnnualTotal As Boolean = False
        Dim boolCurrentVacAccruedWithoutAnnualTotal As Boolean = False
        Dim str_SQL As String = String.Empty

        Try
            str_SQL = "UserKey=" & employeeID
            ' employeeID is joined straight into the filter expression, so it must be a value the
            ' DataTable filter can compare with UserKey. No match leaves every output untouched.
            dr_PR_EmployeeInfo = table_PR_EmployeeInfo.Select(str_SQL)

            If dr_PR_EmployeeInfo.Length <> 0 Then
                ' The number of pay periods in a year is used only by vacation choice 0 when
                ' column 7 is positive.
                payPeriodInYear = listPayPeriodInYear(dr_PR_EmployeeInfo(0)("PayTypeID"))

                If (g_blnDefaultUseDateOfHiredForCalculationVacAndSickTime_Setup = True) Then


                    ' A blank field comes back as DBNull rather than Nothing, so it passes this
                    ' test and then fails IsDate below, which ends the method silently.
                    If IsNothing(dr_PR_EmployeeInfo(0)("DateOfHired")) = False Then

                        If IsDate(dr_PR_EmployeeInfo(0)("DateOfHired")) Then

                            ' An as-of date before the hire date ends the method with no outputs
                            ' written.
                            If datAsOfDate >= (dr_PR_EmployeeInfo(0)("DateOfHired")) Then
                                ' A hire date that falls exactly on 1 January of the as-of year
                                ' keeps that start; any other hire date hands the choice of start
                                ' to GetFirstDateForVacationAndSickTime.
                                If (datFirstDateForHoursAccrued <> (dr_PR_EmployeeInfo(0)("DateOfHired"))) Then
                                    datFirstDateForHoursAccrued = GetFirstDateForVacationAndSickTime(datAsOfDate, dr_PR_EmployeeInfo(0)("DateOfHired"))
                                End If
                                If (datFirstDateForHoursUsed <> (dr_PR_EmployeeInfo(0)("DateOfHired"))) Then
                                    datFirstDateForHoursUsed = GetFirstDateForVacationAndSickTime(datAsOfDate, dr_PR_EmployeeInfo(0)("DateOfHired"))
                                End If

                            Else
                                'datAsOfDate < (dr_PR_EmployeeInfo(0)("DateOfHired")
                                Exit Sub
                            End If

                        Else
                            'dr_PR_EmployeeInfo(0)("DateOfHired") is not data type
                            Exit Sub
                        End If
                    Else
                        'variables of Date For Vacation And Sick time Calculation are null
                        AMEMessageBoxShow(15, "DateOfHired")
                        Exit Sub
                    End If
                Else
                    'g_blnDefaultUseDateOfHiredForCalculationVacAndSickTime_Setup = False
                    If (IsNothing(dr_PR_EmployeeInfo(0)("DateStopWorking"))) = False AndAlso IsDate(dr_PR_EmployeeInfo(0)("DateStopWorking")) Then

                        Dim dateStopWorking As Date = (dr_PR_EmployeeInfo(0)("DateStopWorking"))

                        ' Both parts are always evaluated. A stop date earlier in the same year as
                        ' the as-of date moves the accrual start to it, while a stop date in
                        ' another year keeps 1 January.
                        If (dateStopWorking.Year = datAsOfDate.Year And (CDate(dr_PR_EmployeeInfo(0)("DateStopWorking")) < datAsOfDate)) Then
                            datFirstDateForHoursAccrued = (dr_PR_EmployeeInfo(0)("DateStopWorking"))
                        End If
                    End If

                    If (IsNothing(dr_PR_EmployeeInfo(0)("DateGetVac"))) = False AndAlso IsDate(dr_PR_EmployeeInfo(0)("DateGetVac")) Then

                        Dim dateGetVac As Date = (dr_PR_EmployeeInfo(0)("DateGetVac"))
                        ' The same rule applies to DateGetVac, but it moves the start for hours
                        ' used.
                        If (dateGetVac.Year = datAsOfDate.Year And (CDate(dr_PR_EmployeeInfo(0)("DateGetVac")) < datAsOfDate)) Then
                            datFirstDateForHoursUsed = (dr_PR_EmployeeInfo(0)("DateGetVac"))
                        End If
                    End If
                End If

                str_SQL = "UserKey=" & employeeID

                ' Sorting by PayDate matters because the flags stay set once raised, so the order
                ' decides which checks add the per-check amounts.
                _dataRow_UserKeyPrefix = table_Main_CheckRegister.Select(str_SQL, "PayDate")

                If _dataRow_UserKeyPrefix.Length <> 0 Then
                    boolCurrentVacAccruedWithoutAnnualTotal = False
                    boolCurrentSickAccruedWithoutAnnualTotal = False

                    str_SQL = "UserKey=" & employeeID
                    ' Only row (0) of the vacation and sick selections is read later. When the
                    ' employee has no such row, the first read throws and the Catch shows the
                    ' message.
                    _dataRow_PR_Vacation = table_PR_Vacation.Select(str_SQL)
                    str_SQL = "UserKey=" & employeeID
                    _dataRow_PR_Sick = table_PR_Sick.Select(str_SQL)

                    For index = 0 To _dataRow_UserKeyPrefix.GetUpperBound(0)

                        ' The time of day is dropped, so a check dated on the as-of day is not
                        ' earlier and counts only when it is the check being printed (its
                        ' UserKeyPrefix equals id). Checks before the earlier of the two start
                        ' dates worked out above do not count.
                        If ((CDate(CDate(_dataRow_UserKeyPrefix(index)("PayDate")).ToShortDateString()) < _
                            datAsOfDate) Or id = _dataRow_UserKeyPrefix(index)("UserKeyPrefix").ToString()) AndAlso _
                            CDate(CDate(_dataRow_UserKeyPrefix(index)("PayDate")).ToShortDateString()) >= _
                            If(datFirstDateForHoursAccrued < datFirstDateForHoursUsed, datFirstDateForHoursAccrued, datFirstDateForHoursUsed) Then
                            ' A check's pay lines are the PayInformation rows whose ID equals the
                            ' check's UserKeyPrefix.
                            str_SQL = "ID=" & _dataRow_UserKeyPrefix(index)("UserKeyPrefix").ToString()

                            _dataRow_PR_PayInformation = table_PR_PayInformation.Select(str_SQL)

                            For i = 0 To _dataRow_PR_PayInformation.GetUpperBound(0)

                                ' Column 19 holds the pay code. A line whose code has no pay type
                                ' row is skipped, even for the used totals.
                                str_SQL = "PayCode=" & _dataRow_PR_PayInformation(i)(19)
                                _dataRow_PR_PayType = table_PR_PayType.Select(str_SQL)

                                If _dataRow_PR_PayType.Length <> 0 Then

                                    ' Code 2 lines count as sick used and code 4 lines as vacation
                                    ' used. Every other code can count only toward accrual.
                                    Select Case (_dataRow_PR_PayInformation(i)(19))
                                        Case 2
                                            ' Column 3 is added to sick used whether or not the
                                            ' pay type is flagged.
                                            intSickUsedFromSubQuery += _dataRow_PR_PayInformation(i)(3)

                                            ' Column 12 of the pay type is treated as a flag. When
                                            ' it is true, the same hours also count toward sick
                                            ' accumulated, but only on checks paid on or after
                                            ' DateGetVac when that field holds a date.
                                            If _dataRow_PR_PayType(0)(12) Then
                                                If IsNothing(dr_PR_EmployeeInfo(0)("DateGetVac")) Then
                                                    intSickAccrued += (_dataRow_PR_PayInformation(i)(3))
                                                    boolCurrentSickAccruedWithoutAnnualTotal = True
                                                Else
                                                    If Not IsDate(dr_PR_EmployeeInfo(0)("DateGetVac")) Then
                                                        intSickAccrued += (_dataRow_PR_PayInformation(i)(3))
                                                        boolCurrentSickAccruedWithoutAnnualTotal = True
                                                    ElseIf CDate(_dataRow_UserKeyPrefix(index)("PayDate").ToString()) >= dr_PR_EmployeeInfo(0)("DateGetVac") Then
                                                        intSickAccrued += (_dataRow_PR_PayInformation(i)(3))
                                                        boolCurrentSickAccruedWithoutAnnualTotal = True

                                                    End If

                                                End If

                                            End If


                                        Case 4
                                            ' Vacation used counts every code 4 line. Flagged
                                            ' lines also feed the vacation accumulated tally,
                                            ' gated by DateStopWorking.
                                            intVacUsedFromSubQuery += _dataRow_PR_PayInformation(i)(3)

                                            If _dataRow_PR_PayType(0)(12) Then
                                                If IsNothing(dr_PR_EmployeeInfo(0)("DateStopWorking")) Then
                                                    intVacUsedFromAndDate += (_dataRow_PR_PayInformation(i)(3))
                                                    boolCurrentVacAccruedWithoutAnnualTotal = True
                                                Else
                                                    If Not IsDate(dr_PR_EmployeeInfo(0)("DateStopWorking")) Then
                                                        intVacUsedFromAndDate += (_dataRow_PR_PayInformation(i)(3))
                                                        boolCurrentVacAccruedWithoutAnnualTotal = True
                                                    ElseIf CDate(_dataRow_UserKeyPrefix(index)("PayDate").ToString()) >= dr_PR_EmployeeInfo(0)("DateStopWorking") Then
                                                        intVacUsedFromAndDate += (_dataRow_PR_PayInformation(i)(3))
                                                        boolCurrentVacAccruedWithoutAnnualTotal = True
                                                    End If

                                                End If


                                            End If


                                        Case Else
                                            ' A flagged line of any other code adds column 3 to
                                            ' the vacation tally, gated by DateStopWorking, and
                                            ' also adds its hours to the sick tally, gated by
                                            ' DateGetVac.
                                            If _dataRow_PR_PayType(0)(12) Then
                                                If IsNothing(dr_PR_EmployeeInfo(0)("DateStopWorking")) Then
                                                    intVacUsedFromAndDate += (_dataRow_PR_PayInformation(i)(3))
                                                    boolCurrentVacAccruedWithoutAnnualTotal = True
                                                Else
                                                    If Not IsDate(dr_PR_EmployeeInfo(0)("DateStopWorking")) Then
                                                        intVacUsedFromAndDate += (_dataRow_PR_PayInformation(i)(3))
                                                        boolCurrentVacAccruedWithoutAnnualTotal = True
                                                    ElseIf CDate(_dataRow_UserKeyPrefix(index)("PayDate").ToString()) >= dr_PR_EmployeeInfo(0)("DateStopWorking") Then
                                                        intVacUsedFromAndDate += (_dataRow_PR_PayInformation(i)(3))
                                                        boolCurrentVacAccruedWithoutAnnualTotal = True
                                                    End If

                                                End If

                                                If IsNothing(dr_PR_EmployeeInfo(0)("DateGetVac")) Then
                                                    ' Column 13's code decides how many hour columns
                                                    ' count. For example, with columns 3, 4 and 5 at 8,
                                                    ' 2 and 1, PDC adds 10, a listed code adds 11 and
                                                    ' any other code adds 8.
                                                    Select Case _dataRow_PR_PayInformation(i)(13)

                                                        Case "PDC"
                                                            intVacAccrued = _dataRow_PR_PayInformation(i)(3) + _dataRow_PR_PayInformation(i)(4)

                                                            intSickAccrued += intVacAccrued

                                                        Case "AHR", "CDH", "CHR", "DCM", "DEV", "DSC", "EDC", "EDN", "ENG", "EN2", "EXP",
                                                             "FCP", "FDP", "GED", "GR2", "GRA"

                                                            intVacAccrued = _dataRow_PR_PayInformation(i)(3) + _dataRow_PR_PayInformation(i)(4) + _dataRow_PR_PayInformation(i)(5)

                                                            intSickAccrued += intVacAccrued


                                                        Case Else
                                                            intSickAccrued += _dataRow_PR_PayInformation(i)(3)


                                                    End Select

                                                    ' The sick flag is raised once any flagged line
                                                    ' reaches the sick tally.
                                                    boolCurrentSickAccruedWithoutAnnualTotal = True
                                                Else
                                                    ' A DateGetVac that is not a date counts every
                                                    ' qualifying check, using the same three-way sum.
                                                    If Not IsDate(dr_PR_EmployeeInfo(0)("DateGetVac")) Then
                                                        Select Case _dataRow_PR_PayInformation(i)(13)

                                                            Case "PDC"
                                                                intVacAccrued = _dataRow_PR_PayInformation(i)(3) + _dataRow_PR_PayInformation(i)(4)

                                                                intSickAccrued += intVacAccrued


                                                            Case "AHR", "CDH", "CHR", "DCM", "DEV", "DSC", "EDC", "EDN", "ENG", "EN2", "EXP",
                                                                 "FCP", "FDP", "GED", "GR2", "GRA"

                                                                intVacAccrued = _dataRow_PR_PayInformation(i)(3) + _dataRow_PR_PayInformation(i)(4) + _dataRow_PR_PayInformation(i)(5)

                                                                intSickAccrued += intVacAccrued


                                                            Case Else
                                                                intSickAccrued += _dataRow_PR_PayInformation(i)(3)


                                                        End Select

                                                        boolCurrentSickAccruedWithoutAnnualTotal = True

                                                    ElseIf CDate(_dataRow_UserKeyPrefix(index)("PayDate").ToString()) >= dr_PR_EmployeeInfo(0)("DateGetVac") Then
                                                        ' When DateGetVac is a date, only checks paid on or
                                                        ' after it add to the sick tally.
                                                        Select Case _dataRow_PR_PayInformation(i)(13)

                                                            Case "PDC"
                                                                intVacAccrued = _dataRow_PR_PayInformation(i)(3) + _dataRow_PR_PayInformation(i)(4)

                                                                intSickAccrued += intVacAccrued


                                                            Case "AHR", "CDH", "CHR", "DCM", "DEV", "DSC", "EDC", "EDN", "ENG", "EN2", "EXP",
                                                                 "FCP", "FDP", "GED", "GR2", "GRA"

                                                                intVacAccrued = _dataRow_PR_PayInformation(i)(3) + _dataRow_PR_PayInformation(i)(4) + _dataRow_PR_PayInformation(i)(5)

                                                                intSickAccrued += intVacAccrued


                                                            Case Else
                                                                intSickAccrued += _dataRow_PR_PayInformation(i)(3)


                                                        End Select

                                                        boolCurrentSickAccruedWithoutAnnualTotal = True

                                                    End If

                                                End If

                                            End If


                                    End Select

                                End If

                            Next i

                            ' When VacHourLimit is zero, each qualifying check from the first
                            ' flagged one on adds column 4. For example, with column 4 at 4 and
                            ' the flag first raised on the third of five checks, the sum is 12.
                            If dr_PR_EmployeeInfo(0)("VacHourLimit") = 0 AndAlso boolCurrentVacAccruedWithoutAnnualTotal Then
                                intVacAccruedFromSubQuery += _dataRow_PR_Vacation(0)(4)
                            End If

                            ' The sick rule matches: a zero SickHourLimit adds the sick row's
                            ' column 4 for each qualifying check after the flag is raised.
                            If dr_PR_EmployeeInfo(0)("SickHourLimit") = 0 AndAlso boolCurrentSickAccruedWithoutAnnualTotal Then

                                intSickAccruedFromSubQuery += _dataRow_PR_Sick(0)(4)

                            End If

                        End If

                    Next index

                    ' The raw tallies are set first; each calculation choice below may overwrite
                    ' or adjust them. A choice other than 0, 1 or 2 keeps them and leaves the
                    ' available output as passed in.
                    intVacAccumulated = (intVacUsedFromAndDate)

                    intVacUsed = (intVacUsedFromSubQuery)

                    intSickAccumulated = (intSickAccrued)

                    intSickUsed = (intSickUsedFromSubQuery)

                    Select Case dr_PR_EmployeeInfo(0)("VacCalculationChoice")
                        Case 0

                            ' When columns 4 to 8 are all zero, vacation is zero whatever the
                            ' checks held.
                            If _dataRow_PR_Vacation(0)(4) = 0 And _
                                        _dataRow_PR_Vacation(0)(5) = 0 And _
                                        _dataRow_PR_Vacation(0)(6) = 0 _
                                        And _dataRow_PR_Vacation(0)(7) = 0 And
                                        _dataRow_PR_Vacation(0)(8) = 0 Then
                                intVacAvailable = 0
                                intVacAccumulated = 0
                            ElseIf _dataRow_PR_Vacation(0)(7) > 0 Then

                                ' When column 7 is positive, it replaces the tally. For example,
                                ' 120 less 40 used gives 80 accumulated.
                                intVacAccumulated = (_dataRow_PR_Vacation(0)(7) - intVacUsed)

                                ' The integer division yields a Double that Int floors, so 80 over
                                ' 26 periods gives 3. A zero pay-period count makes CInt fail, and
                                ' the failure lands in the Catch.
                                intVacAvailable = CInt(Int(intVacAccumulated / payPeriodInYear))
                            Else
                                ' The per-check amount replaces the tally only when some was
                                ' added; otherwise the tally stays.
                                If intVacAccruedFromSubQuery = 0 Then
                                Else
                                    intVacAccumulated = intVacAccruedFromSubQuery

                                End If

                                ' A positive column 6 adds to accumulated. A zero or negative
                                ' column 6 raises used by its size, so -8 with 40 used gives 48.
                                If _dataRow_PR_Vacation(0)(6) > 0 Then
                                    intVacAccumulated += _dataRow_PR_Vacation(0)(6)
                                Else
                                    intVacUsed -= _dataRow_PR_Vacation(0)(6)
                                End If


                                ' A positive column 5 caps accumulated. For example, 110 capped at
                                ' 80 gives 80, and 30 used then leaves 50 available.
                                If _dataRow_PR_Vacation(0)(5) > 0 Then
                                    intVacAccumulated = IIf(intVacAccumulated > _dataRow_PR_Vacation(0)(5),
                                                _dataRow_PR_Vacation(0)(5), intVacAccumulated)
                                End If

                                intVacAvailable = (intVacAccumulated - intVacUsed)
                            End If


                        Case 1


                            ' In choice 1, columns 4 to 9 all zero give zero vacation.
                            If _dataRow_PR_Vacation(0)(4) = 0 And _
                                    _dataRow_PR_Vacation(0)(5) = 0 And _
                                    _dataRow_PR_Vacation(0)(6) = 0 And _
                                    _dataRow_PR_Vacation(0)(7) = 0 And
                                    _dataRow_PR_Vacation(0)(8) = 0 And
                                    _dataRow_PR_Vacation(0)(9) = 0 Then
                                intVacAvailable = 0
                                intVacAccumulated = 0

                            Else
                                If (_dataRow_PR_Vacation(0)(4) <> 0 AndAlso _dataRow_PR_Vacation(0)(5) <> 0) Then

                                    ' The division is done in Double and rounded when stored in
                                    ' the Integer. For example, 120 over column 4 at 40, times
                                    ' column 5 at 2, gives 6, and a column 6 of 5 caps it at 5; a
                                    ' column 6 of zero caps any positive result to 0.
                                    intVacAccrued = (intVacAccumulated / _dataRow_PR_Vacation(0)(4) *
                                                     _dataRow_PR_Vacation(0)(5))

                                    intVacAccumulated = (IIf(intVacAccrued > (_dataRow_PR_Vacation(0)(6)),
                                                                _dataRow_PR_Vacation(0)(6), intVacAccrued))
                                Else
                                    ' Without both rate columns, a nonzero column 6 replaces
                                    ' accumulated outright.
                                    intVacAccumulated = (IIf(_dataRow_PR_Vacation(0)(6) <> 0,
                                                            _dataRow_PR_Vacation(0)(6), intVacAccumulated))
                                End If

                                ' A positive column 7 adds to accumulated, and a positive column 8
                                ' that does not exceed the new total then becomes the total.
                                If _dataRow_PR_Vacation(0)(7) > 0 Then
                                    intVacAccumulated += _dataRow_PR_Vacation(0)(7)

                                    If _dataRow_PR_Vacation(0)(8) > intVacAccumulated Then
                                    ElseIf _dataRow_PR_Vacation(0)(8) > 0 Then
                                        intVacAccumulated = _dataRow_PR_Vacation(0)(8)
                                    End If
                                Else
                                    ' A zero or negative column 7 raises used by its size instead.
                                    intVacUsed -= _dataRow_PR_Vacation(0)(7)
                                End If

                                ' A nonzero column 9 limits how much use is subtracted. For
                                ' example, 50 used with column 9 at 40 and 100 accumulated leaves
                                ' 60.
                                If (_dataRow_PR_Vacation(0)(9) <> 0 AndAlso intVacUsed > _dataRow_PR_Vacation(0)(9)) Then
                                    intVacAvailable = (intVacAccumulated - _dataRow_PR_Vacation(0)(9))
                                Else
                                    intVacAvailable = (intVacAccumulated - intVacUsed)
                                End If

                            End If


                        Case 2

                            ' In choice 2, zero in both columns 4 and 5 gives zero vacation.
                            If _dataRow_PR_Vacation(0)(4) = 0 And _
                                    _dataRow_PR_Vacation(0)(5) = 0 Then
                                intVacAvailable = 0
                                intVacAccumulated = 0

                            Else
                                ' Both branches add the signed column 5 to accumulated.
                                If (_dataRow_PR_Vacation(0)(5) < 0) Then

                                    intVacAccumulated -= Math.Abs(_dataRow_PR_Vacation(0)(5))
                                Else
                                    intVacAccumulated += _dataRow_PR_Vacation(0)(5)
                                End If


                                intVacAccrued = intVacAccumulated - intVacUsed

                                ' Column 4 is added to accumulated less used. For example, column
                                ' 4 at 16, accumulated 68 and used 20 gives 64.
                                intVacAvailable = (_dataRow_PR_Vacation(0)(4) + intVacAccrued)
                            End If

                    End Select

                    ' The sick choices mirror the vacation ones on the sick row; like vacation,
                    ' any other choice value leaves sick available as passed in.
                    Select Case dr_PR_EmployeeInfo(0)("SickCalculationChoice")

                        Case 0

                            ' Sick choice 0 has no separate column 7 branch and never uses the
                            ' pay-period count.
                            If _dataRow_PR_Sick(0)(4) = 0 And _
                                _dataRow_PR_Sick(0)(5) = 0 And _
                                _dataRow_PR_Sick(0)(6) = 0 And
                                _dataRow_PR_Sick(0)(7) = 0 And
                                _dataRow_PR_Sick(0)(8) = 0 Then
                                intSickAvailable = 0
                                intSickAccumulated = 0

                            Else
                                ' As in vacation choice 0, the per-check amounts replace the check
                                ' tally only when some were added.
                                If intSickAccruedFromSubQuery <> 0 Then intSickAccumulated = intSickAccruedFromSubQuery

                                ' A positive column 6 adds to accumulated; a zero or negative one
                                ' raises used by its size.
                                If _dataRow_PR_Sick(0)(6) > 0 Then
                                    intSickAccumulated += _dataRow_PR_Sick(0)(6)
                                Else
                                    intSickUsed -= _dataRow_PR_Sick(0)(6)
                                End If

                                ' A positive column 5 caps accumulated sick hours.
                                If _dataRow_PR_Sick(0)(5) > 0 Then
                                    intSickAccumulated = IIf(intSickAccumulated > _dataRow_PR_Sick(0)(5),
                                                             _dataRow_PR_Sick(0)(5), intSickAccumulated)
                                End If


                                ' For example, 60 accumulated less 24 used leaves 36 available.
                                intSickAvailable = (intSickAccumulated - intSickUsed)
                            End If

                        Case 1

                            If _dataRow_PR_Sick(0)(4) = 0 And _
                                    _dataRow_PR_Sick(0)(5) = 0 And _
                                    _dataRow_PR_Sick(0)(6) = 0 And _
                                    _dataRow_PR_Sick(0)(7) = 0 And
                                    _dataRow_PR_Sick(0)(8) = 0 And
                                    _dataRow_PR_Sick(0)(9) = 0 Then
                                intSickAvailable = 0
                                intSickAccumulated = 0

                            Else
                                If (_dataRow_PR_Sick(0)(4) <> 0 AndAlso _dataRow_PR_Sick(0)(5) <> 0) Then

                                    ' The vacation scratch variable holds the sick rate result
                                    ' here. It is rounded and then capped by column 6 just as in
                                    ' vacation choice 1.
                                    intVacAccrued = intSickAccumulated / _dataRow_PR_Sick(0)(4) *
                                                        _dataRow_PR_Sick(0)(5)
                                    intSickAccumulated = (IIf(intVacAccrued > (_dataRow_PR_Sick(0)(6)),
                                                              _dataRow_PR_Sick(0)(6), intVacAccrued))
                                Else

                                    intSickAccumulated = (IIf(_dataRow_PR_Sick(0)(6) <> 0,
                                                              _dataRow_PR_Sick(0)(6), intSickAccumulated))

                                End If

                                ' A positive column 7 adds to accumulated, with a positive column
                                ' 8 then acting as a ceiling.
                                If _dataRow_PR_Sick(0)(7) > 0 Then
                                    intSickAccumulated += _dataRow_PR_Sick(0)(7)

                                    If _dataRow_PR_Sick(0)(8) > intSickAccumulated Then
                                    ElseIf _dataRow_PR_Sick(0)(8) > 0 Then
                                        intSickAccumulated = _dataRow_PR_Sick(0)(8)
                                    End If
                                Else
                                    intSickUsed -= _dataRow_PR_Sick(0)(7)
                                End If

                                ' A nonzero column 9 limits the sick use subtracted from
                                ' accumulated.
                                If (_dataRow_PR_Sick(0)(9) <> 0 AndAlso intSickUsed > _dataRow_PR_Sick(0)(9)) Then
                                    intSickAvailable = (intSickAccumulated - _dataRow_PR_Sick(0)(9))
                                Else
                                    intSickAvailable = (intSickAccumulated - intSickUsed)
                                End If
                            End If

                        Case 2

                            If _dataRow_PR_Sick(0)(4) = 0 And _
                                    _dataRow_PR_Sick(0)(5) = 0 Then
                                intSickAvailable = 0
                                intSickAccumulated = 0

                            Else
                                ' Both branches add the signed column 5 to accumulated.
                                If (_dataRow_PR_Sick(0)(5) < 0) Then
                                    intSickAccumulated -= Math.Abs(_dataRow_PR_Sick(0)(5))
                                Else
                                    intSickAccumulated += _dataRow_PR_Sick(0)(5)
                                End If

                                intVacAccrued = intSickAccumulated - intSickUsed
                                ' Column 4 plus accumulated less used gives sick available.
                                intSickAvailable = (_dataRow_PR_Sick(0)(4) + intVacAccrued)
                            End If

                    End Select

                End If
            End If

        Catch exc As Exception
            ' Outputs already written before the exception keep their values; any that were not
            ' reached keep the caller's values.
            MsgBox(exc.Message)

        End Try
    End Sub
#End Region 'PayStub_VacationAndSickTimeCalculation

End Module
