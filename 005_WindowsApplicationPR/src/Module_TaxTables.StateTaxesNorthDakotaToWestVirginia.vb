' Turns one pay period's wages into a withholding amount for a given pay period, using rate and
' allowance tables held in an XmlDocument. Most prefixed routines call
' GetNumberOfPayPeriodsPerYear and scale the wage up to a yearly figure. They choose a table name
' from the filing status code and take off allowances read through GetExemptionAllowance or
' GetStandardDeduction. They then pass the result to GetTaxRate and divide by the period count
' before rounding with FormatNumber. Callers must supply the loaded document together with its
' XmlNamespaceManager, because every table lookup reads through both.
Imports System.Xml

Partial Module Module_TaxTables

    ''' <summary>
    ''' Has two paths, chosen by comparing strEmployeeDOH with a date from the lookup. When
    ''' blnIsTwentyNineOrOlder is set, two tables are possible and exemptions are taken off.
    ''' Otherwise three tables are possible and no exemption is taken off. Both paths round to whole
    ''' units.
    ''' </summary>
    Private Function ND_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal, ByVal strEmployeeDOH As String) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim blnIsTwentyNineOrOlder As Boolean = False
        Dim dblTaxabledWages As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer

        ' An empty hire date leaves the flag False, so the second path runs. A non-empty string
        ' that Date.Parse cannot read throws here.
        If strEmployeeDOH.Length > 0 Then
            ' IIf evaluates both operands, so the lookup date is parsed whatever the comparison
            ' gives. The flag is True only when the parsed date is strictly earlier.
            blnIsTwentyNineOrOlder = IIf(Date.Parse(strEmployeeDOH) < CDate(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248420)), True, False)
        End If

        ' The count set here is used both to scale the wage up and to divide the yearly amount
        ' back down. A count of zero would make the later Decimal division throw.
        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        If blnIsTwentyNineOrOlder Then
            ' intFilingStatus is a string, so the cases match the text "0" and "3". Any other
            ' text, including an empty string, goes to the Else table.
            Select Case intFilingStatus
                Case CStr(0), CStr(3)
                    strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248444)   'Single
                Case Else
                    strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248460)   'Married/Head of Household
            End Select

            ' Annualises the period wage, e.g. 1500 per period with a count of 26 gives 39000.
            dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear

            ' Each exemption takes off the same allowance. With an allowance of 4000 and 2
            ' exemptions, 39000 becomes 31000. Zero or negative counts skip the subtraction.
            If intStateExempt > 0 Then
                dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248478)) * intStateExempt)   'Employee Exemption Allowance
            End If

            ' GetTaxRate returns a yearly amount here, despite the variable name, which the next
            ' line turns back into a per-period figure.
            dblTaxabledWages = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248494), strTable, dblProjectedAnnualWage, False)
            ' FormatNumber returns a string with 0 decimals, which is converted back to Decimal
            ' for the return value. For example, 2340 / 26 = 90.
            ND_CalculateStateTax = FormatNumber(dblTaxabledWages / intNumberOfPayPeriodsPerYear, 0)
        Else
            ' This path keeps "0" and "3" apart, unlike the first path, so each of the three codes
            ' gets its own table.
            Select Case intFilingStatus
                Case CStr(0)
                    strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248514)   'Single
                Case CStr(3)
                    strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248530)
                Case Else
                    strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248568)
            End Select

            ' No exemption step on this path, so intStateExempt has no effect when the hire-date
            ' flag is False.
            dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear
            dblTaxabledWages = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248586), strTable, dblProjectedAnnualWage, False)
            ND_CalculateStateTax = FormatNumber(dblTaxabledWages / intNumberOfPayPeriodsPerYear, 0)
        End If
    End Function

    ''' <summary>
    ''' Follows the common path with a two-way table choice and exemptions taken off before the rate
    ''' lookup. It rounds to 2 decimals rather than to whole units.
    ''' </summary>
    Private Function NM_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' "0" and "3" share the first table, and every other code uses the second.
        Select Case intFilingStatus
            Case CStr(0), CStr(3)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248606)   'Single
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248622)  'Married/Head of Household
        End Select

        ' Scaling up first lets the yearly exemption allowance and yearly brackets apply to a
        ' single period's pay.
        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear

        ' The allowance comes from the same lookup key whatever the filing status.
        If intStateExempt > 0 Then
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248640)) * intStateExempt)
        End If

        dblTaxabledWages = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248656), strTable, dblProjectedAnnualWage, False)
        ' Rounds to 2 decimals, e.g. 1234 / 12 = 102.83.
        NM_CalculateStateTax = FormatNumber(dblTaxabledWages / intNumberOfPayPeriodsPerYear, 2)
    End Function

    ''' <summary>
    ''' Unlike NM_CalculateStateTax, it does not annualise the wage. The raw period wage and
    ''' strPayPeriod go straight to GetTaxRate with the final flag set True. The result is only
    ''' rounded, not divided, and intStateExempt is not read at all.
    ''' </summary>
    Private Function NM_NewCalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Three-way split: "0", "3", and all remaining codes each map to their own table.
        Select Case intFilingStatus
            Case CStr(0)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248676)   'Single
            Case CStr(3)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248692)
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248730)   'Married Filing Seperately
        End Select

        ' strPayPeriod replaces the fixed lookup string used elsewhere, so the period itself
        ' selects the rows that GetTaxRate reads.
        dblTaxabledWages = GetTaxRate(xml_doc, nsm, 2, strPayPeriod, strTable, dblWages, True)
        ' The amount from GetTaxRate is already per period, so it is only rounded to 2 decimals.
        NM_NewCalculateStateTax = FormatNumber(dblTaxabledWages, 2)
    End Function


    ''' <summary>
    ''' Differs from the common path in order: the exemption allowance is taken off the yearly tax
    ''' from GetTaxRate, not off the yearly wage.
    ''' </summary>
    Private Function WI_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' "0" and "3" share the first table, and all other codes use the second.
        Select Case intFilingStatus
            Case CStr(0), CStr(3)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248748)   'Single
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248764)  'Married/Head of Household
        End Select

        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear
        ' Tax is computed on the full annualised wage, with no allowance taken off first.
        dblTaxabledWages = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248782), strTable, dblProjectedAnnualWage, False)

        ' Each exemption lowers the yearly tax itself by one allowance, e.g. a tax of 3000 with an
        ' allowance of 100 and 2 exemptions becomes 2800.
        If intStateExempt > 0 Then
            dblTaxabledWages = dblTaxabledWages - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248802)) * intStateExempt)   'Employee Exemption Allowance
        End If

        ' The adjusted yearly tax is spread back over the periods and rounded to 2 decimals.
        WI_CalculateStateTax = FormatNumber(dblTaxabledWages / intNumberOfPayPeriodsPerYear, 2)
    End Function

    ''' <summary>
    ''' Uses one table for every filing status, so intFilingStatus is ignored. Exemptions are taken
    ''' off only when a separate limit read from that table is above the yearly wage.
    ''' </summary>
    Private Function RI_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim dblExemtionAllowance As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' The same table name drives the limit lookup, the allowance lookup and the rate lookup
        ' below.
        strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248818)    'State Tax Table
        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear
        ' Reads a value with the selector 3 from the same table. It is used only as the threshold
        ' in the test below.
        dblExemtionAllowance = GetExemptionAllowance(xml_doc, nsm, 3, strTable)

        If intStateExempt > 0 Then
            ' The subtraction happens only when this value is strictly greater than the yearly
            ' wage. For example, with a value of 200000, a wage of 150000 gets the exemptions and
            ' a wage of 250000 does not.
            If dblExemtionAllowance > dblProjectedAnnualWage Then
                dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, strTable) * intStateExempt)
            End If
        End If

        ' The tax result reuses dblProjectedAnnualWage, so from here on that variable holds a
        ' yearly tax, not a wage.
        dblProjectedAnnualWage = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248834), strTable, dblProjectedAnnualWage, False)
        ' Divides the yearly tax by the period count and rounds to 2 decimals.
        RI_CalculateStateTax = FormatNumber(dblProjectedAnnualWage / intNumberOfPayPeriodsPerYear, 2)
    End Function

    ''' <summary>
    ''' Follows the common path: a two-way table choice, exemptions off the yearly wage, then the
    ''' rate lookup, rounded to 2 decimals.
    ''' </summary>
    Private Function VT_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' "0" and "3" share the first table, and every other code uses the second.
        Select Case intFilingStatus
            Case CStr(0), CStr(3)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248854)   'Single
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248870)  'Married/Head of Household
        End Select

        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear

        ' The exemption allowance is looked up by a fixed key, so it does not vary with the filing
        ' status.
        If intStateExempt > 0 Then
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248888)) * intStateExempt)
        End If

        dblTaxabledWages = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248904), strTable, dblProjectedAnnualWage, False)
        ' Converts the yearly tax back to one period, rounded to 2 decimals.
        VT_CalculateStateTax = FormatNumber(dblTaxabledWages / intNumberOfPayPeriodsPerYear, 2)
    End Function

    ''' <summary>
    ''' Has one table name for allowances, and the rate lookup uses two fixed keys with selector 3.
    ''' All deductions are inside the exemption block, so a zero exemption count taxes the full
    ''' annualised wage.
    ''' </summary>
    Private Function SC_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0
        Dim dblAdjustedGross As Decimal = 0
        Dim dblStandardDeduction As Decimal = 0


        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248924)   'State Tax Table

        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear

        ' Only entered for a positive exemption count, so both the allowance and the deduction
        ' below depend on it.
        If intStateExempt > 0 Then
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248940)) * intStateExempt)   'Employee Exemption Allowance
            ' Recomputes the yearly wage before any allowance is taken off and scales it by the
            ' percentage from GetStateRegularRate. For example, 50000 at a rate of 10 gives 5000.
            dblAdjustedGross = (dblWages * intNumberOfPayPeriodsPerYear) * GetStateRegularRate(xml_doc, nsm, 0) / 100
            ' The deduction cap is read from the same table named on the earlier line.
            dblStandardDeduction = GetStandardDeduction(xml_doc, nsm, 2, strTable)


            ' Takes off whichever of the two figures is smaller. With 5000 against a cap of 3000,
            ' 3000 is used. If they are equal, the Else branch takes off the same amount.
            If dblAdjustedGross > dblStandardDeduction Then
                dblProjectedAnnualWage = dblProjectedAnnualWage - dblStandardDeduction
            Else : dblProjectedAnnualWage = dblProjectedAnnualWage - dblAdjustedGross
            End If

        End If

        ' strTable is not passed here. The two fixed keys choose the rate rows, with selector 3
        ' instead of the 2 used by most other routines.
        dblProjectedAnnualWage = GetTaxRate(xml_doc, nsm, 3, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248956), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248976), dblProjectedAnnualWage, False)
        ' The yearly tax is divided back to one period and rounded to 2 decimals.
        SC_CalculateStateTax = FormatNumber(dblProjectedAnnualWage / intNumberOfPayPeriodsPerYear, 2)
    End Function

    ''' <summary>
    ''' A standard deduction for the chosen table is always taken off, then optional exemptions. The
    ''' rate lookup uses fixed keys with selector 3, and the result is rounded to whole units.
    ''' </summary>
    Private Function NC_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Only "3" gets its own table, and every other code, including "0", shares the Else table.
        Select Case intFilingStatus
            Case CStr(3)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(248992)
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249030)
        End Select

        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear
        ' The deduction applies whatever the exemption count, so the yearly figure can go below
        ' zero for small wages.
        dblProjectedAnnualWage = dblProjectedAnnualWage - GetStandardDeduction(xml_doc, nsm, 2, strTable)

        If intStateExempt > 0 Then
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249046)) * intStateExempt)   'Employee Exemption Allowance
        End If

        ' strTable is used only for the deduction above. The rate rows come from the two fixed
        ' keys.
        dblProjectedAnnualWage = GetTaxRate(xml_doc, nsm, 3, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249062), eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249082), dblProjectedAnnualWage, False)
        ' Rounds the per-period amount to whole units.
        NC_CalculateStateTax = FormatNumber(dblProjectedAnnualWage / intNumberOfPayPeriodsPerYear, 0)
    End Function

    ''' <summary>
    ''' Adds a step: a phase-out amount that depends on the table and shrinks as the yearly wage
    ''' grows is taken off before exemptions. The result is rounded to whole units.
    ''' </summary>
    Private Function ME_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' "0" and "3" share the first table, and all other codes use the second. That table name
        ' also picks the branch in ME_ComputePhaseOutAdjustment.
        Select Case intFilingStatus
            Case CStr(0), CStr(3)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249098)   'Single
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249114)  'Married/Head of Household
        End Select

        ' The yearly wage is rounded to 2 decimals before the phase-out test, so the thresholds
        ' compare against a rounded figure.
        dblProjectedAnnualWage = FormatNumber(dblWages * intNumberOfPayPeriodsPerYear, 2)
        ' Takes the phase-out result off the yearly wage. The table name is passed as
        ' strMaritalStatus, so the name must match the string tested there to get the first
        ' branch.
        dblProjectedAnnualWage = dblProjectedAnnualWage - ME_ComputePhaseOutAdjustment(strTable, dblProjectedAnnualWage)

        ' Exemptions are taken off after the phase-out amount, so they do not change which
        ' phase-out band applies.
        If intStateExempt > 0 Then
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249132)) * intStateExempt)   'Employee Exemption Allowance
        End If

        dblProjectedAnnualWage = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249148), strTable, dblProjectedAnnualWage, False)
        ' Rounds the per-period amount to whole units.
        ME_CalculateStateTax = FormatNumber(dblProjectedAnnualWage / intNumberOfPayPeriodsPerYear, 0)
    End Function

    ''' <summary>
    ''' Returns an amount that stays flat up to a lower bound, falls in a straight line to zero at
    ''' an upper bound, and is zero above it. The bounds depend on whether strMaritalStatus matches
    ''' one lookup string.
    ''' </summary>
    Private Function ME_ComputePhaseOutAdjustment(ByVal strMaritalStatus As String, ByVal dblWages As Decimal) As Decimal
        Dim dblStandardDeduction As Decimal = 0

        ' Any value other than this one string, including an empty string, falls to the second set
        ' of bounds.
        If strMaritalStatus = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249168) Then
            ' Below 97150 the full 11750 applies, and exactly 97150 goes to the Else.
            If dblWages < 97150 Then
                dblStandardDeduction = 11750
            Else
                ' Above 172250 nothing is taken off, and exactly 172250 gives 0 through the
                ' formula below.
                If dblWages > 172250 Then
                    dblStandardDeduction = 0
                Else
                    ' Linear phase-out, e.g. 134750 gives 11750 × 37500 / 75000 = 5875.
                    dblStandardDeduction = (11750 * (172250 - dblWages)) / 75000
                End If
            End If
        Else
            ' Below 194300 the full 26350 applies.
            If dblWages < 194300 Then
                dblStandardDeduction = 26350
            Else
                If dblWages > 344300 Then
                    dblStandardDeduction = 0
                Else
                    ' Linear phase-out over 150000, e.g. 269300 gives 26350 × 75000 / 150000 =
                    ' 13175.
                    dblStandardDeduction = (26350 * (344300 - dblWages)) / 150000
                End If
            End If
        End If

        ' Rounds to 2 decimals before returning, so fractions like 11750 × 1 / 75000 come back as
        ' 0.16.
        ME_ComputePhaseOutAdjustment = FormatNumber(dblStandardDeduction, 2)
    End Function

    ''' <summary>
    ''' Uses one table for every filing status. Exemptions are looked up in that table and taken off
    ''' the yearly wage before the rate lookup, and the result is rounded to whole units.
    ''' </summary>
    Private Function MT_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' This single table name feeds both the allowance lookup and the rate lookup, so
        ' intFilingStatus has no effect.
        strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249184)
        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear

        If intStateExempt > 0 Then
            ' Unlike most routines, the allowance key is the table name itself, not a separate
            ' fixed key.
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, strTable) * intStateExempt)   'Employee Exemption Allowance
        End If

        ' The rate result overwrites the wage variable and is then divided per period and rounded
        ' to 0 decimals.
        dblProjectedAnnualWage = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249200), strTable, dblProjectedAnnualWage, False)
        MT_CalculateStateTax = FormatNumber(dblProjectedAnnualWage / intNumberOfPayPeriodsPerYear, 0)
    End Function


    ''' <summary>
    ''' Follows the common path with a two-way table choice and exemptions off the yearly wage. It
    ''' rounds to whole units.
    ''' </summary>
    Private Function MN_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' "0" and "3" share the first table, and every other code uses the second.
        Select Case intFilingStatus
            Case CStr(0), CStr(3)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249220)   'Single
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249236)  'Married/Head of Household
        End Select

        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear

        If intStateExempt > 0 Then
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249254)) * intStateExempt)   'Employee Exemption Allowance
        End If

        ' The yearly tax replaces the wage in dblProjectedAnnualWage before the division below.
        dblProjectedAnnualWage = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249270), strTable, dblProjectedAnnualWage, False)
        MN_CalculateStateTax = FormatNumber(dblProjectedAnnualWage / intNumberOfPayPeriodsPerYear, 0)
    End Function

    ''' <summary>
    ''' Follows the common path but picks its table by the code "1". The allowance comes from a
    ''' fixed key, and the result is rounded to whole units.
    ''' </summary>
    Private Function OK_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Only "1" selects the first table. Every other code, including "0" and "3", uses the Else
        ' table.
        Select Case intFilingStatus
            Case CStr(1)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249290)
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249308)
        End Select

        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear

        If intStateExempt > 0 Then
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249324)) * intStateExempt)   'Employee Exemption Allowance
        End If

        ' The yearly tax is divided by the period count on the next line and rounded to 0
        ' decimals.
        dblProjectedAnnualWage = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249340), strTable, dblProjectedAnnualWage, False)
        OK_CalculateStateTax = FormatNumber(dblProjectedAnnualWage / intNumberOfPayPeriodsPerYear, 0)
    End Function

    ''' <summary>
    ''' Picks its table by the code "1" and reads the exemption allowance from that same table, so
    ''' the allowance varies with filing status. It rounds to 2 decimals.
    ''' </summary>
    Private Function WV_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strTable As String = String.Empty
        Dim strFilingStatus As String = String.Empty
        Dim dblProjectedAnnualWage As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        Dim dblTaxabledWages As Decimal = 0

        intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Only "1" selects the first table, and every other code falls to the Else table.
        Select Case intFilingStatus
            Case CStr(1)
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249360)
            Case Else
                strTable = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249378)
        End Select


        dblProjectedAnnualWage = dblWages * intNumberOfPayPeriodsPerYear

        If intStateExempt > 0 Then
            ' The allowance key is the chosen table name, so the two filing groups can have
            ' different allowances per exemption.
            dblProjectedAnnualWage = dblProjectedAnnualWage - (GetExemptionAllowance(xml_doc, nsm, 1, strTable) * intStateExempt)   'Employee Exemption Allowance
        End If

        dblProjectedAnnualWage = GetTaxRate(xml_doc, nsm, 2, eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(249394), strTable, dblProjectedAnnualWage, False)
        ' Rounds the per-period amount to 2 decimals, unlike the whole-unit rounding used by the
        ' routines just above.
        WV_CalculateStateTax = FormatNumber(dblProjectedAnnualWage / intNumberOfPayPeriodsPerYear, 2)
    End Function


End Module
