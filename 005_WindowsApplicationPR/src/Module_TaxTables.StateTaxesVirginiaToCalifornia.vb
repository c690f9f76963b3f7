' Computes the state income tax to withhold for one pay period, with one function per state, each
' called from CalculateStateTax with the same XML tax-table document and namespace manager. Most
' of them multiply the period wages by GetNumberOfPayPeriodsPerYear to get an annual figure,
' subtract a standard deduction and exemption allowances, look up the annual tax with GetTaxRate,
' then divide by the period count and round with FormatNumber. UT_CalculateStateTax and
' CA_NewCalculateStateTax instead work on the period wages directly, scaling or looking up their
' allowances per period. Every lookup is addressed by a numeric table ID plus XPath fragments held
' in USER_SETTINGS, so the IDs passed here must match the layout of the loaded document.
Imports System.Xml

Partial Module Module_TaxTables

    ''' <summary>
    ''' The filing status arrives as a String but is matched against numeric cases, so a value such
    ''' as "1" selects Case 1. Only status 1 selects table01; every other value selects table02. The
    ''' exemption allowance is always read for table01, whatever the filing status.
    ''' </summary>
    Private Function VA_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                          , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                          , ByVal dblWages As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblAnnualTax As Decimal = 0
        Dim dblCalculatedTax As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        Select Case intFilingStatus
            Case 1
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable01
            Case Else
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable02
        End Select

        ' Annualizes the period wages; for example, 1000 of wages with 26 periods per year gives
        ' 26000.
        dblAnnualWages = dblWages * numPayPeriods
        ' The standard deduction is subtracted without a floor at zero, so low wages can reach
        ' GetTaxRate as a negative amount.
        dblAnnualWages = dblAnnualWages - GetStandardDeduction(xml_doc, nsm, 2, strFilingStatus)

        If intStateExempt > 0 Then
            dblAnnualWages = dblAnnualWages - GetExemptionAllowance(xml_doc, nsm, 1, USER_SETTINGS.fs_EmployeeTaxTable01) * intStateExempt
        End If

        ' Table 3 is looked up by a fixed column rather than by filing status, so the filing
        ' status affects only the standard deduction.
        dblAnnualTax = GetTaxRate(xml_doc, nsm, 3, USER_SETTINGS.fs_StateTaxTable02, USER_SETTINGS.fs_StateTaxColumn02, dblAnnualWages, False)
        ' Converts the annual tax back to one period and rounds it to cents; for example, an
        ' annual tax of 1300 over 26 periods gives 50.00.
        dblCalculatedTax = FormatNumber(dblAnnualTax / numPayPeriods, 2)

        Return dblCalculatedTax

    End Function

    ''' <summary>
    ''' Statuses 0 and 3 share table01 and all others use table02. The status string then selects
    ''' the rate column in StateTaxTable03. No standard deduction is taken, and exemptions use the
    ''' table06 allowance times the exemption count.
    ''' </summary>
    Private Function NE_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                          , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                          , ByVal dblWages As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblAnnualTax As Decimal = 0
        Dim dblCalculatedTax As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        Select Case intFilingStatus
            Case 0, 3
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable01
            Case Else
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable02
        End Select

        dblAnnualWages = dblWages * numPayPeriods

        If intStateExempt > 0 Then
            dblAnnualWages = dblAnnualWages - GetExemptionAllowance(xml_doc, nsm, 1, USER_SETTINGS.fs_EmployeeTaxTable06) * intStateExempt
        End If

        dblAnnualTax = GetTaxRate(xml_doc, nsm, 2, USER_SETTINGS.fs_StateTaxTable03, strFilingStatus, dblAnnualWages, False)
        dblCalculatedTax = FormatNumber(dblAnnualTax / numPayPeriods, 2)

        Return dblCalculatedTax

    End Function

    ''' <summary>
    ''' Works entirely on the period wages: the tax is the wages times a flat rate, less a credit.
    ''' The credit is a base allowance reduced by a second rate applied to wages above a base limit,
    ''' and the result is never below zero. For example, with wages of 2000 and a rate of 4.5 the
    ''' tax starts at 90. With an allowance of 30, a limit of 700 and a phase-out rate of 1.3, the
    ''' excess of 1300 gives 16.9, which rounds to 17, so the credit is 13 and the tax is 77.
    ''' </summary>
    Private Function UT_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                          , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                          , ByVal dblWages As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualGross As Decimal = 0
        Dim dblBaseAllowance As Decimal = 0
        Dim dblBaseLimitAmonut As Decimal = 0
        Dim dblPartiallyExempt As Decimal = 0
        Dim dblPartiallyExemptRate As Decimal = 0
        Dim dblExemptionAmount As Decimal = 0
        Dim dblCreditAmount As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        Select Case intFilingStatus
            Case 0, 3
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable01
            Case Else
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable02
        End Select

        dblAnnualGross = dblWages
        ' Despite its name, this holds the flat-rate tax on the period wages, using the rate from
        ' table 1 rounded to whole dollars.
        dblExemptionAmount = FormatNumber(dblAnnualGross * (GetStateRegularRate(xml_doc, nsm, 1) / 100), 0)

        ' The annual allowance and limit from tables 2 and 3 are divided by the period count so
        ' they can be compared with the period wages.
        dblBaseAllowance = FormatNumber(UT_GetBaseAllowance(xml_doc, nsm, 2, strFilingStatus) / numPayPeriods, 0)
        dblBaseLimitAmonut = FormatNumber(UT_GetBaseLimitAmount(xml_doc, nsm, 3, strFilingStatus) / numPayPeriods, 0)

        ' The same variable is reused: it first holds the per-period limit, then the wages above
        ' that limit, or zero when the wages do not exceed it.
        If dblAnnualGross > dblBaseLimitAmonut Then
            dblBaseLimitAmonut = dblAnnualGross - dblBaseLimitAmonut
        Else
            dblBaseLimitAmonut = 0
        End If

        dblPartiallyExempt = FormatNumber(dblBaseLimitAmonut * (GetStateRegularRate(xml_doc, nsm, 4) / 100), 0)

        ' When the phase-out amount reaches or passes the allowance, the credit stays at its
        ' initial zero.
        If dblBaseAllowance > dblPartiallyExempt Then
            dblCreditAmount = dblBaseAllowance - dblPartiallyExempt
        End If

        ' Math.Max keeps the result from going negative, and the amount is returned in whole
        ' dollars through the function-name assignment.
        UT_CalculateStateTax = FormatNumber(Math.Max(dblExemptionAmount - dblCreditAmount, 0D), 0)

    End Function

    ''' <summary>
    ''' Builds an XPath from the table prefix, the ID, a fixed fragment and the marital status, then
    ''' reads the TaxBaseAmount attribute of each matching node. When several nodes match, the last
    ''' one wins, and when none match the result is 0. A matching node without the attribute throws
    ''' when .Value is read, and a value that is not a number makes Decimal.Parse throw.
    ''' </summary>
    Private Function UT_GetBaseAllowance(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager _
                                         , ByVal intTableID As Integer, ByVal strMaritalStatus As String) As Decimal

        Dim dblBaseAllowance As Decimal = 0
        Dim strXPath As String = String.Empty
        strXPath = USER_SETTINGS.fs_TaxTable & intTableID & USER_SETTINGS.fs_EmployerStateTaxTable02 & strMaritalStatus

        Dim xNodeList As XmlNodeList = xml_doc.SelectNodes(strXPath, nsm)
        For Each x_node As XmlNode In xNodeList
            dblBaseAllowance = Decimal.Parse(x_node.Attributes.Item(USER_SETTINGS.fs_TaxBaseAmount).Value)
        Next

        UT_GetBaseAllowance = dblBaseAllowance

    End Function

    ''' <summary>
    ''' Mirrors UT_GetBaseAllowance but uses the EmployerStateTaxTable04 fragment and the
    ''' TaxBaseLimitAmount attribute. The same rules apply: the last match wins, no match gives 0,
    ''' and an unparseable value throws.
    ''' </summary>
    Private Function UT_GetBaseLimitAmount(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager _
                                           , ByVal intTableID As Integer, ByVal strMaritalStatus As String) As Decimal

        Dim dblBaseLimitAmount As Decimal = 0
        Dim strXPath As String = String.Empty
        strXPath = USER_SETTINGS.fs_TaxTable & intTableID & USER_SETTINGS.fs_EmployerStateTaxTable04 & strMaritalStatus

        Dim xNodeList As XmlNodeList = xml_doc.SelectNodes(strXPath, nsm)
        For Each x_node As XmlNode In xNodeList
            dblBaseLimitAmount = Decimal.Parse(x_node.Attributes.Item(USER_SETTINGS.fs_TaxBaseLimitAmount).Value)
        Next

        UT_GetBaseLimitAmount = dblBaseLimitAmount

    End Function

    ''' <summary>
    ''' Filing statuses 0 to 3 map to tables 01 to 04. There is no Case Else, so any other value
    ''' leaves strFilingStatus as String.Empty when it is passed to the lookups. After deductions
    ''' and exemptions, the annual federal withholding, capped at a limit, is also subtracted before
    ''' the rate lookup.
    ''' </summary>
    Private Function MO_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                          , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                          , ByVal dblWages As Decimal, ByVal dblFWTAmount As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblAnnualFWTAmount As Decimal = 0
        Dim dblAnnualFWTLimitAmount As Decimal = 0
        Dim dblAnnualTax As Decimal = 0
        Dim dblCalculatedTax As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        Select Case intFilingStatus
            Case 0
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable01
            Case 1
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable02
            Case 2
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable03
            Case 3
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable04
        End Select

        dblAnnualWages = dblWages * numPayPeriods
        dblAnnualWages = dblAnnualWages - GetStandardDeduction(xml_doc, nsm, 2, strFilingStatus)

        ' The first exemption uses the allowance from table 3, and each further one uses table 4.
        ' With three exemptions, for example, one table-3 amount and two table-4 amounts are
        ' subtracted.
        If intStateExempt > 0 Then
            dblAnnualWages = dblAnnualWages - GetExemptionAllowance(xml_doc, nsm, 3, strFilingStatus)

            If intStateExempt > 1 Then
                dblAnnualWages = dblAnnualWages - (GetExemptionAllowance(xml_doc, nsm, 4, strFilingStatus) * (intStateExempt - 1))
            End If
        End If

        ' The federal withholding is annualized and capped. With 26 periods, 100 per period gives
        ' 2600, which stays below a limit of 5000, while 300 per period gives 7800, which is cut
        ' to 5000.
        dblAnnualFWTAmount = dblFWTAmount * numPayPeriods
        ' Status 2 reads its federal limit from StateTaxTable05, and all other statuses read it
        ' from StateTaxTable04.
        If intFilingStatus = 2 Then
            dblAnnualFWTLimitAmount = GetStateFederalTaxLimitAmount(xml_doc, nsm, 1, USER_SETTINGS.fs_StateTaxTable05)
        Else
            dblAnnualFWTLimitAmount = GetStateFederalTaxLimitAmount(xml_doc, nsm, 1, USER_SETTINGS.fs_StateTaxTable04)
        End If
        ' IIf evaluates both branches and returns an Object, which is converted back to Decimal on
        ' assignment; the effect is the smaller of the two amounts.
        dblAnnualFWTAmount = IIf(dblAnnualFWTAmount > dblAnnualFWTLimitAmount, dblAnnualFWTLimitAmount, dblAnnualFWTAmount)

        dblAnnualWages = dblAnnualWages - dblAnnualFWTAmount
        dblAnnualTax = GetTaxRate(xml_doc, nsm, 5, USER_SETTINGS.fs_StateTaxTable02, USER_SETTINGS.fs_StateTaxColumn03, dblAnnualWages, False)
        ' Unlike VA_CalculateStateTax, the per-period tax is rounded to whole dollars.
        dblCalculatedTax = FormatNumber(dblAnnualTax / numPayPeriods, 0)

        Return dblCalculatedTax

    End Function

    ''' <summary>
    ''' Statuses 0 to 3 map to tables 05 to 08, and other values leave the status empty. Only the
    ''' standard deduction is taken before the annual tax is read from rate column 32 of table 5, so
    ''' exemptions and the federal amount play no part in the result.
    ''' </summary>
    Private Function MO_NewCalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                        , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                        , ByVal dblWages As Decimal, ByVal dblFWTAmount As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblAnnualFWTAmount As Decimal = 0
        Dim dblAnnualFWTLimitAmount As Decimal = 0
        Dim dblAnnualTax As Decimal = 0
        Dim dblCalculatedTax As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        Select Case intFilingStatus
            Case 0
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable05
            Case 1
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable06
            Case 2
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable07
            Case 3
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable08
        End Select

        dblAnnualWages = dblWages * numPayPeriods
        dblAnnualWages = dblAnnualWages - GetStandardDeduction(xml_doc, nsm, 2, strFilingStatus)

        dblAnnualTax = GetTaxRate(xml_doc, nsm, 5, USER_SETTINGS.fs_StateTaxTable02, USER_SETTINGS.fs_StateTaxColumn32, dblAnnualWages, False)
        dblCalculatedTax = FormatNumber(dblAnnualTax / numPayPeriods, 0)

        Return dblCalculatedTax

    End Function

    ''' <summary>
    ''' Every filing status uses table11 for both the exemption allowance and the rate column. No
    ''' standard deduction is taken, and the result is rounded to cents.
    ''' </summary>
    Private Function OH_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                          , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                          , ByVal dblWages As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblAnnualFWT As Decimal = 0
        Dim dblCalculatedTax As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable11

        dblAnnualWages = dblWages * numPayPeriods

        If intStateExempt > 0 Then
            dblAnnualWages = dblAnnualWages - (GetExemptionAllowance(xml_doc, nsm, 1, strFilingStatus) * intStateExempt)
        End If

        ' The tax is read from StateTaxTable07, keyed by the single fixed status chosen above.
        dblAnnualFWT = GetTaxRate(xml_doc, nsm, 2, USER_SETTINGS.fs_StateTaxTable07, strFilingStatus, dblAnnualWages, False)
        dblCalculatedTax = FormatNumber(dblAnnualFWT / numPayPeriods, 2)

        Return dblCalculatedTax

    End Function

    ''' <summary>
    ''' Uses table09 for every filing status, subtracts only a standard deduction with no exemption
    ''' step, and reads the rates from StateTaxTable08. The result is rounded to cents.
    ''' </summary>
    Private Function KY_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                      , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                      , ByVal dblWages As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblAnnualFWT As Decimal = 0
        Dim dblCalculatedTax As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable09

        dblAnnualWages = dblWages * numPayPeriods
        dblAnnualWages = dblAnnualWages - GetStandardDeduction(xml_doc, nsm, 2, strFilingStatus)

        dblAnnualFWT = GetTaxRate(xml_doc, nsm, 3, USER_SETTINGS.fs_StateTaxTable08, strFilingStatus, dblAnnualWages, False)
        dblCalculatedTax = FormatNumber(dblAnnualFWT / numPayPeriods, 2)

        Return dblCalculatedTax

    End Function

    ''' <summary>
    ''' Statuses 0 and 3 share table01 and the rest use table02 for the rate column in
    ''' StateTaxTable09. The exemption allowance always comes from table11, and the result is
    ''' rounded to whole dollars.
    ''' </summary>
    Private Function KS_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                          , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                          , ByVal dblWages As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblAnnualFWT As Decimal = 0
        Dim dblCalculatedTax As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        Select Case intFilingStatus
            Case 0, 3
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable01
            Case Else
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable02
        End Select

        dblAnnualWages = dblWages * numPayPeriods

        If intStateExempt > 0 Then
            dblAnnualWages = dblAnnualWages - GetExemptionAllowance(xml_doc, nsm, 1, USER_SETTINGS.fs_EmployeeTaxTable11) * intStateExempt
        End If

        dblAnnualFWT = GetTaxRate(xml_doc, nsm, 2, USER_SETTINGS.fs_StateTaxTable09, strFilingStatus, dblAnnualWages, False)
        dblCalculatedTax = FormatNumber(dblAnnualFWT / numPayPeriods, 0)

        Return dblCalculatedTax

    End Function

    ''' <summary>
    ''' Follows the same pattern as KS_CalculateStateTax but reads the exemption allowance for
    ''' table02 regardless of status, and the rates from StateTaxTable11. The result is rounded to
    ''' whole dollars.
    ''' </summary>
    Private Function ID_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                          , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                          , ByVal dblWages As Decimal) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblAnnualFWT As Decimal = 0
        Dim dblCalculatedTax As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        Select Case intFilingStatus
            Case 0, 3
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable01
            Case Else
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable02
        End Select

        dblAnnualWages = dblWages * numPayPeriods

        If intStateExempt > 0 Then
            dblAnnualWages = dblAnnualWages - GetExemptionAllowance(xml_doc, nsm, 1, USER_SETTINGS.fs_EmployeeTaxTable02) * intStateExempt
        End If

        dblAnnualFWT = GetTaxRate(xml_doc, nsm, 2, USER_SETTINGS.fs_StateTaxTable11, strFilingStatus, dblAnnualWages, False)
        dblCalculatedTax = FormatNumber(dblAnnualFWT / numPayPeriods, 0)

        Return dblCalculatedTax

    End Function

    ''' <summary>
    ''' Works per pay period: the low-income threshold, standard deduction, rate table and exemption
    ''' allowance are all looked up by strPayPeriod. Wages at or below the threshold yield zero tax.
    ''' Otherwise the deduction is subtracted, the tax is found, and the exemption allowance is
    ''' subtracted from the tax itself.
    ''' </summary>
    Private Function CA_NewCalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String _
                                          , ByVal intFilingStatus As String, ByVal intStateExempt As Integer _
                                          , ByVal dblWages As Decimal, ByVal strYear As String) As Decimal

        'Called from CalculateStateTax

        Dim strFilingStatus As String = String.Empty
        Dim strNodeFilingStatus As String = String.Empty
        Dim dblAnnualWages As Decimal = 0
        Dim dblLowIncomeAmount As Decimal = 0

        Dim numPayPeriods As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        dblAnnualWages = dblWages * numPayPeriods

        ' Statuses 0 and 2 share table01. Status 1 picks a different node when there are two or
        ' more exemptions. Any value outside 0 to 3 leaves both status strings empty.
        Select Case intFilingStatus
            Case 0, 2
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable01
                strNodeFilingStatus = USER_SETTINGS.fs_EmployerStateTaxTable19
            Case 1
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable02
                strNodeFilingStatus = IIf(intStateExempt < 2, USER_SETTINGS.fs_EmployerStateTaxTable20, _
                                          USER_SETTINGS.fs_EmployerStateTaxTable21)
            Case 3
                strFilingStatus = USER_SETTINGS.fs_EmployeeTaxTable03
                strNodeFilingStatus = USER_SETTINGS.fs_EmployerStateTaxTable22
        End Select

        dblLowIncomeAmount = GetLowIncome(xml_doc, nsm, strPayPeriod, strNodeFilingStatus)

        ' The comparison uses the period wages, not the annualized amount, because the threshold
        ' was looked up per pay period.
        If dblWages > dblLowIncomeAmount Then

            ' From here the variable holds the period wages less the per-period standard
            ' deduction, replacing the annualized value.
            dblAnnualWages = dblWages - CA_GetStandardDeduction(xml_doc, nsm, strPayPeriod, strNodeFilingStatus)

            ' The year test only chooses whether True or False is passed as GetTaxRate's last
            ' argument. Both calls otherwise pass identical arguments, with strPayPeriod in the
            ' table position.
            If Val(strYear > 2023) Then
                dblAnnualWages = GetTaxRate(xml_doc, nsm, 5, strPayPeriod, strFilingStatus, dblAnnualWages, True)
            Else
                dblAnnualWages = GetTaxRate(xml_doc, nsm, 5, strPayPeriod, strFilingStatus, dblAnnualWages, False)
            End If

            ' The exemption allowance is looked up by the exemption count as text and subtracted
            ' from the tax rather than from the wages. Nothing limits the result at zero.
            dblAnnualWages = dblAnnualWages - CA_GetExemptionAllowance(xml_doc, nsm, strPayPeriod, intStateExempt.ToString())

        Else
            dblAnnualWages = 0
        End If

        ' The per-period tax is returned rounded to cents.
        Return FormatNumber(dblAnnualWages, 2)

    End Function

End Module
