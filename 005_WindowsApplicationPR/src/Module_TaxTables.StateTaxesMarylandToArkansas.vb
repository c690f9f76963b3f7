' Computes per-pay-period state income tax withholding, with one Private function for each
' jurisdiction. Each function reads its rates, deductions, allowances and brackets from an
' XmlDocument tax table through the module's lookup helpers, which take a numeric TYPE ID and a
' row label. Many of the functions annualize period wages with GetNumberOfPayPeriodsPerYear,
' subtract deductions, run the result through a table lookup and divide back to one period. PA_,
' IL_, MI_, IN_ and MA_CalculateStateTax instead apply GetStateRegularRate to period wages
' directly. Filing status arrives as a String and is matched against numeric Case labels through
' implicit conversion.
Imports System.Data.OleDb
Imports System.Xml

Partial Module Module_TaxTables
    ''' <summary>
    ''' Annualizes wages and returns 0 unless they exceed the table 0 limit. It then reduces them by
    ''' the table 2 credit result and the exemption allowances, passes the remainder to a
    ''' standard-deduction table chosen by strAUX, and rounds the per-period share.
    ''' </summary>
    Private Function MD_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal, ByVal strAUX As String) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        Dim dblLimitAmount As Decimal = Nothing
        Dim dblTaxRate As Decimal = 0.15D
        Dim dblTaxAmount As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Codes 0 and 2 share one table row; every other code, including 1 and 3, uses the joint
        ' row.
        Select Case intFilingStatus
            Case 0, 2                       'Single / Married Filing Separetly
                strFilingStatus = "Unmarried Individual or Married Individual Filing Separtely"
            Case Else                        'Married
                strFilingStatus = "Married Filing Joint Return"
        End Select

        ' Example: 1,000 per week gives 52,000 for the year.
        dblWithholding = dblWages * intNumberOfPayPeriodsPerYear
        dblLimitAmount = GetStateFederalTaxLimitAmount(xml_doc, nsm, 0, strFilingStatus)

        ' When annual wages do not exceed the limit, the return value is never assigned, so the
        ' function returns Decimal's default of 0.
        If (dblWithholding > dblLimitAmount) Then
            ' The amount GetTaxRate returns for table 2 is subtracted, not used as the new total.
            dblWithholding = dblWithholding - GetTaxRate(xml_doc, nsm, 2, "Earned Income Credit", strFilingStatus, (dblWithholding * dblTaxRate), False)

            If intStateExempt > 0 Then
                dblWithholding = dblWithholding - (GetExemptionAllowance(xml_doc, nsm, 1, strFilingStatus) * intStateExempt)
            End If

            ' Comparison is case-insensitive and ignores surrounding spaces, so " no " selects
            ' table 3.
            If strAUX.ToUpper.Trim = "NO" Then
                dblWithholding = GetTaxRate(xml_doc, nsm, 3, "Standard Deduction", strFilingStatus, dblWithholding, False)
            Else
                ' Val reads the leading number, so "2.50" matches 2.5. Values not listed, and text
                ' with no number (Val gives 0), fall through to table 4.
                Select Case Val(strAUX)
                    Case 2.25
                        dblWithholding = GetTaxRate(xml_doc, nsm, 5, "Standard Deduction – 9.5%", strFilingStatus, dblWithholding, False)
                    Case 2.4
                        dblWithholding = GetTaxRate(xml_doc, nsm, 6, "Standard Deduction – 9.75%", strFilingStatus, dblWithholding, False)
                    Case 2.5
                        dblWithholding = GetTaxRate(xml_doc, nsm, 7, "Standard Deduction – 10%", strFilingStatus, dblWithholding, False)
                    Case 2.6
                        dblWithholding = GetTaxRate(xml_doc, nsm, 8, "Standard Deduction – 10.25%", strFilingStatus, dblWithholding, False)
                    Case 2.65
                        dblWithholding = GetTaxRate(xml_doc, nsm, 9, "Standard Deduction – 10.38%", strFilingStatus, dblWithholding, False)
                    Case 2.8
                        dblWithholding = GetTaxRate(xml_doc, nsm, 10, "Standard Deduction – 10.75%", strFilingStatus, dblWithholding, False)
                    Case 2.85
                        dblWithholding = GetTaxRate(xml_doc, nsm, 11, "Standard Deduction – 10.88%", strFilingStatus, dblWithholding, False)
                    Case 2.9
                        dblWithholding = GetTaxRate(xml_doc, nsm, 12, "Standard Deduction – 11%", strFilingStatus, dblWithholding, False)
                    Case 3.0
                        dblWithholding = GetTaxRate(xml_doc, nsm, 13, "Standard Deduction – 11.5%", strFilingStatus, dblWithholding, False)
                    Case 3.05
                        dblWithholding = GetTaxRate(xml_doc, nsm, 14, "Standard Deduction – 11.63%", strFilingStatus, dblWithholding, False)
                    Case 3.1
                        dblWithholding = GetTaxRate(xml_doc, nsm, 15, "Standard Deduction – 11.75%", strFilingStatus, dblWithholding, False)
                    Case 3.15
                        dblWithholding = GetTaxRate(xml_doc, nsm, 16, "Standard Deduction – 11.8%", strFilingStatus, dblWithholding, False)
                    Case 3.2
                        dblWithholding = GetTaxRate(xml_doc, nsm, 17, "Standard Deduction – 12%", strFilingStatus, dblWithholding, False)
                    Case Else
                        dblWithholding = GetTaxRate(xml_doc, nsm, 4, "Standard Deduction", strFilingStatus, dblWithholding, False)
                End Select
            End If

            ' FormatNumber rounds to two places and returns a String, which converts back to
            ' Decimal on assignment. Example: 2,600 annual tax on a weekly payroll gives 50.00.
            MD_CalculateStateTax = FormatNumber((dblWithholding / intNumberOfPayPeriodsPerYear), 2)
        End If
    End Function
    Private Function PA_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal dblWages As Decimal) As Decimal
        PA_CalculateStateTax = Nothing
        ' The table 1 rate is a percentage applied straight to period wages, with no rounding.
        ' Example: rate 3 on 1,000 gives 30.
        PA_CalculateStateTax = dblWages * (GetStateRegularRate(xml_doc, nsm, 1) / 100)
    End Function
    Private Function IL_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = dblWages
        ' A fixed 1,000 per exemption is added on top of the table 2 allowance.
        Dim dblAllowanceAmount As Decimal = 1000
        Dim dblStateTaxRate As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        strFilingStatus = "General" 'Single/ / Married Filing Separetly / Married Filing Joint Return / Head of Household

        If intStateExempt > 0 Then
            ' The table allowance is counted once, while the fixed amount is multiplied by the
            ' count. Example: allowance 2,000, 2 exemptions, weekly: (2,000 + 2,000) / 52 = 76.92,
            ' so 1,000 wages become 923.08. With no exemptions, full wages are taxed.
            dblWithholding = FormatNumber(dblWages - (((GetExemptionAllowance(xml_doc, nsm, 2, strFilingStatus) + (dblAllowanceAmount * intStateExempt)) / intNumberOfPayPeriodsPerYear)), 2)
        End If

        dblStateTaxRate = (GetStateRegularRate(xml_doc, nsm, 1) / 100)

        ' The product is returned unrounded.
        IL_CalculateStateTax = dblWithholding * dblStateTaxRate

    End Function
    Private Function MI_CalculateStateTax(ByVal xml_doc As XmlDocument, _
                                          ByVal nsm As XmlNamespaceManager, _
                                          ByVal strPayPeriod As String, _
                                          ByVal intStateExempt As Integer, _
                                          ByVal dblWages As Decimal) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        Dim dblStateTaxRate As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        strFilingStatus = "General" 'Single/ / Married Filing Separetly / Married Filing Joint Return / Head of Household

        If intStateExempt > 0 Then
            ' The annual allowance is split per period before it is multiplied by the exemption
            ' count. Example: 5,200 over 52 periods gives 100 each, so 2 exemptions on 1,000 leave
            ' 800.
            dblWithholding = dblWages - ((GetExemptionAllowance(xml_doc, nsm, 2, strFilingStatus) / intNumberOfPayPeriodsPerYear) * intStateExempt)
        Else
            dblWithholding = dblWages
        End If


        dblStateTaxRate = (GetStateRegularRate(xml_doc, nsm, 1) / 100)

        MI_CalculateStateTax = dblWithholding * dblStateTaxRate
    End Function
    Private Function IN_CalculateStateTax(ByVal xml_doc As XmlDocument, _
                                          ByVal nsm As XmlNamespaceManager, _
                                          ByVal strPayPeriod As String, _
                                          ByVal intStateExempt As Integer, _
                                          ByVal dblWages As Decimal, _
                                          ByVal strAUX As String) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim strSubFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        Dim dblStateTaxRate As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Every employee uses this one row; filing status is not an input here.
        strFilingStatus = "All Other" 'Blind or Aged 65


        ' strAUX is a multiplier for the per-period standard deduction, rounded to cents first. An
        ' empty or non-numeric strAUX makes Val return 0, so no deduction is taken.
        dblWithholding = dblWages - (FormatNumber((GetStandardDeduction(xml_doc, nsm, 2, strFilingStatus) / intNumberOfPayPeriodsPerYear), 2) * Val(strAUX))

        If intStateExempt > 0 Then
            ' Rounded to cents per exemption before it is multiplied, matching the deduction step
            ' above.
            dblWithholding = dblWithholding - (FormatNumber((GetExemptionAllowance(xml_doc, nsm, 3, strFilingStatus) / intNumberOfPayPeriodsPerYear), 2) * intStateExempt)
        End If

        dblStateTaxRate = (GetStateRegularRate(xml_doc, nsm, 1) / 100)

        IN_CalculateStateTax = dblWithholding * dblStateTaxRate
    End Function

    Private Function GA_CalculateStateTax(ByVal xml_doc As XmlDocument, _
                                          ByVal nsm As XmlNamespaceManager, _
                                          ByVal strPayPeriod As String, _
                                          ByVal intFilingStatus As String, _
                                          ByVal intStateExempt As Integer, _
                                          ByVal dblWages As Decimal) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim strSubFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        Dim dblStateTaxRate As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Codes 0 to 2 map to their own rows; any other value falls to the joint row.
        Select Case intFilingStatus
            Case 0
                strFilingStatus = "Single"
            Case 1
                strFilingStatus = "Head of Family"
            Case 2
                strFilingStatus = "Married Filing Separately"
            Case Else
                strFilingStatus = "Married Filing Jointly"
        End Select


        ' Annualized so the standard deduction, allowances and table 3 lookup all work on yearly
        ' figures.
        dblWithholding = dblWages * intNumberOfPayPeriodsPerYear
        dblWithholding = dblWithholding - GetStandardDeduction(xml_doc, nsm, 2, strFilingStatus)

        If intStateExempt > 0 Then
            ' The status-specific allowance is taken once when there is at least one exemption.
            ' The dependent allowances below cover the rest.
            dblWithholding = dblWithholding - GetExemptionAllowance(xml_doc, nsm, 1, strFilingStatus)

            ' Married Filing Jointly counts the first two exemptions as non-dependents, other
            ' statuses only the first. Four exemptions give 2 dependent allowances for joint filers
            ' and 3 for the rest.
            If strFilingStatus = "Married Filing Jointly" Then
                If intStateExempt > 2 Then
                    dblWithholding = dblWithholding - (GetExemptionAllowance(xml_doc, nsm, 1, "Dependent Allowance") * (intStateExempt - 2))
                End If
            Else
                If intStateExempt > 1 Then
                    dblWithholding = dblWithholding - (GetExemptionAllowance(xml_doc, nsm, 1, "Dependent Allowance") * (intStateExempt - 1))
                End If
            End If
        End If

        ' The table 3 result replaces the taxable amount as the annual tax, which is then split
        ' back per period.
        dblWithholding = GetTaxRate(xml_doc, nsm, 3, "High Income Tax Credit", strFilingStatus, dblWithholding, False)

        GA_CalculateStateTax = FormatNumber((dblWithholding / intNumberOfPayPeriodsPerYear), 2)
    End Function

    Private Function MA_CalculateStateTax(ByVal xml_doc As XmlDocument, _
                                      ByVal nsm As XmlNamespaceManager, _
                                      ByVal strPayPeriod As String, _
                                      ByVal intFilingStatus As String, _
                                      ByVal intStateExempt As Integer, _
                                      ByVal dblWages As Decimal, _
                                      ByVal dblFICA As Decimal) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim strSubFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        ' A fixed annual cap compared against FICA in the existing comment below.
        Dim dblAnnualExempt As Decimal = 2000
        Dim dblStateTaxRate As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Example: a limit of 5,200 on a weekly payroll rounds to 100. Period wages below that
        ' with any exemption leave the return unassigned, so the result is 0.
        If (dblWages) < FormatNumber((MA_GetStateLimit(xml_doc, nsm, 0) / intNumberOfPayPeriodsPerYear), 0) And intStateExempt > 0 Then
            'Do nothing.
        Else
            ' Subtracts whichever is smaller, FICA or the fixed 2,000, from period wages.
            If dblAnnualExempt < dblFICA Then
                dblWithholding = dblWages - dblAnnualExempt
            Else
                dblWithholding = dblWages - dblFICA
            End If

            If intStateExempt > 0 Then
                ' Both amounts are rounded to whole dollars per period. The exemption allowance is
                ' multiplied by the count, while the standard deduction is added once.
                dblWithholding = dblWithholding - (FormatNumber((GetExemptionAllowance(xml_doc, nsm, 2, "Amount – Each") / intNumberOfPayPeriodsPerYear), 0) * intStateExempt _
                                 + FormatNumber((GetStandardDeduction(xml_doc, nsm, 3, "Standard Deduction") / intNumberOfPayPeriodsPerYear), 0))
            End If

            ' Code 3 subtracts the same per-period standard deduction again.
            If intFilingStatus = 3 Then 'Head of Household
                dblWithholding = dblWithholding - (FormatNumber((GetStandardDeduction(xml_doc, nsm, 3, "Standard Deduction") / intNumberOfPayPeriodsPerYear), 0))
            End If

            dblStateTaxRate = (GetStateRegularRate(xml_doc, nsm, 1) / 100)

            ' The product is returned unrounded, unlike the annualizing functions.
            MA_CalculateStateTax = dblWithholding * dblStateTaxRate
        End If
    End Function
    Private Function NEW_MA_CalculateStateTax(ByVal xml_doc As XmlDocument, _
                                      ByVal nsm As XmlNamespaceManager, _
                                      ByVal strPayPeriod As String, _
                                      ByVal intFilingStatus As String, _
                                      ByVal intStateExempt As Integer, _
                                      ByVal dblWages As Decimal, _
                                      ByVal dblFICA As Decimal, _
                                      ByVal strYear As String) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim strSubFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        NEW_MA_CalculateStateTax = Nothing
        Dim dblSurtaxThreshold As Decimal = Nothing
        Dim dblStateTaxRate As Decimal = Nothing
        Dim dblAnnualExempt As Decimal = 2000

        ' strYear is compared numerically, so "2025" selects the first threshold and every other
        ' year the second.
        Select Case strYear
            Case 2025
                dblSurtaxThreshold = 1083150
            Case Else
                dblSurtaxThreshold = 1053750
        End Select

        ' Fetched before the limit check because it is needed in both branches of the surtax split
        ' below.
        dblStateTaxRate = (GetStateRegularRate(xml_doc, nsm, 1) / 100)

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        If (dblWages) < FormatNumber((MA_GetStateLimit(xml_doc, nsm, 0) / intNumberOfPayPeriodsPerYear), 0) And intStateExempt > 0 Then
            'Do nothing.
        Else
            ' This branch subtracts the smaller of the fixed 2,000 and FICA, as
            ' MA_CalculateStateTax does.
            If dblAnnualExempt < dblFICA Then
                dblWithholding = dblWages - dblAnnualExempt
            Else
                dblWithholding = dblWages - dblFICA
            End If

            If intStateExempt > 0 Then
                ' The row label must match the XML text exactly, including the trailing space. It
                ' differs from the label used in MA_CalculateStateTax.
                dblWithholding = dblWithholding - (FormatNumber((GetExemptionAllowance(xml_doc, nsm, 2, "Amount ") / intNumberOfPayPeriodsPerYear), 0) * intStateExempt)
                ' Here the standard deduction is multiplied by the exemption count, unlike
                ' MA_CalculateStateTax, which adds it once.
                dblWithholding = dblWithholding - (FormatNumber((GetStandardDeduction(xml_doc, nsm, 3, "Standard Deduction") / intNumberOfPayPeriodsPerYear), 0) * intStateExempt)
            End If

            ' Per-period whole-dollar amounts are annualized only here, so the surtax threshold
            ' compares against a yearly figure.
            dblWithholding = dblWithholding * intNumberOfPayPeriodsPerYear

            If dblWithholding > dblSurtaxThreshold Then
                ' Income above the threshold is taxed at a fixed 0.09, and the threshold portion
                ' at the table rate. Example: threshold 1,053,750, income 1,153,750, rate 5%:
                ' 100,000 × 0.09 + 52,687.50 = 61,687.50.
                dblWithholding = ((dblWithholding - dblSurtaxThreshold) * 0.09) + (dblSurtaxThreshold * dblStateTaxRate)
            Else
                dblWithholding = dblWithholding * dblStateTaxRate
            End If

            If intFilingStatus = 3 Then 'Head of Household
                ' A fixed 120 is taken off the annual tax, not the taxable income, before it is
                ' divided per period.
                dblWithholding = dblWithholding - 120
            End If

            ' Rounded to two places through FormatNumber's string, as in the other annualizing
            ' functions.
            NEW_MA_CalculateStateTax = FormatNumber((dblWithholding / intNumberOfPayPeriodsPerYear), 2)
        End If
    End Function
    ''' <summary>
    ''' Reads the Amount attribute of the nodes under the given state TYPE ID, using the module's
    ''' node-name fields to build the path.
    ''' </summary>
    Private Function MA_GetStateLimit(ByVal xml_doc As XmlDocument, _
                                      ByVal nsm As XmlNamespaceManager, _
                                      ByVal intTableID As Integer) As Decimal
        MA_GetStateLimit = Nothing

        Dim strPath As String = String.Empty
        strPath = "//" & strTaxTableNodeName & "STATE/TYPE[@ID='" & intTableID & "']" & strTaxTableNodeName2 & strTaxTableNodeName3
        Dim nodeList As XmlNodeList
        nodeList = xml_doc.SelectNodes(strPath, nsm)

        ' When several nodes match, the last one wins. When none match, the result stays 0, which
        ' makes the caller's limit test compare against 0.
        For Each node As XmlNode In nodeList
            ' A matching node without an Amount attribute, or with a non-numeric value, makes this
            ' line throw.
            MA_GetStateLimit = Decimal.Parse(node.Attributes("Amount").Value)
        Next node
    End Function
    Private Function DE_CalculateStateTax(ByVal xml_doc As XmlDocument, _
                                          ByVal nsm As XmlNamespaceManager, _
                                          ByVal strPayPeriod As String, _
                                          ByVal intFilingStatus As String, _
                                          ByVal intStateExempt As Integer, _
                                          ByVal dblWages As Decimal) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim strSubFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        Dim dblStateTaxRate As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Only code 1 selects the first row; 0 and every other value use the joint and
        ' head-of-household row.
        Select Case intFilingStatus
            Case 1
                strFilingStatus = "Single and Married Filing Separately"
            Case Else
                strFilingStatus = "Married Filing Jointly and Head of Household"
        End Select

        dblWithholding = dblWages * intNumberOfPayPeriodsPerYear
        dblWithholding = dblWithholding - GetStandardDeduction(xml_doc, nsm, 2, strFilingStatus)

        ' The table 3 lookup runs before exemptions, so exemption allowances come off the computed
        ' tax rather than off taxable income.
        dblWithholding = GetTaxRate(xml_doc, nsm, 3, "Green Energy Tax Credit", strFilingStatus, dblWithholding, False)

        If intStateExempt > 0 Then
            ' An empty row label is passed, so the lookup must find an allowance row keyed by an
            ' empty status.
            dblWithholding = dblWithholding - ((GetExemptionAllowance(xml_doc, nsm, 1, "") * intStateExempt))
        End If

        DE_CalculateStateTax = FormatNumber((dblWithholding / intNumberOfPayPeriodsPerYear), 2)
    End Function
    Private Function DC_CalculateStateTax(ByVal xml_doc As XmlDocument, _
                                          ByVal nsm As XmlNamespaceManager, _
                                          ByVal strPayPeriod As String, _
                                          ByVal intFilingStatus As String, _
                                          ByVal intStateExempt As Integer, _
                                          ByVal dblWages As Decimal) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim strSubFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        Dim dblStateTaxRate As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' One row serves every filing status.
        strFilingStatus = "All Filing Status"

        dblWithholding = dblWages * intNumberOfPayPeriodsPerYear

        If intStateExempt > 0 Then
            dblWithholding = dblWithholding - ((GetExemptionAllowance(xml_doc, nsm, 1, "Personal and Dependent Exemption Allowance") * intStateExempt))
        End If

        ' The annual amount after exemptions is replaced by the table 2 result.
        dblWithholding = GetTaxRate(xml_doc, nsm, 2, "Percentage Method Tables", strFilingStatus, dblWithholding, False)

        ' Divided without rounding, so the result can carry more than two decimal places.
        DC_CalculateStateTax = (dblWithholding / intNumberOfPayPeriodsPerYear)
    End Function
    Private Function GetNumberOfPayPeriodsPerYear(ByVal strPayPeriod As String) As Integer
        GetNumberOfPayPeriodsPerYear = Nothing

        ' Matching is exact and case-sensitive. An unrecognized string returns 0, and callers that
        ' divide by it then throw DivideByZeroException.
        Select Case strPayPeriod
            Case "Weekly"
                GetNumberOfPayPeriodsPerYear = 52
            Case "Bi-weekly"
                GetNumberOfPayPeriodsPerYear = 26
            Case "Semi-monthly"
                GetNumberOfPayPeriodsPerYear = 24
            Case "Monthly"
                GetNumberOfPayPeriodsPerYear = 12
            Case "Quarterly"
                GetNumberOfPayPeriodsPerYear = 4
            Case "Semi-annual"
                GetNumberOfPayPeriodsPerYear = 2
            Case "Annually"
                GetNumberOfPayPeriodsPerYear = 1
            Case "Daily"
                ' Daily pay assumes 260 working days, which is 52 five-day weeks.
                GetNumberOfPayPeriodsPerYear = 260
        End Select
    End Function
    Private Function AR_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strFilingStatus As String = String.Empty
        Dim dblWithholding As Decimal = Nothing
        ' A fixed cutoff: only annual taxable income below it is snapped to a bracket midpoint.
        Dim dblTaxIncome As Decimal = 50000
        Dim dblStateTaxRate As Decimal = Nothing

        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        dblWithholding = dblWages * intNumberOfPayPeriodsPerYear

        ' A single row label is used whatever intFilingStatus holds.
        strFilingStatus = "Single/Head of Household/Married Filing Separately"

        dblWithholding = dblWithholding - GetStandardDeduction(xml_doc, nsm, 2, strFilingStatus)

        If dblWithholding < dblTaxIncome Then
            ' Int floors to the hundred and 50 is added. Example: 23,478 becomes 23,400 + 50 =
            ' 23,450. A negative amount also floors downward, so -120 becomes -150.
            dblWithholding = (Int(dblWithholding / 100) * 100) + 50
        End If

        ' AR_GetTaxRate turns the adjusted annual income into annual tax, replacing the income
        ' value.
        dblWithholding = AR_GetTaxRate(xml_doc, nsm, 3, "Individual Tax Withholding", dblWithholding)


        If intStateExempt > 0 Then
            ' Personal credits are multiplied by the exemption count and subtracted from the
            ' annual tax, not from income.
            dblWithholding = dblWithholding - (intStateExempt * AR_GetAnnualPersonalCredits(xml_doc, nsm, 1))
        End If

        ' Rounded to two places per period through FormatNumber's string result.
        AR_CalculateStateTax = FormatNumber((dblWithholding / intNumberOfPayPeriodsPerYear), 2)

    End Function

End Module
