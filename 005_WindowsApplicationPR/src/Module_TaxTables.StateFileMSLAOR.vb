' Picks the per-state XML tax table file name for a year and computes state withholding for the
' MS, LA and OR calculators by querying a loaded table. Each calculator annualizes the per-period
' wage with the pay-period count, subtracts deductions and allowances read from numbered TABLE
' nodes, looks up the bracket result, then divides back to one pay period. Every lookup takes the
' same XmlDocument and XmlNamespaceManager, so the document passed in must hold the
' STATERATES/TABLE structure the XPath queries expect. LA and OR add their own lookups that walk
' RANGE child nodes and stop at the first match in each node.
Partial Module Module_TaxTables

    ''' <summary>
    ''' Builds the name from the state code and, for most states, the last two digits of the year
    ''' taken by Mid(strYear, 3, 2), so year "2024" with "GA" gives SW24_StateTaxTable_GA.xml.
    ''' Select Case compares the code case-sensitively, so a lowercase code reaches Case Else even
    ''' though ToUpper is applied when the name is built.
    ''' </summary>
    Public Function GetStateFileName(strYear As String, strState As String) As String
        Dim strFileName As String = String.Empty

        Select Case strState

            ' These states use one undated file whatever the year.
            Case "RI", "ME", "FL", "NV", "NH", "SD", "TX", "WA", "WY", "TN",
                    "AK", "AR", "DE", "HI", "IL", "IN"
                strFileName = "SW_StateTaxTable_" & strState.ToUpper() & ".xml"

            ' KY and MA use year-stamped files from 2025 on: 2024 gives SW_StateTaxTable_KY.xml,
            ' 2025 gives SW25_StateTaxTable_KY.xml. CDbl throws if strYear is not numeric.
            Case "KY", "MA"
                If CDbl(strYear) < 2025 Then
                    strFileName = "SW_StateTaxTable_" & strState.ToUpper() & ".xml"
                Else
                    strFileName = "SW" & Mid(strYear, 3, 2) & "_StateTaxTable_" & strState.ToUpper() & ".xml"
                End If

            ' AL and AZ switch at 2019: 2018 gives SW_StateTaxTable_AL.xml, 2019 gives
            ' SW19_StateTaxTable_AL.xml.
            Case "AL", "AZ"
                If CDbl(strYear) < 2019 Then
                    strFileName = "SW_StateTaxTable_" & strState.ToUpper() & ".xml"
                Else
                    strFileName = "SW" & Mid(strYear, 3, 2) & "_StateTaxTable_" & strState.ToUpper() & ".xml"
                End If

            Case Else
                strFileName = "SW" & Mid(strYear, 3, 2) & "_StateTaxTable_" & strState.ToUpper() & ".xml"

        End Select

        Return strFileName

    End Function

    ''' <summary>
    ''' Annualizes the wage, subtracts the standard deduction from table 2, the table 0 dependent
    ''' allowance times the exemption count and the table 1 personal exemption, then runs the
    ''' remainder through GetTaxRate on table 3 and divides the annual tax back to one period.
    ''' </summary>
    Private Function MS_CalculateStateTax(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal

        Dim dblAdjustedWages As Decimal
        Dim dblTaxAmount As Decimal = 0
        Dim dblExemptionAmount As Decimal = 0
        Dim dblTotalTaxWithheld As Decimal = 0
        Dim strFileStatus As String = String.Empty
        Dim intPayPeriods As Integer

        intPayPeriods = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        ' Filing codes 1 and 2 read the married rows; 0 and any other code fall back to the single
        ' rows.
        Select Case intFilingStatus
            Case 0
                strFileStatus = "Single"
            Case 1, 2
                strFileStatus = "Married"
            Case Else
                strFileStatus = "Single"
        End Select

        dblAdjustedWages = dblWages * intPayPeriods
        dblAdjustedWages = dblAdjustedWages - GetStandardDeduction(xml_doc, nsm, 2, strFileStatus)
        If (intStateExempt > 0) Then
            dblAdjustedWages = dblAdjustedWages - (GetExemptionAllowance(xml_doc, nsm, 0, "Dependents") * intStateExempt)
        End If
        dblAdjustedWages = dblAdjustedWages - GetPersonalExemption(xml_doc, nsm, 1, strFileStatus)
        ' From here the variable holds annual tax from the brackets, not wages.
        dblAdjustedWages = GetTaxRate(xml_doc, nsm, 3, "Maximum Amount", "Next Maximum Amount", dblAdjustedWages, False)

        ' Rounds to whole dollars per period, e.g. an annual tax of 1,250 over 26 periods gives
        ' 48.08, rounded to 48.
        dblTotalTaxWithheld = FormatNumber(dblAdjustedWages / intPayPeriods, 0)

        Return dblTotalTaxWithheld
    End Function

    ''' <summary>
    ''' Per-period tax is 1.85% of the period wage plus the bracket amount from LA_GetTaxRate, minus
    ''' a credit built from exemption allowances. dblTotalTaxWithheld first holds the annual
    ''' allowance total, not tax, and is then turned into the per-period credit that gets
    ''' subtracted.
    ''' </summary>
    Private Function LA_CalculateStateTax(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal, ByVal dblPersonalExemption As Decimal) As Decimal

        Dim strFileStatus As String = String.Empty
        Dim dblAdjustedWages As Decimal = 0
        Dim dblDependencyAmount As Decimal = 0
        Dim dblTotalTaxWithheld As Decimal = 0
        Dim intPayPeriods As Integer

        intPayPeriods = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Only filing code 1 reads the joint-return rows; every other code, including 0 and 2,
        ' reads the single or separate rows.
        Select Case intFilingStatus
            Case 1
                strFileStatus = "Joint Return"
            Case Else
                strFileStatus = "Single or Mar. File Sep."
        End Select

        dblAdjustedWages = dblWages * intPayPeriods

        ' Joint filers with more than one personal exemption get one Dependent amount plus the
        ' Dependent Over 18 amount per exemption; zero personal exemptions gets only the
        ' per-exemption Dependent amount; every other case gets the Personal Exemption plus the
        ' per-exemption Dependent amount.
        If (strFileStatus = "Joint Return" And dblPersonalExemption > 1) Then
            dblTotalTaxWithheld = GetExemptionAllowance(xml_doc, nsm, 0, "Dependent") + (GetExemptionAllowance(xml_doc, nsm, 0, "Dependent Over 18") * intStateExempt)
        ElseIf (dblPersonalExemption = 0) Then
            dblTotalTaxWithheld = GetExemptionAllowance(xml_doc, nsm, 0, "Dependent") * intStateExempt
        Else
            dblTotalTaxWithheld = GetExemptionAllowance(xml_doc, nsm, 0, "Personal Exemption") + (GetExemptionAllowance(xml_doc, nsm, 0, "Dependent") * intStateExempt)
        End If

        dblDependencyAmount = LA_GetDependencyCredits(xml_doc, nsm, 1, strFileStatus)

        ' Below the credit, 1.85% of the per-period amount is used. Otherwise 1.85% of the credit
        ' plus 1.65% of the part above the credit is used.
        If (dblTotalTaxWithheld < dblDependencyAmount) Then
            ' Allowances of 12,000 against a credit of 12,500 over 26 periods give 0.0185 × 461.54
            ' ≈ 8.54.
            dblTotalTaxWithheld = 0.0185 * CDbl(dblTotalTaxWithheld / intPayPeriods)
        Else
            ' Allowances of 15,000 against a credit of 12,500 over 26 periods give 0.0185 × 480.77
            ' + 0.0165 × 96.15 ≈ 8.89 + 1.59 = 10.48.
            dblTotalTaxWithheld = (0.0185 * CDbl(dblDependencyAmount / intPayPeriods)) + (0.0165 * CDbl((dblTotalTaxWithheld - dblDependencyAmount) / intPayPeriods))
        End If

        ' The annualized figure selects the range inside LA_GetTaxRate while the per-period wage
        ' is what gets taxed; the result is rounded to cents and rounded again on return.
        dblAdjustedWages = FormatNumber((0.0185 * CDbl(dblWages)) + CDbl(LA_GetTaxRate(xml_doc, nsm, 2, "Income Tax", strFileStatus, dblAdjustedWages, dblWages, intPayPeriods)) - dblTotalTaxWithheld, 2)

        Return FormatNumber(dblAdjustedWages, 2)

    End Function

    ''' <summary>
    ''' Reads the RANGE children for the given table, period class and filing status. A
    ''' BELOW_RANGE_1 entry is taken as soon as it is met; other entries are taken only when
    ''' dblWages lies within their inclusive begin and end wage base. Only the inner loop exits, so
    ''' a later RANGE node can overwrite values from an earlier one, and with no match every value
    ''' stays 0.
    ''' </summary>
    Private Function LA_GetTaxRate(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, ByVal intTableID As Integer, ByVal strPeriod As String, ByVal strMaritalStatus As String, ByVal dblWages As Decimal, ByVal dblSalary As Decimal, ByVal intNumberOfPayPeriodsPerYear As Integer) As Decimal
        Dim dblTaxRate As Decimal = 0
        Dim dblTaxBaseAmount As Decimal = 0
        Dim strSQL As String = String.Empty
        Dim dblTopRate As Decimal = 0
        Dim dblBotRate As Decimal = 0
        Dim dblLimitBW As Decimal = 0
        Dim dblLimitAW As Decimal = 0

        'Calculate 2 tax rates
        strSQL = "/STATERATES/TABLE[@STATERATEID='" & intTableID & "']/TAXCLASS[@PERIOD='" & strPeriod & "']/FILING_STATUS[@FS_STATUS='" & strMaritalStatus & "']/RANGE"
        Dim nl As System.Xml.XmlNodeList = xml_doc.SelectNodes(strSQL, nsm)
        Dim n As System.Xml.XmlNode
        Dim eln As System.Xml.XmlNodeList
        Dim el As System.Xml.XmlNode
        For Each n In nl
            eln = n.ChildNodes
            For Each el In eln
                If el.Attributes("NAME").Value = "BELOW_RANGE_1" Then
                    dblBotRate = Decimal.Parse(el.Attributes("LIMIT").Value)
                    dblTopRate = Decimal.Parse(el.Attributes("RATE").Value)
                    dblTaxBaseAmount = Decimal.Parse(el.Attributes("TAX_BASE_AMOUNT").Value)
                    Exit For
                Else
                    dblLimitBW = Decimal.Parse(el.Attributes("LIMIT_BEGIN_WAGEBASE").Value)
                    dblLimitAW = Decimal.Parse(el.Attributes("LIMIT_END_WAGEBASE").Value)
                    If (dblWages >= dblLimitBW And dblWages <= dblLimitAW) Then
                        dblBotRate = Decimal.Parse(el.Attributes("RATE").Value)
                        dblTopRate = Decimal.Parse(el.Attributes("RATE_2").Value)
                        dblTaxBaseAmount = Decimal.Parse(el.Attributes("TAX_BASE_AMOUNT").Value)
                        Exit For
                    End If
                End If
            Next el
        Next n

        ' Both parts apply to the per-period salary: dblTopRate percent of the salary above
        ' dblBotRate spread per period, plus dblTaxBaseAmount percent of the salary above the
        ' per-period lower wage base. With top 2, bot 12,500, base 0, lower limit 0, salary 1,000
        ' and 26 periods: 0.02 × (1,000 − 480.77) ≈ 10.38.
        dblTaxRate = ((dblTopRate / 100) * (dblSalary - (dblBotRate / intNumberOfPayPeriodsPerYear))) + ((dblTaxBaseAmount / 100) * (dblSalary - (dblLimitBW / intNumberOfPayPeriodsPerYear)))

        Return FormatNumber(dblTaxRate, 2)

    End Function

    ''' <summary>
    ''' Returns CREDIT_AMOUNT of the matching FILING_STATUS under any TAXCLASS of the table; if
    ''' several match the last wins, and no match returns 0.
    ''' </summary>
    Private Function LA_GetDependencyCredits(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, ByVal intTableID As Integer, ByVal strMaritalStatus As String) As Decimal
        Dim dblCreditAmount As Decimal = 0
        Dim strSQL As String = String.Empty

        strSQL = "/STATERATES/TABLE[@STATERATEID='" & intTableID & "']/TAXCLASS/FILING_STATUS[@FS_STATUS='" & strMaritalStatus & "']"
        Dim nl As System.Xml.XmlNodeList = xml_doc.SelectNodes(strSQL, nsm)
        Dim n As System.Xml.XmlNode
        For Each n In nl
            dblCreditAmount = Decimal.Parse(n.Attributes("CREDIT_AMOUNT").Value)
        Next

        Return dblCreditAmount

    End Function


    ''' <summary>
    ''' Splits on annual wages of 50,000. Below it, the federal withholding subtraction is capped by
    ''' a table 0 limit and brackets come from table 3; at or above it, the cap is a table 5
    ''' phase-out amount picked by wage range and brackets come from table 6. Both paths then
    ''' subtract per-exemption allowances from table 1 and divide back to one period.
    ''' </summary>
    Private Function OR_CalculateStateTax(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal, ByVal dblFWTAmount As Decimal) As Decimal

        Dim strFileStatus As String = String.Empty
        Dim dblAdjustedWages As Decimal = 0
        Dim dblFWTLimitAmount As Decimal = 0
        Dim dblFWTCalculatedAmount As Decimal = 0
        Dim dblPhaseOutAmount As Decimal = 0
        Dim dblTotalTaxWithheld As Decimal = 0
        Dim intPayPeriods As Integer

        intPayPeriods = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Codes 0 and 3 read the single or separate rows; every other code reads the joint rows.
        Select Case intFilingStatus
            Case 0, 3
                strFileStatus = "Single or Married Separate"
            Case Else
                strFileStatus = "Married Joint or Qualified Widow(er)"
        End Select

        dblAdjustedWages = dblWages * intPayPeriods

        If dblAdjustedWages < 50000.0 Then
            ' More than two exemptions switch to the Married Extra rows before the federal limit
            ' and deduction lookups, so both read that status.
            If (intStateExempt > 2) Then
                strFileStatus = "Married Extra"
            End If

            'CHANGES HERE TO ALLOW FOR FEDERAL AMOUNT
            dblFWTLimitAmount = GetStateFederalTaxLimitAmount(xml_doc, nsm, 0, strFileStatus)
            dblFWTCalculatedAmount = dblFWTAmount * intPayPeriods
            ' Subtracts the smaller of annual federal withholding and the limit, e.g. 3,000
            ' withheld against a 5,000 limit subtracts 3,000.
            If (dblFWTLimitAmount > dblFWTCalculatedAmount) Then
                dblAdjustedWages = dblAdjustedWages - dblFWTCalculatedAmount
            Else
                dblAdjustedWages = dblAdjustedWages - dblFWTLimitAmount
            End If

            dblAdjustedWages = dblAdjustedWages - GetStandardDeduction(xml_doc, nsm, 2, strFileStatus)

            ' Rounded to whole dollars; from here the value is annual tax.
            dblAdjustedWages = FormatNumber(GetTaxRate(xml_doc, nsm, 3, "Tax Amount", strFileStatus, dblAdjustedWages, False), 0)
        Else
            ' In this branch the table 4 amount is only compared with annual wages to drop
            ' exemptions; it is never subtracted.
            dblFWTLimitAmount = GetStateFederalTaxLimitAmount(xml_doc, nsm, 4, strFileStatus)
            dblFWTCalculatedAmount = dblFWTAmount * intPayPeriods

            dblPhaseOutAmount = OR_GetPhaseOutAmount(xml_doc, nsm, 5, "Phase Amount", strFileStatus, dblAdjustedWages)

            ' Set after the limit and phase-out lookups, so only the standard deduction and
            ' brackets read Married Extra here.
            If (intStateExempt > 2) Then
                strFileStatus = "Married Extra"
            End If


            'intStateExempt used 0 as stated by handbook.

            If (dblAdjustedWages > dblFWTLimitAmount) Then
                ' Zeroing the count cancels the allowance subtraction after the branch; the
                ' Married Extra switch above has already taken effect.
                intStateExempt = 0
            End If

            ' Subtracts the smaller of annual federal withholding and the phase-out amount; with
            ' no matching range the phase-out is 0 and nothing comes off.
            If (dblPhaseOutAmount > dblFWTCalculatedAmount) Then
                dblAdjustedWages = dblAdjustedWages - dblFWTCalculatedAmount
            Else
                dblAdjustedWages = dblAdjustedWages - dblPhaseOutAmount
            End If

            dblAdjustedWages = dblAdjustedWages - GetStandardDeduction(xml_doc, nsm, 2, strFileStatus)

            dblAdjustedWages = FormatNumber(GetTaxRate(xml_doc, nsm, 6, "Taxable Income Amount", strFileStatus, dblAdjustedWages, False), 0)
        End If

        ' Runs for both branches, taking the annual allowance per exemption times the count off
        ' the annual tax.
        If (intStateExempt > 0) Then
            dblAdjustedWages = dblAdjustedWages - (GetExemptionAllowance(xml_doc, nsm, 1, "State Exemption") * intStateExempt)
        End If

        ' Unlike the MS path, the per-period result keeps cents.
        dblTotalTaxWithheld = FormatNumber(dblAdjustedWages / intPayPeriods, 2)

        Return dblTotalTaxWithheld
    End Function

    ''' <summary>
    ''' Same RANGE scan as LA_GetTaxRate but reads only PHASE_OUT_AMOUNT; a BELOW_RANGE_1 entry wins
    ''' if reached before a matching range, and no match returns 0.
    ''' </summary>
    Private Function OR_GetPhaseOutAmount(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, ByVal intTableID As Integer, ByVal strPeriod As String, ByVal strMaritalStatus As String, ByVal dblWages As Decimal) As Decimal
        Dim dblPhaseOutAmount As Decimal = 0
        Dim dblPhaseOutBaseAmount As Decimal = 0
        Dim strSQL As String = String.Empty
        Dim dblLimitBW As Decimal = 0
        Dim dblLimitAW As Decimal = 0

        'Calculate 2 tax rates
        strSQL = "/STATERATES/TABLE[@STATERATEID='" & intTableID & "']/TAXCLASS[@PERIOD='" & strPeriod & "']/FILING_STATUS[@FS_STATUS='" & strMaritalStatus & "']/RANGE"
        Dim nl As System.Xml.XmlNodeList = xml_doc.SelectNodes(strSQL, nsm)
        Dim n As System.Xml.XmlNode
        Dim eln As System.Xml.XmlNodeList
        Dim el As System.Xml.XmlNode
        For Each n In nl
            eln = n.ChildNodes
            For Each el In eln
                If el.Attributes("NAME").Value = "BELOW_RANGE_1" Then
                    dblPhaseOutAmount = Decimal.Parse(el.Attributes("PHASE_OUT_AMOUNT").Value)
                    Exit For
                Else
                    dblLimitBW = Decimal.Parse(el.Attributes("LIMIT_BEGIN_WAGEBASE").Value)
                    dblLimitAW = Decimal.Parse(el.Attributes("LIMIT_END_WAGEBASE").Value)
                    If (dblWages >= dblLimitBW And dblWages <= dblLimitAW) Then
                        dblPhaseOutAmount = Decimal.Parse(el.Attributes("PHASE_OUT_AMOUNT").Value)
                        Exit For
                    End If
                End If
            Next el
        Next n

        Return dblPhaseOutAmount

    End Function

End Module
