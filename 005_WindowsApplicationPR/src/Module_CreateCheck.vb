' Computes each tax withheld on one payroll check (federal, social security, Medicare, state,
' other state programs, state unemployment and local), and backs the check-entry screens with
' lookups and grid setup. Each tax function picks a state- or locality-specific helper or the
' shared Calculate routine, applies any employee override, and rounds the result to two decimals.
' Every tax function except CalculateOR_WCTax turns exceptions into a zero tax. Some results feed
' later ones: the state function takes a dblFWTAmount figure and the local function takes a NY
' state withholding amount, so callers must have those values first. The remaining members query
' the check register and state tax setup, and attach C1FlexGrid data maps that turn stored codes
' into display text.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Reflection
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports C1.C1Pdf
Imports System.Drawing.Color

Module Module_CreateCheck

    ''' <summary>
    ''' Returns federal withholding for one check based on intFWTFixedAmount. Mode 1 returns
    ''' decFWTValue as is, and mode 4 takes a percent of gross wages. Any other mode computes the
    ''' table withholding on dblSubjectFederalWages through Calculate, floors it at zero, and for
    ''' modes 2 and 3 adds an extra amount or percent. EmployeeID is not read.
    ''' </summary>
    Friend Function CalculateFederalWithholding_Check(ByVal strYear As String, _
                                                ByVal EmployeeID As Long, _
                                                ByVal strEmployeeSSN As String, _
                                                ByVal dblSubjectFederalWages As Decimal, _
                                                ByVal dblGrossWages As Decimal, _
                                                ByVal intFWTFixedAmount As Int32, _
                                                ByRef decFWTValue As Decimal, _
                                                ByVal intFWTType As Int32, _
                                                ByVal strPayPeriod As String, _
                                                ByVal intFilingStatus As Integer, _
                                                ByVal intFederalExempt As Integer, _
                                                ByVal blnFlagBoxW4Step2 As Boolean, _
                                                ByVal strEmployeeDOH As String) _
                                                As Decimal
        Try
            Dim blnNine As Boolean
            Dim strSSN As String
            Dim decFWT As Decimal
            decFWT = 0
            ' Mode 1 skips the tax tables entirely, so the stored value becomes the whole
            ' withholding and the zero floor of the regular path does not apply to it.
            If (intFWTFixedAmount = 1) Then  'take out 1 for fix amount
                decFWT = decFWTValue

            ElseIf (intFWTFixedAmount = 4) And (dblGrossWages > 0) Then 'percent from gross wages
                If (intFWTType = 1) Then ' percent = 1, amount = 0
                    decFWT = dblGrossWages * (decFWTValue / 100)
                End If

            Else
                'If (intFWTFixedAmount = 2) Then take regular withholding and add to extra amount
                'If intFWTFixedAmount = 3, take regular withholding and add a percent of the gross wages 
                blnNine = False
                strSSN = vbNullString
                ' Spaces are stripped so a formatted SSN still exposes its first digit; an empty
                ' result leaves blnNine False.
                strSSN = strEmployeeSSN.Replace(SPACE_STRING, "").Trim
                If Not (strSSN.Length <= 0) AndAlso Mid(strSSN, 1, 1) = 9 Then
                    blnNine = True
                End If

                ' The regular path uses subject wages rather than gross wages. The zeros and empty
                ' strings fill the state, additional-code and check-date slots of Calculate that
                ' federal withholding does not use.
                decFWT = Calculate(strYear, CalculatedTaxes._FederalWithholding, strPayPeriod, _
                                              intFilingStatus, dblSubjectFederalWages, _
                                              intFederalExempt, 0, "", 0, "", "", blnFlagBoxW4Step2, _
                                              blnNine, strEmployeeDOH)
                ' Clamping here, before the extras, keeps a negative table result from eating into
                ' a fixed add-on.
                If decFWT < 0 Then
                    decFWT = 0
                End If
                If intFWTFixedAmount = 2 Then ' add to existing tax
                    If (intFWTType = 0) Then ' amount = 0, percent = 1
                        ' Fixed extra on top of the regular amount: regular 100 with decFWTValue
                        ' 25 gives 125.
                        decFWT = decFWT + decFWTValue
                    ElseIf (intFWTType = 1) Then
                        ' Percent of the computed withholding itself: regular 100 with a value of
                        ' 10 gives 110, while a zero regular amount stays zero.
                        decFWT = decFWT + (decFWT * (decFWTValue / 100))
                    End If
                ElseIf (intFWTFixedAmount = 3) And (dblGrossWages > 0) Then 'percent from gross wages
                    'take regular withholding and add a percent of the gross wages 
                    decFWT = decFWT + (dblGrossWages * (decFWTValue / 100))
                End If
            End If
            ' FormatNumber rounds to two decimals and returns text, which is converted back to the
            ' Decimal return type.
            CalculateFederalWithholding_Check = FormatNumber(decFWT, 2)
        Catch ex As Exception
            ' An error comes back as zero tax, so a caller cannot tell a failure from a true zero.
            CalculateFederalWithholding_Check = 0
        End Try
    End Function

    ''' <summary>
    ''' Takes social security tax on the subject wages from Calculate, then hands it with the
    ''' employee and year to CheckFICALimit. Whatever decSSTax holds after that call is what gets
    ''' rounded. EmployeeID is used only for that limit check.
    ''' </summary>
    Friend Function CalculateSocialSecurity_Check(ByVal strYear As String, _
                            ByVal EmployeeID As Long, ByVal dblSubjectSSWages As Decimal) As Decimal
        Dim decSSTax As Decimal
        decSSTax = 0
        Try
            decSSTax = Calculate(strYear, CalculatedTaxes._SocialSecurity, "", 0, dblSubjectSSWages, 0, 0, "", 0, _
                                 "", "", False, False, "")
            CheckFICALimit(decSSTax, EmployeeID, strYear)
            CalculateSocialSecurity_Check = FormatNumber(decSSTax, 2)
        Catch ex As Exception
            CalculateSocialSecurity_Check = 0
        End Try
    End Function

    ''' <summary>
    ''' Adds two parts: regular Medicare from Calculate, plus an additional portion once the
    ''' employee's year-to-date Medicare subject wages pass a limit that depends on filing status.
    ''' The additional part is looked at only when the regular tax is positive.
    ''' </summary>
    Friend Function CalculateMedicare_Check(ByVal strYear As String, _
                                ByVal EmployeeID As Long, _
                                ByVal intFilingStatus As Integer, _
                                ByVal dblSubjectMedicareWages As Decimal) As Decimal
        'no Federal exempt
        Dim decTaxMedicare As Decimal
        Dim decMedicareSubjectYTDWages As Decimal = 0
        Dim decMedicareSubjectLimit As Decimal = 0
        Dim decHiMedicareRate As Decimal = 0
        Dim decHiMedicareTax As Decimal = 0
        decTaxMedicare = 0
        Try
            decTaxMedicare = Calculate(strYear, CalculatedTaxes._Medicare, "", 0, dblSubjectMedicareWages, 0, 0, "", 0, _
                                       "", "", False, False, "")
            If decTaxMedicare > 0 Then
                ' The additional Medicare tables code the filing status 4 to 7; the employee's is
                ' the index of its list (1 single, 2 married filing separately, 3 head of
                ' household, 0 married).
                Select Case intFilingStatus
                    Case 1, 2 : intFilingStatus = _FilingStatusTypes.single_or_married_filing_separately
                    Case 3 : intFilingStatus = _FilingStatusTypes.head_of_household
                    Case 0 : intFilingStatus = _FilingStatusTypes.married_filing_jointly
                End Select
                ' The year-to-date wages, the limit and the extra rate are all looked up with the
                ' remapped filing status. Statuses outside 0 to 3 are passed through unchanged.
                decMedicareSubjectYTDWages = GetMedicareSubjectWagesForEmployee(strYear, CStr(EmployeeID))
                decMedicareSubjectLimit = GetEmployeeHiMedicareWagesLimit(strYear, intFilingStatus)
                decHiMedicareRate = GetEmployeeHiMedicareRate(strYear, intFilingStatus)
                ' If year-to-date wages already exceed the limit, the whole check is taxed at the
                ' extra rate; otherwise only the part above the limit is. For example, YTD
                ' 195,000, limit 200,000, this check 10,000 and rate 0.9 give (205,000 − 200,000)
                ' × 0.9 / 100 = 45 added. With YTD exactly at the limit, the second branch taxes
                ' the whole check.
                If decMedicareSubjectYTDWages > decMedicareSubjectLimit Then
                    decTaxMedicare += (((dblSubjectMedicareWages) * decHiMedicareRate) / 100)
                ElseIf decMedicareSubjectYTDWages + dblSubjectMedicareWages > decMedicareSubjectLimit Then
                    decTaxMedicare += (((decMedicareSubjectYTDWages + dblSubjectMedicareWages - decMedicareSubjectLimit) * decHiMedicareRate) / 100)
                End If
            Else
                decTaxMedicare = 0
            End If
            CalculateMedicare_Check = FormatNumber(decTaxMedicare, 2)
        Catch ex As Exception
            CalculateMedicare_Check = 0
        End Try
    End Function

    ''' <summary>
    ''' Returns state withholding for one check, and 0 for states flagged by listStateNoIncome.
    ''' intSWTFixedAmount follows the federal modes: 1 is a fixed amount, 4 is a percent of gross,
    ''' and anything else runs a state-specific calculation followed by optional add-ons.
    ''' </summary>
    Friend Function CalculateStateWithholding_Check(ByVal strYear As String, _
                                       ByVal strStateCode As String, _
                                       ByVal EmployeeID As Long, _
                                       ByVal dblFWTAmount As Decimal, _
                                       ByVal dblSubjectStateWages As Decimal, _
                                       ByVal dblGrossWages As Decimal, _
                                       ByVal intSWTFixedAmount As Int32, _
                                       ByRef decSWTValue As Decimal, _
                                       ByVal intSWTType As Int32, _
                                       ByVal strPayPeriod As String, _
                                       ByVal intFilingStatus As Integer, _
                                       ByVal intFederalExempt As Integer, _
                                       ByVal intStateExempt As Integer, _
                                       ByVal strAddCode1 As String) As Decimal
        Dim decStateWithholdingTax As Decimal
        decStateWithholdingTax = 0
        Try
            Dim dblTemp As Decimal
            If Not listStateNoIncome(strStateCode) Then
                If intSWTFixedAmount = 1 Then  'take out 1 for fix amount  
                    decStateWithholdingTax = decSWTValue
                ElseIf (intSWTFixedAmount = 4) And (dblGrossWages > 0) Then 'percent from gross wages
                    If (intSWTType = 1) Then ' percent = 1, amount = 0
                        decStateWithholdingTax = dblGrossWages * (decSWTValue / 100)
                    End If

                Else
                    ' The ninth Calculate argument differs by group: 0 for the NY group, a capped
                    ' figure for MA, and dblFWTAmount for every state reaching Case Else.
                    Select Case strStateCode
                        Case "AZ"
                            decStateWithholdingTax = CalculateAZStateWithholding(strYear, dblSubjectStateWages, strAddCode1)
                        Case "PA"
                            decStateWithholdingTax = CalculatePAStateWithholding(strYear, dblSubjectStateWages)
                        Case "NY", "GA", "SC", _
                                "WV", "NM", "CO"
                            ' Concatenating an empty string turns a Nothing add code into ""
                            ' before it reaches Calculate.
                            decStateWithholdingTax = Calculate(strYear, CalculatedTaxes._StateWithholding, strPayPeriod, _
                                               intFilingStatus, dblSubjectStateWages, _
                                               intFederalExempt, intStateExempt, strStateCode, 0, _
                                               strAddCode1 + "", "", False, False, "")
                        Case "MA"
                            ' For MA, deduction codes 16 and 17 for the year are summed and
                            ' checked against g_dblMA_YTD_FICA_Limit to decide how much of
                            ' dblFWTAmount still counts. With a limit of 2,000: prior 1,800 and
                            ' current 300 give 200; prior 1,500 and current 300 give 300; prior
                            ' 2,100 gives 0.
                            dblTemp = RetrieveDeductionAmount(strYear, EmployeeID, 16, "") + RetrieveDeductionAmount(strYear, EmployeeID, 17, "")
                            If dblTemp > g_dblMA_YTD_FICA_Limit Then
                                dblTemp = 0
                            ElseIf (dblFWTAmount + dblTemp) <= g_dblMA_YTD_FICA_Limit Then
                                dblTemp = dblFWTAmount
                            Else
                                dblTemp = g_dblMA_YTD_FICA_Limit - dblTemp
                            End If
                            decStateWithholdingTax = Calculate(strYear, CalculatedTaxes._StateWithholding, strPayPeriod, _
                                               intFilingStatus, dblSubjectStateWages, _
                                               intFederalExempt, intStateExempt, strStateCode, dblTemp, "", "", _
                                               False, False, "")
                        Case "DC"
                            ' DC gets no regular withholding here, but modes 2 and 3 below can
                            ' still add to it.
                            decStateWithholdingTax = 0
                        Case Else
                            decStateWithholdingTax = Calculate(strYear, CalculatedTaxes._StateWithholding, strPayPeriod, _
                                               intFilingStatus, dblSubjectStateWages, _
                                               intFederalExempt, intStateExempt, strStateCode, dblFWTAmount, _
                                               "", "", False, False, "")
                    End Select
                End If
                ' This floor runs after every branch, including modes 1 and 4, so a negative
                ' stored fixed value becomes 0.
                If decStateWithholdingTax < 0 Then
                    decStateWithholdingTax = 0
                End If
                ' Same add-ons as the federal version: mode 2 adds a fixed amount (type 0) or a
                ' percent of the computed state tax (type 1).
                If intSWTFixedAmount = 2 Then ' add to existing tax
                    If (intSWTType = 0) Then ' amount = 0, percent = 1
                        decStateWithholdingTax = decStateWithholdingTax + decSWTValue
                    ElseIf (intSWTType = 1) Then
                        decStateWithholdingTax = decStateWithholdingTax + (decStateWithholdingTax * (decSWTValue / 100))
                    End If
                ElseIf (intSWTFixedAmount = 3) And (dblGrossWages > 0) Then 'percent from gross wages
                    'take regular withholding and add a percent of the gross wages 
                    If (intSWTType = 1) Then ' percent = 1, amount = 0
                        ' Unlike the federal function, mode 3 here also requires intSWTType 1
                        ' before adding the percent of gross.
                        decStateWithholdingTax = decStateWithholdingTax + (dblGrossWages * (decSWTValue / 100))
                    End If
                End If
            End If
            CalculateStateWithholding_Check = FormatNumber(decStateWithholdingTax, 2)

        Catch ex As Exception
            CalculateStateWithholding_Check = 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the other state-level employee tax for strStateOtherCode, dispatched per state;
    ''' states not listed return 0. AK (in the earlier years the code checks), CA, WA and NJ then
    ''' pass a positive result to CheckStateOtherLimit with the employee and year.
    ''' </summary>
    Friend Function CalculateStateOtherTax_Check(ByVal strYear As String, _
                                ByVal strStateOtherCode As String, _
                                ByVal EmployeeID As Long, _
                                ByVal strCheckDate As String, _
                                ByVal dblSubjectSDIWages As Decimal, _
                                ByVal strPayPeriod As String, _
                                ByVal intFilingStatus As Integer, _
                                ByVal intFederalExempt As Integer, _
                                ByVal intStateExempt As Integer, _
                                ByVal strAddCode1 As String, _
                                ByVal strNumberOfWeeks As String, _
                                ByVal intEmployeeType As Integer, _
                                Optional ByVal blnFlagNJ_FLI As Boolean = True) As Decimal
        Dim decStateOtherTax As Decimal
        decStateOtherTax = 0
        Try

            Select Case strStateOtherCode
                Case "AK"
                    decStateOtherTax = CalculateStateOtherTax(strYear, strStateOtherCode, _
                                                        dblSubjectSDIWages, True)
                    ' AK years after the cutoff in the code skip the limit check entirely; earlier
                    ' years apply it the same way CA and WA do.
                    If Val(strYear) > 2023 Then
                        'no limit, no State Tax SUI
                    Else
                        If decStateOtherTax > 0 Then
                            CheckStateOtherLimit(decStateOtherTax, EmployeeID, strYear, strStateOtherCode, True, True)
                        End If
                    End If
                Case "CA", "WA"
                    decStateOtherTax = CalculateStateOtherTax(strYear, strStateOtherCode, _
                                                        dblSubjectSDIWages, True)
                    If decStateOtherTax > 0 Then
                        CheckStateOtherLimit(decStateOtherTax, EmployeeID, strYear, strStateOtherCode, True, True)
                    End If
                Case "MN"
                    decStateOtherTax = CalculateStateOtherTax(strYear, strStateOtherCode, _
                                                        dblSubjectSDIWages, True)
                Case "NJ"
                    ' NJ passes blnFlagNJ_FLI to both the calculation and the last argument of the
                    ' limit check. It passes False as the fifth limit argument, where CA, WA and
                    ' AK pass True.
                    decStateOtherTax = CalculateStateOtherTax(strYear, strStateOtherCode, _
                                                        dblSubjectSDIWages, blnFlagNJ_FLI)
                    If decStateOtherTax > 0 Then
                        CheckStateOtherLimit(decStateOtherTax, EmployeeID, strYear, strStateOtherCode, False, blnFlagNJ_FLI)
                    End If
                Case "NC"
                    ' NC charges nothing for employees whose type is 1.
                    If intEmployeeType <> 1 Then
                        decStateOtherTax = CalculateStateOtherTax(strYear, strStateOtherCode, dblSubjectSDIWages, True)
                    End If
                Case "NY"
                    decStateOtherTax = CalculateNYStateOtherTax(strYear, strStateOtherCode, dblSubjectSDIWages, strNumberOfWeeks)
                Case "NM"
                    ' NM works from the employee and the check date rather than subject wages. A
                    ' check date that CDate cannot parse throws, and the function returns 0.
                    decStateOtherTax = CalculateNMStateOtherTax(strYear, strStateOtherCode, EmployeeID, _
                                                            CDate(strCheckDate))
                Case "OR"
                    decStateOtherTax = CalculateStateOtherTax(strYear, strStateOtherCode, _
                                                        dblSubjectSDIWages, True)
                Case "RI"
                    ' RI goes through the general Calculate with the additional code and check
                    ' date. Only a Nothing code is skipped; an empty string still calculates.
                    If Not IsNothing(strAddCode1) Then
                        decStateOtherTax = Calculate(strYear, CalculatedTaxes._StateOther, strPayPeriod, _
                                                       intFilingStatus, dblSubjectSDIWages, _
                                                       intFederalExempt, intStateExempt, strStateOtherCode, 0, _
                                                       strAddCode1, strCheckDate, False, False, "")
                    End If
                Case Else
            End Select
            CalculateStateOtherTax_Check = FormatNumber(decStateOtherTax, 2)
        Catch ex As Exception
            CalculateStateOtherTax_Check = 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the employee unemployment-related tax for one state and check; states not listed
    ''' return 0. Only WA and OR send a positive result on to CheckSUILimit.
    ''' </summary>
    Friend Function CalculateStateUnemploymentTax_Check(ByVal strYear As String, _
                            ByVal strStateUnemployment As String, _
                            ByVal EmployeeID As Long, _
                            ByVal dblSubjectSUIWages As Decimal, _
                            ByVal dblHours As Decimal, _
                            ByVal strRiskClass As String) As Decimal
        Dim decUnemploymentTax As Decimal
        Dim decStateSUIRate As Decimal
        decUnemploymentTax = 0
        Try
            Select Case strStateUnemployment
                Case "WA"
                    decUnemploymentTax = CalculateStateUnemploymentTax(strYear, strStateUnemployment, _
                                                        dblSubjectSUIWages)
                    If decUnemploymentTax > 0 Then
                        CheckSUILimit(decUnemploymentTax, EmployeeID, strYear, strStateUnemployment)
                    End If
                ' OR reads a percent rate from GetStateSetupInfo instead of running a tax
                ' calculation: wages 1,000 at a rate of 0.1 give 1.00. A non-numeric year throws
                ' in CInt and returns 0.
                Case "OR"
                    'using a SUI rate instead of the tax for the amount
                    decStateSUIRate = GetStateSetupInfo(CInt(strYear), strStateUnemployment, 2)
                    decUnemploymentTax = dblSubjectSUIWages * (decStateSUIRate / 100)
                    If decUnemploymentTax > 0 Then
                        CheckSUILimit(decUnemploymentTax, EmployeeID, strYear, strStateUnemployment)
                    End If
                Case "AK"
                    decUnemploymentTax = CalculateStateUnemploymentTax(strYear, strStateUnemployment, _
                                                    dblSubjectSUIWages)
                Case "WY"
                    ' WY yields 0 when no risk class is given or when hours are zero or negative.
                    ' Otherwise hours and risk class are handed to
                    ' CalculateWashigtonEmployeeIndustrialInsurance.
                    If IsNothing(strRiskClass) Then
                    ElseIf dblHours > 0 Then
                        decUnemploymentTax = CalculateWashigtonEmployeeIndustrialInsurance(strYear, dblHours, strRiskClass)
                    End If
                Case Else
            End Select
            CalculateStateUnemploymentTax_Check = FormatNumber(decUnemploymentTax, 2)
        Catch ex As Exception
            CalculateStateUnemploymentTax_Check = 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the local tax for one locality on a check, chosen first by state and then by
    ''' LocalName. States not matched use CalculateLocalityTax on the subject wages.
    ''' dblNYStateWHTaxAmount is read only for NEW ROCHELLE, and strCheckDate only for CO and the
    ''' Eugene schedules.
    ''' </summary>
    Friend Function CalculateLocalTax_Check(ByVal strYear As String, _
                                ByVal strStateCode As String, _
                                ByVal EmployeeID As Long, _
                                ByVal strCheckDate As String, _
                                ByVal dblSubjectLocalWages As Decimal, _
                                ByVal dblNYStateWHTaxAmount As Decimal, _
                                ByVal LocalID As Long, _
                                ByVal LocalName As String, _
                                ByVal strPayPeriod As String, _
                                ByVal intFilingStatus As Integer, _
                                ByVal intFederalExempt As Integer, _
                                ByVal intStateExempt As Integer, _
                                ByVal intPayPeriodIndex As Integer) As Decimal
        Dim decCalculatedTax As Decimal
        decCalculatedTax = 0
        Try
            Select Case strStateCode
                Case "CO"
                    ' Wages are converted to Single for the CO county routine, which also receives
                    ' the check date, employee and locality.
                    decCalculatedTax = CO_CalculateCountyTax(strCheckDate, EmployeeID, CSng(dblSubjectLocalWages), LocalID, LocalName)
                Case "PA"
                    ' Philadelphia is computed by PA_Calculate_LST_LocalityTax from the pay-period
                    ' index and locality rather than from wages. All other PA localities use the
                    ' general locality rates.
                    If LocalName = "Philadelphia" Then
                        decCalculatedTax = PA_Calculate_LST_LocalityTax(strYear, EmployeeID, intPayPeriodIndex, LocalID)
                    Else
                        decCalculatedTax = CalculateLocalityTax(strYear, strStateCode, LocalID, dblSubjectLocalWages)
                    End If
                Case "NY"
                    Select Case LocalName
                        Case "NYC"
                            ' NYC, ONDONDAG COUNTY and YONKERS all go through Calculate, with
                            ' LocalName passed in the additional-code slot.
                            decCalculatedTax = Calculate(strYear, CalculatedTaxes._LocalTax, strPayPeriod, _
                              intFilingStatus, dblSubjectLocalWages, _
                              intFederalExempt, intStateExempt, strStateCode, 0, _
                              LocalName, "", False, False, "")
                        Case "ONDONDAG COUNTY"
                            decCalculatedTax = Calculate(strYear, CalculatedTaxes._LocalTax, strPayPeriod, _
                              intFilingStatus, dblSubjectLocalWages, _
                              intFederalExempt, intStateExempt, strStateCode, 0, _
                              LocalName, "", False, False, "")
                        Case "YONKERS"
                            decCalculatedTax = Calculate(strYear, CalculatedTaxes._LocalTax, strPayPeriod, _
                              intFilingStatus, dblSubjectLocalWages, _
                              intFederalExempt, intStateExempt, strStateCode, 0, _
                              LocalName, "", False, False, "")
                        Case "NEW ROCHELLE"
                            ' NEW ROCHELLE applies its locality rate to the NY state withholding
                            ' amount instead of wages. Any other NY name leaves the tax at 0.
                            decCalculatedTax = CalculateLocalityTax(strYear, strStateCode, LocalID, dblNYStateWHTaxAmount)
                    End Select
                Case "OR"
                    Select Case LocalName
                        ' These OR localities produce no employee tax in this function.
                        Case "TRIMET", "LANE", "CANBY SCHOOL DISTRICT"
                        Case "CITY OF EUGENE"
                            ' The nested comparisons walk the check date back through yearly
                            ' cutoffs and call the Eugene schedule for the period that contains
                            ' it. Dates on or after the last cutoff use the newest schedule, and
                            ' dates before the earliest cutoff use the oldest. An unparsable date
                            ' throws and returns 0.
                            If CDate(strCheckDate) < #7/1/2026# Then
                                If CDate(strCheckDate) < #7/1/2025# Then
                                    If CDate(strCheckDate) < #7/1/2024# Then
                                        If CDate(strCheckDate) < #7/1/2023# Then
                                            If CDate(strCheckDate) < #7/1/2022# Then
                                                decCalculatedTax = Calculate_OR_CityOfEugeneTax_2021_2022(strPayPeriod, dblSubjectLocalWages)
                                            Else
                                                decCalculatedTax = Calculate_OR_CityOfEugeneTax_2022_2023(strPayPeriod, dblSubjectLocalWages)
                                            End If
                                        Else
                                            decCalculatedTax = Calculate_OR_CityOfEugeneTax_2023_2024(strPayPeriod, dblSubjectLocalWages)
                                        End If
                                    Else
                                        decCalculatedTax = Calculate_OR_CityOfEugeneTax_2024_2025(strPayPeriod, dblSubjectLocalWages)
                                    End If
                                Else
                                    decCalculatedTax = Calculate_OR_CityOfEugeneTax_2025_2026(strPayPeriod, dblSubjectLocalWages)
                                End If
                            Else
                                decCalculatedTax = Calculate_OR_CityOfEugeneTax_2026_2027(strPayPeriod, dblSubjectLocalWages)

                            End If
                        Case Else
                            decCalculatedTax = CalculateLocalityTax(strYear, strStateCode, LocalID, dblSubjectLocalWages)
                    End Select
                Case Else
                    decCalculatedTax = CalculateLocalityTax(strYear, strStateCode, LocalID, dblSubjectLocalWages)
            End Select
            CalculateLocalTax_Check = FormatNumber(decCalculatedTax, 2)
        Catch ex As Exception
            CalculateLocalTax_Check = 0
        End Try
    End Function

    ''' <summary>
    ''' True when the check register already holds a record for this employee with this check date.
    ''' The employee ID string is converted with CDbl, and dates are compared as whole DateTime
    ''' values, so a different time of day does not match. Any failure returns False, the same as
    ''' finding no check.
    ''' </summary>
    Friend Function EmployeeHasCheckForThisDate(ByVal datCheckDate As Date, _
                                                ByVal strEmployeeID As String) As Boolean
        Try
            Dim dbUpdate As MyDatabaseContext
            Dim blnFlag As Boolean
            Dim employeeRecord As Main_CheckRegister

            blnFlag = False
            dbUpdate = New MyDatabaseContext(g_strConnectionString)
            ' With object tracking off, the context only reads, and fetched records cannot be
            ' submitted back through it.
            dbUpdate.ObjectTrackingEnabled = False

            employeeRecord = (From Records In dbUpdate.Main_CheckRegister _
                     Where Records.IdEmployee = CDbl(strEmployeeID) And
                    Convert.ToDateTime(Records.CheckDate) = datCheckDate).FirstOrDefault

            If Not (employeeRecord Is Nothing) Then
                blnFlag = True
            End If
            Return blnFlag

        Catch ex As Exception
            EmployeeHasCheckForThisDate = False
        End Try
    End Function

    ''' <summary>
    ''' A check number counts as a duplicate only within the same checking account; the same number
    ''' on another account returns False. Errors also return False.
    ''' </summary>
    Friend Function CheckForDuplicateCheckNumber(ByVal lngAccountID As Long, _
                                          ByVal strCheckNumber As String) As Boolean
        Dim dbUpdate As MyDatabaseContext
        Dim blnFlag As Boolean
        Dim employeeRecord As Main_CheckRegister
        Try

            blnFlag = False
            dbUpdate = New MyDatabaseContext(g_strConnectionString)
            dbUpdate.ObjectTrackingEnabled = False

            employeeRecord = (From Records In dbUpdate.Main_CheckRegister
                      Where Records.IdCheckingAccount = lngAccountID And
                           Records.CheckNumber = strCheckNumber).FirstOrDefault
            If Not (employeeRecord Is Nothing) Then
                blnFlag = True
            End If

            Return blnFlag

        Catch ex As Exception
            CheckForDuplicateCheckNumber = False
        End Try
    End Function

    ''' <summary>
    ''' True when PR_StateTaxes has a row for this state and year. A year that CDbl cannot convert
    ''' throws inside the Try and comes back as False.
    ''' </summary>
    Friend Function CheckRatesAndLimitSetup(ByVal strYear As String, _
                                            ByVal strState As String) As Boolean
        Dim dbUpdate As MyDatabaseContext
        Dim blnFlag As Boolean
        Dim employeeRecord As PR_StateTaxes

        Try
            blnFlag = False
            dbUpdate = New MyDatabaseContext(g_strConnectionString)
            dbUpdate.ObjectTrackingEnabled = False

            employeeRecord = (From Records In dbUpdate.PR_StateTaxes
                      Where Records.State = strState And _
                           Records.Year = CDbl(strYear)).FirstOrDefault
            If Not (employeeRecord Is Nothing) Then
                blnFlag = True
            End If
            Return blnFlag
        Catch ex As Exception
            CheckRatesAndLimitSetup = False
        End Try
    End Function

    ''' <summary>
    ''' Prepares a check-entry grid. Column 0 maps pay-type codes to descriptions, and holiday and
    ''' ATF grids share one state drop-down across columns 10 to 12. A department map goes on column
    ''' 11 for ATF or column 9 for every other type, and rows select as a list box.
    ''' </summary>
    Friend Sub CheckPayTypeTableSetup(ByVal CheckType As PR_TypeEntries, _
                                      ByRef fg As C1FlexGrid)
        Dim dictPayType As C1.Win.C1FlexGrid.MultiColumnDictionary
        Dim cboDepartment As C1.Win.C1FlexGrid.MultiColumnDictionary
        Dim strPayTypeDescription As String
        Dim strFilterText As String = String.Empty
        Dim cboStateList As ComboBox
        strPayTypeDescription = ""
        dictPayType = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetPayTypeList(dictPayType)
        fg.Cols(0).DataMap = dictPayType
        cboStateList = New ComboBox
        GetStateList(cboStateList)
        cboStateList.DropDownStyle = ComboBoxStyle.DropDownList
        Select Case CheckType
            Case PR_TypeEntries._Holiday
                ' One ComboBox instance serves as the editor for all three columns.
                fg.Cols(10).Editor = cboStateList
                fg.Cols(11).Editor = cboStateList
                fg.Cols(12).Editor = cboStateList
            Case PR_TypeEntries._TL
            Case PR_TypeEntries._ATF
                fg.Cols(10).Editor = cboStateList
                fg.Cols(11).Editor = cboStateList
                fg.Cols(12).Editor = cboStateList
        End Select
        cboDepartment = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetDepartmentComboList(cboDepartment)
        ' For ATF, column 11 ends up with both the state editor and the department map.
        If CheckType = PR_TypeEntries._ATF Then
            fg.Cols(11).DataMap = cboDepartment
        Else
            fg.Cols(9).DataMap = cboDepartment
        End If
        fg.SelectionMode = SelectionModeEnum.ListBox
    End Sub

    ''' <summary>
    ''' Multiplies hours by the OR rate from GetStateSetupInfo: 40 hours at 0.02 gives 0.80. There
    ''' is no Try block, so a non-numeric year or a failed lookup reaches the caller.
    ''' </summary>
    Friend Function CalculateOR_WCTax(ByVal strYear As String, _
                                      ByVal dblHours As Decimal) As Decimal
        Dim dblWCRate As Decimal
        Dim decWC As Decimal
        decWC = 0
        dblWCRate = 0
        dblWCRate = GetStateSetupInfo(CInt(strYear), "OR", 4)
        decWC = dblHours * dblWCRate
        CalculateOR_WCTax = FormatNumber(decWC, 2)
    End Function

    ''' <summary>
    ''' Attaches the miscellaneous deduction descriptions from GetMiscDeductionList as the data map
    ''' of column 0.
    ''' </summary>
    Friend Sub CheckMiscDeductionTableSetup(ByRef fg As C1FlexGrid, Optional blnFlagFullInfo As Boolean = True)
        Dim dictDescriptions As C1.Win.C1FlexGrid.MultiColumnDictionary

        dictDescriptions = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetMiscDeductionList(dictDescriptions)
        fg.Cols(0).DataMap = dictDescriptions
    End Sub

    ''' <summary>
    ''' Column 0 shows standard deductions through the filtered, numbered list built by
    ''' GetStdDeductionDescriptionsList below.
    ''' </summary>
    Friend Sub CheckStdDeductionTableSetup(ByRef fg As C1FlexGrid)
        Dim dictDescriptions As C1.Win.C1FlexGrid.MultiColumnDictionary
        dictDescriptions = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetStdDeductionDescriptionsList(dictDescriptions)
        fg.Cols(0).DataMap = dictDescriptions
    End Sub

    ''' <summary>
    ''' Column 0 maps pre-tax codes to the entries filled by GetPreTaxTypeList.
    ''' </summary>
    Friend Sub CheckPreTaxTableSetup(ByRef fg As C1FlexGrid)
        Dim dictPayType As C1.Win.C1FlexGrid.MultiColumnDictionary
        dictPayType = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetPreTaxTypeList(dictPayType)
        fg.Cols(0).DataMap = dictPayType
    End Sub

    ''' <summary>
    ''' One dictionary backs columns 0 and 5, the same two columns CheckGetIndexForDescription scans
    ''' for an empty row.
    ''' </summary>
    Friend Sub CheckInformationTableSetup(ByRef fg As C1FlexGrid)
        'panel for Schedule/Pay type description
        Dim dictDescriptions As C1.Win.C1FlexGrid.MultiColumnDictionary

        dictDescriptions = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetAllDescriptionsList(dictDescriptions)
        fg.Cols(0).DataMap = dictDescriptions
        fg.Cols(5).DataMap = dictDescriptions
    End Sub

    ''' <summary>
    ''' Columns 1 and 2 get separate maps, filled by GetEmployeeListID and GetEmployeeListFromDB,
    ''' both called with True.
    ''' </summary>
    Friend Sub GetEmployeeInformation(ByRef fg As C1FlexGrid)
        Dim dictEmployees As C1.Win.C1FlexGrid.MultiColumnDictionary
        Dim dictEmployeesID As C1.Win.C1FlexGrid.MultiColumnDictionary

        dictEmployees = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetEmployeeListID(dictEmployees, True)
        fg.Cols(1).DataMap = dictEmployees

        dictEmployeesID = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetEmployeeListFromDB(dictEmployeesID, True)
        fg.Cols(2).DataMap = dictEmployeesID
    End Sub

    ''' <summary>
    ''' Fills map with descriptions of code 2 in Id order, keyed by the Id as text. map is
    ''' late-bound and only needs an Add(key, value) method, which MultiColumnDictionary provides.
    ''' </summary>
    Friend Sub GetStdDeductionDescriptionsList(ByRef map As Object)
        Dim dbEmployees As MyDatabaseContext
        dbEmployees = New MyDatabaseContext(g_strConnectionString)
        dbEmployees.ObjectTrackingEnabled = False
        Dim descriptionsList = _
        From info In dbEmployees.PR_Descriptions _
        Where info.CodeID = 2 _
        Order By info.Id _
        Select New si(Of Int64, String)(info.Id, info.Description)
        Dim intIndex As Integer
        If Not (descriptionsList Is Nothing) Then
            intIndex = 1
            For Each descriptionInfo As si(Of Long, String) In descriptionsList
                If descriptionInfo.Id = 18 Or _
                    descriptionInfo.Id = 19 Or _
                    descriptionInfo.Id = 24 Or _
                    descriptionInfo.Id = 25 Then
                    'no student loan repayment, no medicare exempt tax
                Else

                    'add earnings descriptions here
                    map.Add(descriptionInfo.Id.ToString, intIndex.ToString & LEFTTRIM_3_STRING & descriptionInfo.Description.ToString)
                    ' The display text is the running number, LEFTTRIM_3_STRING, then the
                    ' description. The number counts only added entries, so skipped Ids leave no
                    ' gap: Ids 17, 18 and 20 are shown as 1 and 2.
                    intIndex = intIndex + 1
                End If
            Next descriptionInfo
        End If
    End Sub

    ''' <summary>
    ''' Returns the first non-fixed row whose column 0 (or column 5 when blnFlag is False) is
    ''' Nothing. If every row is filled it returns Rows.Count, the index a new row would take. For
    ''' example, with one fixed row, four rows, rows 1 and 2 filled and row 3 empty, the result is
    ''' 3; with all filled it is 4.
    ''' </summary>
    Friend Function CheckGetIndexForDescription(ByVal fg As C1FlexGrid, _
                                       Optional ByVal blnFlag As Boolean = True) As Integer
        Dim intRowStart As Integer
        Dim intIndex As Integer
        intIndex = fg.Rows.Count
        For intRowStart = (fg.Rows.Fixed) To fg.Rows.Count - 1
            If (blnFlag) Then
                If fg(intRowStart, 0) Is Nothing Then
                    intIndex = intRowStart
                    Exit For
                End If
            ElseIf fg(intRowStart, 5) Is Nothing Then
                intIndex = intRowStart
                Exit For
            End If
        Next
        Return intIndex
    End Function

End Module
