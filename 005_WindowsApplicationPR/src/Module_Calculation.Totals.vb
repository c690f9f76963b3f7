Partial Module Module_Calculation

    ' Totals over the payroll checks (Main_CheckRegister rows of type 2 that are not void) dated
    ' in a period, both ends included. A check's pay lines are its PR_PayInformation rows, whose
    ' pay type (PR_PayType, by IdDescription) says which taxes the line is subject to; its taxes
    ' are its PR_DeductionInformation rows (15 federal withholding, 16 social security, 17
    ' Medicare, 20 state withholding, 21 state other, 22 and 23 local).

    Private Function PayrollPayLines(ByVal db As MyDatabaseContext, ByVal datFirstDay As Date, ByVal datLastDay As Date) As IQueryable(Of PR_PayInformation)
        Return From p In db.PR_PayInformation
               Where p.Main_CheckRegister.CheckType = CheckTypeEnum.Wages And Not p.Main_CheckRegister.CheckVoid.GetValueOrDefault And
                     p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay
               Select p
    End Function

    ' A context that reads without tracking loads no links by itself: the pay lines come with their
    ' check and its employee.
    Private Function PayLineLoadOptions() As System.Data.Linq.DataLoadOptions
        Dim options As New System.Data.Linq.DataLoadOptions
        options.LoadWith(Of PR_PayInformation)(Function(p) p.Main_CheckRegister)
        options.LoadWith(Of Main_CheckRegister)(Function(c) c.PR_EmployeeInfo)
        Return options
    End Function

    Private Function PayTypeFlags(ByVal db As MyDatabaseContext) As Dictionary(Of Long, PR_PayType)
        Dim result As New Dictionary(Of Long, PR_PayType)
        For Each t In db.PR_PayType
            If t.IdDescription.HasValue AndAlso Not result.ContainsKey(t.IdDescription.Value) Then result.Add(t.IdDescription.Value, t)
        Next
        Return result
    End Function

    Private Function IsSubject(ByVal flags As Dictionary(Of Long, PR_PayType), ByVal line As PR_PayInformation, ByVal flag As Func(Of PR_PayType, Boolean?)) As Boolean
        Dim t As PR_PayType = Nothing
        If line.IdDescription.HasValue AndAlso flags.TryGetValue(line.IdDescription.Value, t) Then Return flag(t).GetValueOrDefault
        Return False
    End Function

    ''' <summary>
    ''' Total of one federal deduction (a PR_DeductionDefault description) withheld on the checks of
    ''' the period from employees of one kind (941, 943...).
    ''' </summary>
    Friend Function GetFederalDeductionAmount(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal DeductionId As PR_DeductionDefault, ByVal EmployeeType As PR_EmployeeType) As Decimal
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim amounts = From d In db.PR_DeductionInformation
                              Where d.IdDescription = CLng(DeductionId) And d.Main_CheckRegister.CheckType = CheckTypeEnum.Wages And
                                    Not d.Main_CheckRegister.CheckVoid.GetValueOrDefault And
                                    d.Main_CheckRegister.CheckDate >= datFirstDay And d.Main_CheckRegister.CheckDate <= datLastDay And
                                    d.Main_CheckRegister.PR_EmployeeInfo.EmpType = CInt(EmployeeType)
                              Select d.Amount
                Return amounts.ToList.Sum(Function(a) Math.Abs(a.GetValueOrDefault))
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Function StateSubjectWages(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String,
                                       ByVal flag As Func(Of PR_PayType, Boolean?), ByVal bySUICode As Boolean) As Decimal
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                db.LoadOptions = PayLineLoadOptions()
                Dim flags = PayTypeFlags(db)
                Dim total As Decimal = 0
                For Each line In PayrollPayLines(db, datFirstDay, datLastDay).ToList
                    Dim lineState As String = If(bySUICode, line.SUICode, line.StateCode)
                    If IsSameState(lineState, strState) Then
                        If IsSubject(flags, line, flag) Then total += line.TotalAmount.GetValueOrDefault
                    End If
                Next
                Return total
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>Wages paid in the period that are subject to the state's unemployment tax (by SUI code).</summary>
    Friend Function GetStateTotalSubjectWagesSUIPaid(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String) As Decimal
        Return StateSubjectWages(datFirstDay, datLastDay, strState, Function(t) t.SUI, True)
    End Function

    ''' <summary>Wages paid in the period that are subject to the state's withholding; an empty state means every state.</summary>
    Friend Function GetStateTotalSubjectWagesSWTPaid(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String) As Decimal
        Return StateSubjectWages(datFirstDay, datLastDay, strState, Function(t) t.SWT, False)
    End Function

    ''' <summary>Wages paid in the period that are subject to the state's family and medical leave contribution.</summary>
    Friend Function GetStateTotalSubjectWagesFMLPaid(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String) As Decimal
        Return StateSubjectWages(datFirstDay, datLastDay, strState, Function(t) t.FML, True)
    End Function

    ''' <summary>
    ''' Fills htSubjectWages with the period's subject wages by kind, each employee's wages counted
    ''' only up to the yearly limit where one is given: 0 federal withholding, 1 social security,
    ''' 2 Medicare, 3 FUTA (limit decFUTALimit, or the year's FUTA limit when 0), 4 state
    ''' withholding, 5 state other, 6 state unemployment (limit decSUILimit when above 0; with a
    ''' state, only that SUI state), 7 local, 8 other local, 9 employer social security, 10 employer
    ''' Medicare. Wages paid earlier in the year count toward the limits. blnInHouseOnly leaves out
    ''' employees of kind 1099.
    ''' </summary>
    Friend Sub GetPayrollSubjestWagesNew(ByVal datFirstDay As Date, ByVal datLastDay As Date,
                                         ByVal decFUTALimit As Decimal, ByVal decSUILimit As Decimal,
                                         ByRef htSubjectWages As Hashtable, ByVal strState As String,
                                         ByVal intEmployeeType As Integer, ByVal blnInHouseOnly As Boolean)
        For intKey As Integer = 0 To 10
            htSubjectWages(intKey) = 0D
        Next
        Try
            If decFUTALimit <= 0 Then decFUTALimit = GetEmployerFUTATaxLimit(datFirstDay.Year.ToString)
            Dim datYearStart As New Date(datFirstDay.Year, 1, 1)
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                db.LoadOptions = PayLineLoadOptions()
                Dim flags = PayTypeFlags(db)
                Dim earlierFUTA As New Dictionary(Of Long, Decimal)
                Dim earlierSUI As New Dictionary(Of Long, Decimal)
                Dim lines = PayrollPayLines(db, datYearStart, datLastDay).OrderBy(Function(p) p.Main_CheckRegister.CheckDate).ToList
                For Each line In lines
                    Dim check = line.Main_CheckRegister
                    If blnInHouseOnly AndAlso check.PR_EmployeeInfo IsNot Nothing AndAlso check.PR_EmployeeInfo.EmpType = PR_EmployeeType._1099 Then Continue For
                    Dim empId As Long = check.IdEmployee.GetValueOrDefault
                    Dim amount As Decimal = line.TotalAmount.GetValueOrDefault
                    Dim inPeriod As Boolean = check.CheckDate.GetValueOrDefault >= datFirstDay
                    Dim sui As Boolean = IsSameState(line.SUICode, strState)
                    If IsSubject(flags, line, Function(t) t.FUTA) Then
                        Dim before As Decimal = 0
                        earlierFUTA.TryGetValue(empId, before)
                        Dim counted As Decimal = Math.Max(0D, Math.Min(amount, decFUTALimit - before))
                        earlierFUTA(empId) = before + amount
                        If inPeriod Then htSubjectWages(3) += counted
                    End If
                    If sui AndAlso IsSubject(flags, line, Function(t) t.SUI) Then
                        Dim before As Decimal = 0
                        earlierSUI.TryGetValue(empId, before)
                        Dim counted As Decimal = If(decSUILimit > 0, Math.Max(0D, Math.Min(amount, decSUILimit - before)), amount)
                        earlierSUI(empId) = before + amount
                        If inPeriod Then htSubjectWages(6) += counted
                    End If
                    If Not inPeriod Then Continue For
                    If IsSubject(flags, line, Function(t) t.FWT) Then htSubjectWages(0) += amount
                    If IsSubject(flags, line, Function(t) t.FICA) Then htSubjectWages(1) += amount
                    If IsSubject(flags, line, Function(t) t.MED) Then htSubjectWages(2) += amount
                    If IsSubject(flags, line, Function(t) t.SWT) Then htSubjectWages(4) += amount
                    If IsSubject(flags, line, Function(t) t.SDI) Then htSubjectWages(5) += amount
                    If IsSubject(flags, line, Function(t) t.Local) Then htSubjectWages(7) += amount
                    If IsSubject(flags, line, Function(t) t.OLocal) Then htSubjectWages(8) += amount
                    If IsSubject(flags, line, Function(t) t.EFICA) Then htSubjectWages(9) += amount
                    If IsSubject(flags, line, Function(t) t.EMED) Then htSubjectWages(10) += amount
                Next
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The 941's and 944's wage lines of the period, under the keys GetSubjectWagesInformation fills
    ''' (whose SQL reads another version's tables), over the checks of the employees of one kind: 0
    ''' wages, tips and other compensation (subject to federal withholding), 1 social security wages and
    ''' 3 social security tips (pay types 5 and 6), each employee's up to the year's wage base, 5
    ''' Medicare wages and tips, 6 the Medicare wages above the additional Medicare threshold; 2 and 4
    ''' stay 0. Wages paid earlier in the year use up the wage base and the threshold.
    ''' </summary>
    Friend Sub GetSubjectWagesOfChecks(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef htSubjectWages As Hashtable,
                                       Optional ByVal intEmployeeType As PR_EmployeeType = PR_EmployeeType._941)
        For intKey As Integer = 0 To 6
            htSubjectWages(intKey) = 0D
        Next
        Try
            Dim decSSLimit As Decimal = GetEmployerSocialSecurityTaxLimit(datFirstDay.Year)
            Dim decHiMedLimit As Decimal = GetEmployeeHiMedicareWagesLimit(datFirstDay.Year, 0)
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                db.LoadOptions = PayLineLoadOptions()
                Dim flags = PayTypeFlags(db)
                Dim earlierSS As New Dictionary(Of Long, Decimal)
                Dim earlierMed As New Dictionary(Of Long, Decimal)
                For Each line In PayrollPayLines(db, New Date(datFirstDay.Year, 1, 1), datLastDay).OrderBy(Function(p) p.Main_CheckRegister.CheckDate).ToList
                    Dim check = line.Main_CheckRegister
                    If check.PR_EmployeeInfo Is Nothing OrElse check.PR_EmployeeInfo.EmpType <> CInt(intEmployeeType) Then Continue For
                    Dim empId As Long = check.IdEmployee.GetValueOrDefault
                    Dim amount As Decimal = line.TotalAmount.GetValueOrDefault
                    Dim inPeriod As Boolean = check.CheckDate.GetValueOrDefault >= datFirstDay
                    Dim before As Decimal = 0
                    If IsSubject(flags, line, Function(t) t.FICA) Then
                        earlierSS.TryGetValue(empId, before)
                        earlierSS(empId) = before + amount
                        Dim intKey As Integer = If(line.IdDescription = PR_PayTypeDefault._Tips_Cash OrElse line.IdDescription = PR_PayTypeDefault._Tips_Charge, 3, 1)
                        If inPeriod Then htSubjectWages(intKey) += If(decSSLimit > 0, Math.Max(0D, Math.Min(amount, decSSLimit - before)), amount)
                    End If
                    If IsSubject(flags, line, Function(t) t.MED) Then
                        before = 0
                        earlierMed.TryGetValue(empId, before)
                        earlierMed(empId) = before + amount
                        If inPeriod Then htSubjectWages(5) += amount
                        If inPeriod Then htSubjectWages(6) += Math.Max(0D, amount - Math.Max(0D, decHiMedLimit - before))
                    End If
                    If inPeriod AndAlso IsSubject(flags, line, Function(t) t.FWT) Then htSubjectWages(0) += amount
                Next
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The federal income tax withheld from the employees reported on the 941 on each day of the
    ''' period, added into the day's box of its month of the quarter and into that month's total: the
    ''' job NewGetFederalDeductionAmount does over another version's tables.
    ''' </summary>
    Friend Sub GetFederalWithholdingByDay(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef Month_1 As Collection, ByRef Month_2 As Collection, ByRef Month_3 As Collection, ByRef dblTotalMounth1 As Decimal, ByRef dblTotalMounth2 As Decimal, ByRef dblTotalMounth3 As Decimal)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim rows = (From d In db.PR_DeductionInformation
                            Where d.IdDescription = CLng(PR_DeductionDefault._FederalWT) And d.Main_CheckRegister.CheckType = CheckTypeEnum.Wages And
                                  Not d.Main_CheckRegister.CheckVoid.GetValueOrDefault And
                                  d.Main_CheckRegister.CheckDate >= datFirstDay And d.Main_CheckRegister.CheckDate <= datLastDay And
                                  d.Main_CheckRegister.PR_EmployeeInfo.EmpType = CInt(PR_EmployeeType._941)
                            Select d.Amount, d.Main_CheckRegister.CheckDate).ToList
                For Each r In rows
                    Dim datPaid As Date = r.CheckDate.Value
                    Dim decAmount As Decimal = Math.Abs(r.Amount.GetValueOrDefault)
                    Select Case (datPaid.Month - 1) Mod 3
                        Case 0
                            dblTotalMounth1 += decAmount
                            Month_1(datPaid.Day).Text = FormatNumber(ConvertCurrentToDouble(Month_1(datPaid.Day).Text) + decAmount, 2)
                        Case 1
                            dblTotalMounth2 += decAmount
                            Month_2(datPaid.Day).Text = FormatNumber(ConvertCurrentToDouble(Month_2(datPaid.Day).Text) + decAmount, 2)
                        Case 2
                            dblTotalMounth3 += decAmount
                            Month_3(datPaid.Day).Text = FormatNumber(ConvertCurrentToDouble(Month_3(datPaid.Day).Text) + decAmount, 2)
                    End Select
                Next
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Washington's unemployment-subject wages for the quarter, each employee counted up to
    ''' decTaxableCap for the year when a cap is given; as text with two decimals when blnAsText.
    ''' </summary>
    Friend Function Get_WA_SubjestWagesForSUI(ByVal datFirstDay As Date, ByVal datLastDay As Date,
                                              Optional ByVal decTaxableCap As Decimal = 0, Optional ByVal strEmployeeID As String = Nothing,
                                              Optional ByVal blnAsText As Boolean = False) As Object
        Dim ht As New Hashtable
        GetPayrollSubjestWagesNew(datFirstDay, datLastDay, 0D, decTaxableCap, ht, "WA", 0, True)
        Dim total As Decimal = CDec(ht(6))
        If blnAsText Then Return FormatNumber(total, 2)
        Return total
    End Function

    ''' <summary>
    ''' California wages of the period for the DE 9 and DE 88: 0 all wages subject to the state's
    ''' unemployment insurance, 1 those wages up to the UI limit per employee for the year, 2 the
    ''' wages subject to disability insurance up to the SDI limit.
    ''' </summary>
    Friend Sub Calculate_CA_TaxInfo(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String,
                                    ByVal sngLimitSUI As Single, ByVal sngLimitSDI As Single, ByRef htWages As Hashtable)
        Dim ht As New Hashtable
        htWages(0) = GetStateTotalSubjectWagesSUIPaid(datFirstDay, datLastDay, strState)
        GetPayrollSubjestWagesNew(datFirstDay, datLastDay, 0D, CDec(sngLimitSUI), ht, strState, 0, True)
        htWages(1) = ht(6)
        ht = New Hashtable
        GetPayrollSubjestWagesNew(datFirstDay, datLastDay, 0D, CDec(sngLimitSDI), ht, strState, 0, True)
        htWages(2) = ht(6)
    End Sub

    ''' <summary>
    ''' New Jersey wages of the quarter for the NJ-927: 0 all wages subject to its unemployment and
    ''' disability contributions, 1 those up to decHighLimit per employee for the year, 2 those up
    ''' to decMinimumLimit, 3 the state withholding wages, 4 the family leave wages.
    ''' </summary>
    Friend Sub Calculate_NJ_TaxInfo(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String,
                                    ByVal decHighLimit As Decimal, ByVal decMinimumLimit As Decimal, ByRef htWages As Hashtable)
        Dim ht As New Hashtable
        htWages(0) = GetStateTotalSubjectWagesSUIPaid(datFirstDay, datLastDay, strState)
        GetPayrollSubjestWagesNew(datFirstDay, datLastDay, 0D, decHighLimit, ht, strState, 0, True)
        htWages(1) = ht(6)
        ht = New Hashtable
        GetPayrollSubjestWagesNew(datFirstDay, datLastDay, 0D, decMinimumLimit, ht, strState, 0, True)
        htWages(2) = ht(6)
        htWages(3) = GetStateTotalSubjectWagesSWTPaid(datFirstDay, datLastDay, strState)
        htWages(4) = GetStateTotalSubjectWagesFMLPaid(datFirstDay, datLastDay, strState)
    End Sub

    ''' <summary>
    ''' New Mexico's workers' compensation fee: the employee's share (state other rate, position 1)
    ''' is taken once a quarter, on the employee's first check of the quarter.
    ''' </summary>
    Friend Function CalculateNMStateOtherTax(ByVal strYear As String, ByVal strStateOtherCode As String, ByVal EmployeeID As String, ByVal datCheckDate As Date) As Decimal
        Try
            Dim datQuarterStart As New Date(datCheckDate.Year, ((datCheckDate.Month - 1) \ 3) * 3 + 1, 1)
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim empId As Long = CLng(EmployeeID)
                Dim paidThisQuarter = (From d In db.PR_DeductionInformation
                                       Where d.IdDescription = PR_DeductionDefault._StateOther And d.StateCode = "NM" And
                                             d.Main_CheckRegister.IdEmployee = empId And Not d.Main_CheckRegister.CheckVoid.GetValueOrDefault And
                                             d.Main_CheckRegister.CheckDate >= datQuarterStart And d.Main_CheckRegister.CheckDate <= datCheckDate).Any
                If paidThisQuarter Then Return 0
            End Using
            Return GetStateTaxesInfo(strStateOtherCode, strYear, 1)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Pennsylvania's local services tax for one check: the locality's yearly amount for the year
    ''' (PR_LocalityRateInfo.Rate) spread over the pay periods of the employee's pay frequency
    ''' (index 0 weekly, 1 biweekly, 2 semimonthly, 3 monthly, 4 quarterly, 5 yearly).
    ''' </summary>
    Friend Function PA_Calculate_LST_LocalityTax(ByVal strYear As String, ByVal EmployeeID As String, ByVal intPayPeriodIndex As Integer, ByVal LocalID As Long) As Decimal
        Try
            Dim periods() As Integer = {52, 26, 24, 12, 4, 1}
            If intPayPeriodIndex < 0 OrElse intPayPeriodIndex >= periods.Length Then Return 0
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim intYear As Integer = CInt(strYear)
                Dim annual = (From r In db.PR_LocalityRateInfo Where r.IdLocalCode = LocalID And r.Year = intYear Select r.Rate).FirstOrDefault
                Return Math.Round(CDec(annual.GetValueOrDefault) / periods(intPayPeriodIndex), 2, MidpointRounding.AwayFromZero)
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>Saves the extra states of each employee's W-2 for the year as PR_W2LocalAndStateAdditionalInfo rows.</summary>
    Friend Sub AddW2AUXStateInfo(ByVal strW2Year As String, ByVal lstW2AuxStateInfo As ArrayList)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                For Each info As Module_W2.W2StateInfo In lstW2AuxStateInfo
                    db.PR_W2LocalAndStateAdditionalInfo.InsertOnSubmit(New PR_W2LocalAndStateAdditionalInfo With {
                        .IdEmployee = CLng(Val(info.strStateID)), .Year = CInt(strW2Year), .StateCode = info.strStateCode,
                        .StateFlag = True, .Amount1 = info.decStateWages, .Amount2 = info.decStateTaxes,
                        .CreateDate = Now, .ChangedDate = Now})
                Next
                db.SubmitChanges()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>First day of a quarter of a year.</summary>
    Friend Function GetBeginDate(ByVal strYear As String, ByVal strQuarter As String) As Date
        Return New Date(CInt(strYear), (CInt(strQuarter) - 1) * 3 + 1, 1)
    End Function

    ''' <summary>Last day of the month a date falls in.</summary>
    Friend Function GetEndDateOfMonth(ByVal datDay As Date) As Date
        Return New Date(datDay.Year, datDay.Month, 1).AddMonths(1).AddDays(-1)
    End Function

    ''' <summary>The date itself without its time, the last day of a period.</summary>
    Friend Function GetEndDate(ByVal datDay As Date) As Date
        Return datDay.Date
    End Function

    ' State names as the main window lists them, and the postal codes payroll rows keep.
    Private ReadOnly m_StateCodes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"Alabama", "AL"},
        {"Alaska", "AK"},
        {"Arizona", "AZ"},
        {"Arkansas", "AR"},
        {"California", "CA"},
        {"Colorado", "CO"},
        {"Connecticut", "CT"},
        {"Delaware", "DE"},
        {"District of Columbia", "DC"},
        {"Florida", "FL"},
        {"Georgia", "GA"},
        {"Hawaii", "HI"},
        {"Idaho", "ID"},
        {"Illinois", "IL"},
        {"Indiana", "IN"},
        {"Iowa", "IA"},
        {"Kansas", "KS"},
        {"Kentucky", "KY"},
        {"Louisiana", "LA"},
        {"Maine", "ME"},
        {"Maryland", "MD"},
        {"Massachusetts", "MA"},
        {"Michigan", "MI"},
        {"Minnesota", "MN"},
        {"Mississippi", "MS"},
        {"Missouri", "MO"},
        {"Montana", "MT"},
        {"Nebraska", "NE"},
        {"Nevada", "NV"},
        {"New Hampshire", "NH"},
        {"New Jersey", "NJ"},
        {"New Mexico", "NM"},
        {"New York", "NY"},
        {"North Carolina", "NC"},
        {"North Dakota", "ND"},
        {"Ohio", "OH"},
        {"Oklahoma", "OK"},
        {"Oregon", "OR"},
        {"Pennsylvania", "PA"},
        {"Puerto Rico", "PR"},
        {"Rhode Island", "RI"},
        {"South Carolina", "SC"},
        {"South Dakota", "SD"},
        {"Tennessee", "TN"},
        {"Texas", "TX"},
        {"Utah", "UT"},
        {"Vermont", "VT"},
        {"Virginia", "VA"},
        {"Virgin Islands", "VI"},
        {"Washington", "WA"},
        {"West Virginia", "WV"},
        {"Wisconsin", "WI"},
        {"Wyoming", "WY"}}

    ''' <summary>Whether a state value of a payroll row (a name or a postal code) is the state asked for.</summary>
    Friend Function IsSameState(ByVal strValue As String, ByVal strState As String) As Boolean
        If String.IsNullOrEmpty(strState) Then Return True
        If String.IsNullOrEmpty(strValue) Then Return False
        Dim strCode As String = Nothing
        If String.Equals(strValue, strState, StringComparison.OrdinalIgnoreCase) Then Return True
        If m_StateCodes.TryGetValue(strState, strCode) AndAlso String.Equals(strValue, strCode, StringComparison.OrdinalIgnoreCase) Then Return True
        If m_StateCodes.TryGetValue(strValue, strCode) AndAlso String.Equals(strCode, strState, StringComparison.OrdinalIgnoreCase) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' State income tax withheld (deduction 20) on each day of the three months starting at
    ''' datFirstDay: (month 0 to 2, day 1 to 31).
    ''' </summary>
    Friend Function GetStateWithholdingByDay(ByVal datFirstDay As Date, ByVal strState As String) As Decimal(,)
        Dim amounts(2, 31) As Decimal
        Try
            Dim datLastDay As Date = datFirstDay.AddMonths(3).AddDays(-1)
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim rows = (From d In db.PR_DeductionInformation
                            Where d.IdDescription = PR_DeductionDefault._StateWT And d.Main_CheckRegister.CheckType = CheckTypeEnum.Wages And
                                  Not d.Main_CheckRegister.CheckVoid.GetValueOrDefault And
                                  d.Main_CheckRegister.CheckDate >= datFirstDay And d.Main_CheckRegister.CheckDate <= datLastDay
                            Select d.Amount, d.StateCode, d.Main_CheckRegister.CheckDate).ToList
                For Each r In rows
                    If Not IsSameState(r.StateCode, strState) Then Continue For
                    Dim datCheck As Date = r.CheckDate.Value
                    Dim intMonth As Integer = (datCheck.Year - datFirstDay.Year) * 12 + datCheck.Month - datFirstDay.Month
                    amounts(intMonth, datCheck.Day) += Math.Abs(r.Amount.GetValueOrDefault)
                Next
            End Using
        Catch ex As Exception
        End Try
        Return amounts
    End Function

    ''' <summary>
    ''' Fills the day boxes of a state return's three months (box d = day d, box 0 = the month's total)
    ''' with the state tax withheld on each day of the quarter of g_Year and g_Quarter.
    ''' </summary>
    Friend Sub FillDailyTaxLiability(ByVal strState As String, ByVal ParamArray monthBoxes()() As TextBox)
        Dim datFirstDay As New Date(g_Year, (g_Quarter - 1) * 3 + 1, 1)
        Dim amounts As Decimal(,) = GetStateWithholdingByDay(datFirstDay, strState)
        For intMonth As Integer = 0 To Math.Min(2, monthBoxes.Length - 1)
            Dim total As Decimal = 0
            For intDay As Integer = 1 To Math.Min(31, monthBoxes(intMonth).Length - 1)
                monthBoxes(intMonth)(intDay).Text = If(amounts(intMonth, intDay) = 0, "", FormatNumber(amounts(intMonth, intDay), 2))
                total += amounts(intMonth, intDay)
            Next
            monthBoxes(intMonth)(0).Text = FormatNumber(total, 2)
        Next
    End Sub

    ''' <summary>
    ''' Lists in a grid the employees paid wages subject to the state's unemployment tax in the period,
    ''' one row each: 0 employee ID, 1 social security number, 2 last name, 3 first name, 4 middle
    ''' initial, 5 the period's subject wages, 6 the part above the state's taxable limit for the year
    ''' (decLimit, none when 0), 7 the taxable part. Returns the total subject wages.
    ''' </summary>
    Friend Function FillEmployeeSUIWages(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal datFirstDay As Date, ByVal datLastDay As Date,
                                         ByVal strState As String, ByVal decLimit As Decimal) As Decimal
        Dim total As Decimal = 0
        grid.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        grid.Rows.Count = grid.Rows.Fixed
        If grid.Cols.Count < 8 Then grid.Cols.Count = 8
        Try
            Dim security As New WELSANOR.MainSecurityManager
            Dim datYearStart As New Date(datFirstDay.Year, 1, 1)
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                db.LoadOptions = PayLineLoadOptions()
                Dim flags = PayTypeFlags(db)
                Dim lines = PayrollPayLines(db, datYearStart, datLastDay).ToList
                Dim byEmployee = From line In lines
                                 Where IsSameState(line.SUICode, strState) AndAlso IsSubject(flags, line, Function(x) x.SUI) AndAlso
                                       line.Main_CheckRegister.PR_EmployeeInfo IsNot Nothing AndAlso line.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                 Group line By empId = line.Main_CheckRegister.IdEmployee Into Group
                                 Let emp = Group.First.Main_CheckRegister.PR_EmployeeInfo
                                 Order By emp.LName, emp.FName
                For Each g In byEmployee
                    Dim before As Decimal = g.Group.Where(Function(l) l.Main_CheckRegister.CheckDate < datFirstDay).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    Dim wages As Decimal = g.Group.Where(Function(l) l.Main_CheckRegister.CheckDate >= datFirstDay).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    If wages = 0 Then Continue For
                    Dim taxable As Decimal = If(decLimit > 0, Math.Max(0D, Math.Min(wages, decLimit - before)), wages)
                    Dim r As Integer = grid.Rows.Count
                    grid.Rows.Add()
                    grid(r, 0) = g.emp.Id
                    grid(r, 1) = security.StringDecrypt(g.emp.SSN & "", g_MSGText)
                    grid(r, 2) = g.emp.LName
                    grid(r, 3) = g.emp.FName
                    grid(r, 4) = g.emp.MInitial
                    grid(r, 5) = FormatNumber(wages, 2)
                    grid(r, 6) = FormatNumber(wages - taxable, 2)
                    grid(r, 7) = FormatNumber(taxable, 2)
                    total += wages
                Next
            End Using
        Catch ex As Exception
        End Try
        Return total
    End Function

    ''' <summary>New Jersey's WR-30 wage report: the employees with their wages in the period (as FillEmployeeSUIWages lists them).</summary>
    Friend Sub RetrieveWR_30_Infomation(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal datFirstDay As Date, ByVal datLastDay As Date)
        FillEmployeeSUIWages(grid, datFirstDay, datLastDay, "NJ", GetStateSetupInfo(datFirstDay.Year, "New Jersey", 2))
    End Sub

End Module
