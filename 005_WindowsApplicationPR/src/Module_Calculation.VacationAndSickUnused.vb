
' Computes one employee's vacation and sick hours as of a given date and returns used, accumulated
' and available figures through ByRef arguments. It first fixes a start date for each balance: a
' hire-date-based date when the setup flag is on, otherwise 1 January or a same-year accrual start
' date stored on the employee. It then walks the employee's non-void type-2 checks between the
' earlier start date and the as-of date, adding pay-detail hours into used and accumulated totals
' and counting a fixed per-check accrual. Two PR_VacationAndSick rows, one with VacationTime set
' and one without, then turn those totals into available hours by a formula chosen by each accrue
' type. Any exception is caught and dropped, so the outputs keep whatever was assigned before it.
Partial Module Module_Calculation
    Friend Sub _CalculateVacationAndSickTime(ByVal strEmpID As String, ByVal datAsOfDate As Date, ByRef intVacAvailable As Integer, ByRef intSickAvailable As Integer, ByRef intVacUsed As Integer, ByRef intSickUsed As Integer, ByRef intVacAccumulated As Integer, ByRef intSickAccumulated As Integer)
        Try
            Dim _intTemp As Integer

            Dim dat_VacationFrom As DateTime
            Dim dat_SickFrom As DateTime
            Dim dat_CheckFrom As DateTime

            Dim int_Vac_Accumulated As Integer
            Dim int_Vac_Used As Integer
            Dim int_Sick_Accumulated As Integer
            Dim int_Sick_Used As Integer

            Dim int_Vac_Cur_Accrued As Integer
            Dim int_Sick_Cur_Accrued As Integer

            Dim check_Vac_Cont As Boolean
            Dim check_Sick_Cont As Boolean

            Dim query_CheckDetail As Object

            ' Tracking is switched off because the method only reads rows and never submits
            ' changes through this context.
            Dim _myDB As New MyDatabaseContext(g_strConnectionString)
            _myDB.ObjectTrackingEnabled = False

            Dim _EmployeeInfo As PR_EmployeeInfo
            Dim _VacationAndSick As Object
            Dim _VacationAndSick1 As Object

            ' Number of pay periods per year for the employee. It stays 0 when no employee row is
            ' found, and it is only divided by in the vacation per-check branch that uses
            ' RemainingVacation.
            Dim intPP As Integer

            ' The month-first text is parsed in the invariant culture, so it gives 1 January
            ' whatever the machine's culture.
            dat_VacationFrom = Date.Parse("01/01/" & datAsOfDate.Year, System.Globalization.CultureInfo.InvariantCulture)
            dat_SickFrom = Date.Parse("01/01/" & datAsOfDate.Year, System.Globalization.CultureInfo.InvariantCulture)

            intPP = 0

            ' The query is deferred and captures dat_CheckFrom as a variable, so it runs with
            ' whatever start date the lines below settle on. It also runs once per check, when
            ' filtered at the per-check loop.
            Dim query = From c1 In _myDB.PR_PayInformation
                        Join c2 In _myDB.PR_PayType On c1.IdDescription Equals c2.IdDescription
                        Where c1.Main_CheckRegister.IdEmployee.Equals(strEmpID) And (c1.Main_CheckRegister.CheckDate >= dat_CheckFrom And c1.Main_CheckRegister.CheckDate <= datAsOfDate)
                        Select c1.PostID,
                        c1.StateCode,
                        c1.RegHours,
                        c1.OTHours,
                        c1.DTHours,
                        c2.IdDescription,
                        c2.AccrueVacation

            ' FirstOrDefault gives Nothing for an unknown id. The whole calculation is then
            ' skipped and every ByRef output keeps the value the caller passed in.
            _EmployeeInfo = _myDB.PR_EmployeeInfo.Where(Function(p) p.Id.Equals(strEmpID)).FirstOrDefault

            If Not IsNothing(_EmployeeInfo) Then
                intPP = listPayPeriodInYear(_EmployeeInfo.PayPeriod)
                ' In hire-date mode both balances share one start date derived from the as-of date
                ' and the hire date. The per-employee accrual start dates are not used to pick the
                ' window here, but they still filter accrual inside the check loop.
                If g_blnDefaultUseDateOfHiredForCalculationVacAndSickTime_Setup = True Then
                    If Not IsNothing(_EmployeeInfo.DateHired) Then
                        ' An as-of date before the hire date leaves the sub at once, with no
                        ' output assigned.
                        If datAsOfDate >= _EmployeeInfo.DateHired Then
                            ' The start date is replaced only when 1 January differs from the hire
                            ' date. An employee hired on 1 January of the as-of year keeps 1
                            ' January with no call made.
                            If dat_VacationFrom <> _EmployeeInfo.DateHired Then dat_VacationFrom = GetFirstDateForVacationAndSickTime(datAsOfDate, _EmployeeInfo.DateHired)
                            If dat_SickFrom <> _EmployeeInfo.DateHired Then dat_SickFrom = GetFirstDateForVacationAndSickTime(datAsOfDate, _EmployeeInfo.DateHired)
                        Else
                            Exit Sub
                        End If
                    Else
                        ' A missing hire date in hire-date mode shows message 15 with the field
                        ' name and exits without setting outputs.
                        AMEMessageBoxShow(15, "Date Hired")
                        Exit Sub
                    End If
                Else
                    ' An accrual start date moves the vacation window only when it is in the as-of
                    ' year and earlier than the as-of date. A start date from another year, or one
                    ' after the as-of date, leaves 1 January in place.
                    If Not IsNothing(_EmployeeInfo.VacationStartAccrualDate) AndAlso IsDate(_EmployeeInfo.VacationStartAccrualDate) Then
                        With _EmployeeInfo
                            If CType(.VacationStartAccrualDate, Date).Year = datAsOfDate.Year And CType(.VacationStartAccrualDate, Date) < datAsOfDate Then
                                dat_VacationFrom = .VacationStartAccrualDate
                            End If
                        End With

                    End If

                    ' The sick start date follows the same same-year, earlier-than-as-of rule,
                    ' independently of the vacation start.
                    If Not IsNothing(_EmployeeInfo.SickStartAccrualDate) AndAlso IsDate(_EmployeeInfo.SickStartAccrualDate) Then
                        With _EmployeeInfo
                            If CType(.SickStartAccrualDate, Date).Year = datAsOfDate.Year And CType(.SickStartAccrualDate, Date) < datAsOfDate Then
                                dat_SickFrom = .SickStartAccrualDate
                            End If
                        End With


                    End If
                End If


                ' The row with VacationTime true supplies the vacation settings (allowance,
                ' remaining, rollover, adjustments, per-check accrual). If several rows match,
                ' FirstOrDefault takes one with no ordering applied.
                _VacationAndSick = (From p In _myDB.PR_VacationAndSick
                                    Where p.EmpID.Equals(strEmpID) And p.VacationTime).FirstOrDefault

                ' The row with VacationTime false supplies the sick settings. It is read through
                ' the same field names, including RollOverVacation and RemainingVacation.
                _VacationAndSick1 = (From p In _myDB.PR_VacationAndSick
                                     Where p.EmpID.Equals(strEmpID) And p.VacationTime = False).FirstOrDefault

                ' Running totals for the check loop. They start at zero, so an employee with no
                ' qualifying checks reports zero used and accumulated before the row-based
                ' adjustments.
                int_Vac_Used = 0
                int_Sick_Used = 0
                int_Vac_Accumulated = 0
                int_Sick_Accumulated = 0
                _intTemp = 0

                int_Vac_Cur_Accrued = 0
                int_Sick_Cur_Accrued = 0

                check_Vac_Cont = False
                check_Sick_Cont = False

                ' This returns only non-void checks of CheckType 2 dated from the earlier of the
                ' vacation and sick start dates through the as-of date.
                ' Grouping by the one employee yields at most one group, and the balances below
                ' are worked out even when no check matches.
                dat_CheckFrom = If(dat_SickFrom < dat_VacationFrom, dat_SickFrom, dat_VacationFrom)
                Dim query_Main_CheckRegister = From r1 In _myDB.Main_CheckRegister
                                               Where r1.IdEmployee.Equals(_EmployeeInfo.Id) And
                                                     (r1.CheckDate >= dat_CheckFrom And
                                                     r1.CheckDate <= datAsOfDate) AndAlso
                                                     Not r1.CheckVoid AndAlso
                                                     r1.CheckType.Equals(2)
                                               Group r1 By r1.IdEmployee Into Group
                                               Select IdEmployee, CheckGroup = Group

                ' Each check is processed once. Its detail lines feed the hour totals, and the two
                ' flags decide whether it earns the fixed per-check accrual.
                For Each _group In query_Main_CheckRegister
                    For Each _check In _group.CheckGroup

                        ' The flags are reset per check, so a check with several accruing detail
                        ' lines still adds AccrualPerCheck only once.
                        check_Vac_Cont = False
                        check_Sick_Cont = False

                        ' This runs the deferred detail query filtered to this check's PostID,
                        ' which is one database round trip per check. It uses the dat_CheckFrom
                        ' value set above.
                        query_CheckDetail = query.Where(Function(r) r.PostID = _check.Id)

                        For Each _rec In query_CheckDetail

                            ' Code 2 lines add regular hours to sick used, and code 4 lines add
                            ' them to vacation used. Any other code only accrues: vacation from
                            ' regular hours, and sick from regular or total hours.
                            Select Case _rec.AccrueVacation
                                Case 2
                                    ' Unlike the vacation case, no start-date test limits this
                                    ' sum. Every check in the loop is already on or after the
                                    ' earlier of the two start dates.
                                    int_Sick_Used += _rec.RegHours

                                    If _rec.AccrueVacation Then
                                        ' With no sick accrual start date, every accruing line
                                        ' counts. With one, only checks dated on or after it
                                        ' count, and either way the check is marked as
                                        ' contributing to sick accrual.
                                        If IsNothing(_EmployeeInfo.SickStartAccrualDate) Then
                                            int_Sick_Accumulated += _rec.RegHours
                                            check_Sick_Cont = True
                                        ElseIf _check.CheckDate >= _EmployeeInfo.SickStartAccrualDate Then
                                            int_Sick_Accumulated += _rec.RegHours
                                            check_Sick_Cont = True

                                        End If
                                    End If
                                Case 4
                                    ' Vacation used counts only checks on or after the vacation
                                    ' start. The loop can include earlier checks when the sick
                                    ' start is the earlier date.
                                    If _check.CheckDate >= dat_VacationFrom Then int_Vac_Used += _rec.RegHours
                                    If _rec.AccrueVacation Then
                                        ' Same start-date rule as for sick: no vacation accrual
                                        ' start date means all accruing lines count, otherwise
                                        ' only checks from that date on.
                                        If IsNothing(_EmployeeInfo.VacationStartAccrualDate) Then
                                            int_Vac_Accumulated += _rec.RegHours
                                            check_Vac_Cont = True

                                        ElseIf _check.CheckDate >= _EmployeeInfo.VacationStartAccrualDate Then
                                            int_Vac_Accumulated += _rec.RegHours
                                            check_Vac_Cont = True
                                        End If
                                    End If
                                Case Else
                                    ' Other pay types accrue both balances, each gated by its own
                                    ' accrual start date.
                                    If _rec.AccrueVacation Then
                                        If IsNothing(_EmployeeInfo.VacationStartAccrualDate) Then
                                            int_Vac_Accumulated += _rec.RegHours
                                            check_Vac_Cont = True

                                        ElseIf _check.CheckDate >= _EmployeeInfo.VacationStartAccrualDate Then
                                            int_Vac_Accumulated += _rec.RegHours
                                            check_Vac_Cont = True
                                        End If

                                        If IsNothing(_EmployeeInfo.SickStartAccrualDate) Then
                                            ' When IsBonus reads "False", sick accrual takes
                                            ' regular plus overtime plus double-time hours;
                                            ' otherwise it takes regular hours only. For example,
                                            ' 40 regular, 5 overtime and 0 double time add 45 in
                                            ' the first case and 40 in the second.
                                            Dim isInclude = _rec.IsBonus
                                            If isInclude = "False" OrElse isInclude = "False" OrElse isInclude = "False" OrElse isInclude = "False" Then
                                                _intTemp = (_rec.RegHours + _rec.OTHours + _rec.DTHours) ' RegHours + OTHours + DTHours
                                                int_Sick_Accumulated += _intTemp

                                            Else
                                                int_Sick_Accumulated += _rec.RegHours
                                            End If
                                            check_Sick_Cont = True
                                        ElseIf _check.CheckDate >= _EmployeeInfo.SickStartAccrualDate Then
                                            Dim isInclude = _rec.IsBonus
                                            If isInclude = "False" OrElse isInclude = "False" OrElse isInclude = "False" OrElse isInclude = "False" Then
                                                _intTemp = (_rec.RegHours + _rec.OTHours + _rec.DTHours) ' RegHours + OTHours + DTHours
                                                int_Sick_Accumulated += _intTemp

                                            Else
                                                int_Sick_Accumulated += _rec.RegHours
                                            End If
                                            check_Sick_Cont = True
                                        End If
                                    End If


                            End Select
                        Next

                        ' With vacation accrue type 0, each check that had at least one counted
                        ' vacation-accruing line earns the row's fixed AccrualPerCheck. For
                        ' example, 26 such checks at 3 hours give 78.
                        If _EmployeeInfo.VacationAccrueType = 0 AndAlso check_Vac_Cont AndAlso Not IsNothing(_VacationAndSick) Then
                            int_Vac_Cur_Accrued += _VacationAndSick.AccrualPerCheck
                        End If

                        ' Sick per-check accrual works the same way, using the sick row and its
                        ' own flag.
                        If _EmployeeInfo.SickAccrueType = 0 AndAlso check_Sick_Cont AndAlso Not IsNothing(_VacationAndSick1) Then
                            int_Sick_Cur_Accrued += _VacationAndSick1.AccrualPerCheck
                        End If
                    Next
                Next


                    ' The raw loop totals are published first. The accrue-type branches below then
                    ' read and overwrite these same ByRef outputs, so callers get the adjusted
                    ' figures.
                    intVacAccumulated = int_Vac_Accumulated
                    intVacUsed = int_Vac_Used
                    intSickAccumulated = int_Sick_Accumulated
                    intSickUsed = int_Sick_Used

                    ' Without a vacation row, available is 0 while used and accumulated still hold
                    ' the loop totals.
                    If IsNothing(_VacationAndSick) Then
                        intVacAvailable = 0
                    Else
                    ' Accrue type picks the formula. A value other than 0, 1 or 2 leaves
                    ' intVacAvailable as the caller passed it.
                    Select Case _EmployeeInfo.VacationAccrueType
                        Case 0
                            ' RemainingVacation is part of this all-zero test, so a row with only
                            ' a remaining vacation balance is not reported as 0 available.
                            If _VacationAndSick.RemainingVacation = 0 And
                            _VacationAndSick.RemainingSick = 0 And
                            _VacationAndSick.AnnualAllowance = 0 And
                            _VacationAndSick.RollOverVacation = 0 And
                            _VacationAndSick.AdjustedSick_NoClear = 0 And
                            _VacationAndSick.AdjustedVacation_NoClear = 0 Then

                                intVacAvailable = 0

                            Else
                                ' A positive remaining balance overrides the loop sums. For
                                ' example, remaining 80, used 16 and 26 pay periods give
                                ' accumulated 64 and available Int(64/26) = 2, because Int drops
                                ' the fraction.
                                If _VacationAndSick.RemainingVacation > 0 Then
                                    intVacAccumulated = _VacationAndSick.RemainingVacation - intVacUsed
                                    intVacAvailable = Int(intVacAccumulated / intPP)
                                Else
                                    ' When no per-check accrual was earned, the hour-based sum
                                    ' from the loop stays as accumulated; otherwise the per-check
                                    ' total replaces it.
                                    If int_Vac_Cur_Accrued = 0 Then
                                    Else
                                        intVacAccumulated = int_Vac_Cur_Accrued
                                    End If

                                    ' Rollover raises accumulated. Without rollover, the no-clear
                                    ' adjustment is taken off used instead, so used 20 with
                                    ' adjustment 8 becomes 12.
                                    If _VacationAndSick.RollOverVacation > 0 Then
                                        intVacAccumulated = intVacAccumulated + _VacationAndSick.RollOverVacation
                                    Else
                                        intVacUsed = intVacUsed - _VacationAndSick.AdjustedVacation_NoClear

                                    End If

                                    ' A positive allowance caps accumulated before used is
                                    ' subtracted. For example, accumulated 120 with allowance 80
                                    ' and used 12 gives available 68.
                                    If _VacationAndSick.AnnualAllowance > 0 Then
                                        intVacAccumulated = IIf(intVacAccumulated > _VacationAndSick.AnnualAllowance, _VacationAndSick.AnnualAllowance, intVacAccumulated)
                                    End If
                                    intVacAvailable = intVacAccumulated - intVacUsed

                                End If
                            End If
                        Case 1
                            If _VacationAndSick.RemainingVacation = 0 And
                            _VacationAndSick.RemainingSick = 0 And
                            _VacationAndSick.AnnualAllowance = 0 And
                            _VacationAndSick.RollOverVacation = 0 And
                            _VacationAndSick.AdjustedSick_NoClear = 0 And
                            _VacationAndSick.AdjustedVacation_NoClear = 0 Then

                                intVacAvailable = 0

                            Else

                                If _VacationAndSick.RemainingVacation <> 0 AndAlso _VacationAndSick.AnnualAllowance <> 0 Then
                                    ' Accumulated hours are scaled by remaining per allowance and
                                    ' capped at remaining. With 1040 hours, allowance 2080 and
                                    ' remaining 80, the result is 40; with 3000 hours it would be
                                    ' about 115, so it is capped to 80. The result is stored in an
                                    ' Integer, so fractions are rounded.
                                    _intTemp = (intVacAccumulated / _VacationAndSick.AnnualAllowance * _VacationAndSick.RemainingVacation)
                                    intVacAccumulated = IIf(_intTemp > _VacationAndSick.RemainingVacation, _VacationAndSick.RemainingVacation, _intTemp)
                                Else
                                    ' If either value is zero, a nonzero remaining replaces
                                    ' accumulated; otherwise the loop total stays.
                                    intVacAccumulated = IIf(_VacationAndSick.RemainingVacation <> 0, _VacationAndSick.RemainingVacation, intVacAccumulated)

                                End If

                                If _VacationAndSick.RollOverVacation > 0 Then
                                    ' Rollover is added only while the sum stays below remaining;
                                    ' otherwise accumulated becomes remaining. For example, 40
                                    ' plus rollover 16 against remaining 80 gives 56, and 40 plus
                                    ' 50 gives 80.
                                    If _VacationAndSick.RemainingVacation > intVacAccumulated + _VacationAndSick.RollOverVacation Then
                                        intVacAccumulated = intVacAccumulated + _VacationAndSick.RollOverVacation

                                    Else
                                        intVacAccumulated = _VacationAndSick.RemainingVacation
                                    End If
                                Else
                                    intVacUsed = intVacUsed - _VacationAndSick.AdjustedVacation_NoClear
                                End If

                                ' With a nonzero allowance and used above the no-clear adjustment,
                                ' available subtracts the adjustment rather than used.
                                If _VacationAndSick.AnnualAllowance <> 0 AndAlso intVacUsed > _VacationAndSick.AdjustedVacation_NoClear Then
                                    intVacAvailable = intVacAccumulated - _VacationAndSick.AdjustedVacation_NoClear
                                Else
                                    intVacAvailable = intVacAccumulated - intVacUsed
                                End If
                            End If
                        Case 2
                            ' This type tests only RemainingSick and AnnualAllowance for the
                            ' all-zero case, even on the vacation row.
                            If _VacationAndSick.RemainingSick = 0 And
                                 _VacationAndSick.AnnualAllowance = 0 Then

                                intVacAvailable = 0

                            Else
                                ' Both branches amount to adding RemainingVacation, because
                                ' subtracting the absolute value of a negative number equals
                                ' adding that number.
                                If _VacationAndSick.RemainingVacation < 0 Then
                                    intVacAccumulated = intVacAccumulated - Math.Abs(_VacationAndSick.RemainingVacation)
                                Else
                                    intVacAccumulated = intVacAccumulated + _VacationAndSick.RemainingVacation
                                End If

                                _intTemp = intVacAccumulated - intVacUsed

                                ' Available is the net balance capped at the allowance. For
                                ' example, accumulated 100 and used 10 give 90, which is limited
                                ' to 80 by an allowance of 80.
                                If _VacationAndSick.AnnualAllowance >= _intTemp Then
                                    intVacAvailable = _intTemp
                                Else
                                    intVacAvailable = _VacationAndSick.AnnualAllowance
                                End If

                            End If
                    End Select
                    End If

                    ' Without a sick row, sick available is 0 while the sick used and accumulated
                    ' outputs keep the loop totals.
                    If IsNothing(_VacationAndSick1) Then
                        intSickAvailable = 0
                    Else
                    Select Case _EmployeeInfo.SickAccrueType
                        Case 0
                            ' The sick per-check test leaves RemainingVacation out of the all-zero
                            ' check.
                            If _VacationAndSick1.RemainingSick = 0 And
                            _VacationAndSick1.AnnualAllowance = 0 And
                            _VacationAndSick1.RollOverVacation = 0 And
                            _VacationAndSick1.AdjustedSick_NoClear = 0 And
                            _VacationAndSick1.AdjustedVacation_NoClear = 0 Then
                                intSickAvailable = 0
                            Else
                                intSickAccumulated = int_Sick_Cur_Accrued 'Not use current add remaining days

                                ' Unlike the vacation per-check branch, accumulated here is always
                                ' the per-check total, even when it is zero. The raw hour sum is
                                ' not kept as a fallback.
                                If _VacationAndSick1.RollOverVacation > 0 Then
                                    intSickAccumulated = intSickAccumulated + _VacationAndSick1.RollOverVacation 'RollOverVacation include RollOver both vac and sick
                                Else
                                    intSickUsed = intSickUsed - _VacationAndSick1.AdjustedSick_NoClear
                                End If
                                ' As in the vacation branch, this cap runs only when
                                ' AnnualAllowance is positive.
                                If _VacationAndSick1.AnnualAllowance > 0 Then intSickAccumulated = IIf(intSickAccumulated > _VacationAndSick1.AnnualAllowance, _VacationAndSick1.AnnualAllowance, intSickAccumulated)

                                intSickAvailable = intSickAccumulated - intSickUsed
                            End If

                        Case 1
                            ' Sick type 1 mirrors vacation type 1 on the sick row. It uses that
                            ' row's RemainingVacation as the proportional base and cap, and
                            ' AdjustedSick_NoClear in place of the vacation adjustment.
                            If _VacationAndSick1.RemainingVacation = 0 And
                            _VacationAndSick1.RemainingSick = 0 And
                            _VacationAndSick1.AnnualAllowance = 0 And
                            _VacationAndSick1.RollOverVacation = 0 And
                            _VacationAndSick1.AdjustedSick_NoClear = 0 And
                            _VacationAndSick1.AdjustedVacation_NoClear = 0 Then

                                intSickAvailable = 0

                            Else

                                If _VacationAndSick1.RemainingVacation <> 0 AndAlso _VacationAndSick1.AnnualAllowance <> 0 Then
                                    _intTemp = (intSickAccumulated / _VacationAndSick1.AnnualAllowance * _VacationAndSick1.RemainingVacation)
                                    intSickAccumulated = IIf(_intTemp > _VacationAndSick1.RemainingVacation, _VacationAndSick1.RemainingVacation, _intTemp)
                                Else
                                    intSickAccumulated = IIf(_VacationAndSick1.RemainingVacation <> 0, _VacationAndSick1.RemainingVacation, intSickAccumulated)

                                End If

                                If _VacationAndSick1.RollOverVacation > 0 Then
                                    If _VacationAndSick1.RemainingVacation > intSickAccumulated + _VacationAndSick1.RollOverVacation Then
                                        intSickAccumulated = intSickAccumulated + _VacationAndSick1.RollOverVacation

                                    Else
                                        intSickAccumulated = _VacationAndSick1.RemainingVacation
                                    End If
                                Else
                                    intSickUsed = intSickUsed - _VacationAndSick1.AdjustedSick_NoClear
                                End If

                                If _VacationAndSick1.AnnualAllowance <> 0 AndAlso intSickUsed > _VacationAndSick1.AdjustedSick_NoClear Then
                                    intSickAvailable = intSickAccumulated - _VacationAndSick1.AdjustedSick_NoClear
                                Else
                                    intSickAvailable = intSickAccumulated - intSickUsed


                                End If
                            End If
                        Case 2
                            ' Sick type 2 mirrors vacation type 2: the signed RemainingVacation is
                            ' added to accumulated, and the net balance is capped at
                            ' AnnualAllowance.
                            If _VacationAndSick1.RemainingSick = 0 And
                            _VacationAndSick1.AnnualAllowance = 0 Then

                                intSickAvailable = 0
                            Else
                                If _VacationAndSick1.RemainingVacation < 0 Then
                                    intSickAccumulated = intSickAccumulated - Math.Abs(_VacationAndSick1.RemainingVacation)
                                Else
                                    intSickAccumulated = intSickAccumulated + _VacationAndSick1.RemainingVacation
                                End If

                                _intTemp = intSickAccumulated - intSickUsed

                                If _VacationAndSick1.AnnualAllowance >= _intTemp Then
                                    intSickAvailable = _intTemp

                                Else
                                    intSickAvailable = _VacationAndSick1.AnnualAllowance

                                End If
                            End If
                    End Select
                    End If

            End If
        Catch ex As Exception

        End Try
    End Sub
End Module
