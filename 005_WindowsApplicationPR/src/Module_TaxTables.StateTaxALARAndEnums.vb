' Looks up values in an XML tax-table document by table id and computes a per-period state tax.
' Every lookup builds an XPath from its arguments, selects nodes with the caller's namespace
' manager and parses attribute values as Decimal, returning zero when nothing matches.
' AL_CalculateStateTax annualizes the period wages and subtracts several deductions: the standard
' deduction from table 1, annualized federal withholding and, with exemptions, a personal amount
' plus table 2's dependent amount. It then applies three graduated rates and divides the result
' back to one period. The enums at the end list tax kinds, federal filing-status codes and pre-tax
' limit kinds.
Imports System.Xml

Partial Module Module_TaxTables

    ''' <summary>
    ''' Returns the amount attribute of the table's annual_personal_credits node. When several nodes
    ''' match, each overwrites the previous one, so the last wins; when none match the result stays
    ''' zero.
    ''' </summary>
    Private Function AR_GetAnnualPersonalCredits(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, _
                                                 ByVal intTableID As Integer) As Decimal

        AR_GetAnnualPersonalCredits = 0
        Dim strXPath As String = String.Empty
        Dim nodes As XmlNodeList
        Dim node As XmlNode
        strXPath = "tables/table[@id=" & intTableID & "]/annual_personal_credits"
        nodes = xml_doc.SelectNodes(strXPath, nsm)
        For Each node In nodes
            AR_GetAnnualPersonalCredits = Decimal.Parse(node.Attributes("amount").Value)
        Next node

    End Function

    ''' <summary>
    ''' Same lookup pattern as AR_GetAnnualPersonalCredits, but on the table's rate node; the amount
    ''' attribute is returned as stored, without scaling it to a fraction.
    ''' </summary>
    Private Function OH_GetWithholdingTaxRate(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, _
                                              ByVal intTableID As Integer) As Decimal

        OH_GetWithholdingTaxRate = 0
        Dim strXPath As String = String.Empty
        Dim nodes As XmlNodeList
        Dim node As XmlNode
        strXPath = "tables/table[@id=" & intTableID & "]/rate"
        nodes = xml_doc.SelectNodes(strXPath, nsm)
        For Each node In nodes
            OH_GetWithholdingTaxRate = Decimal.Parse(node.Attributes("amount").Value)
        Next node

    End Function

    Private Function AR_GetTaxRate(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, _
                                   ByVal intTableID As Integer, ByVal strPeriod As String, _
                                   ByVal dblWages As Decimal) As Decimal

        Dim strXPath As String = String.Empty
        Dim nodes As XmlNodeList
        Dim node As XmlNode
        Dim cnodes As XmlNodeList
        Dim cnode As XmlNode
        Dim dblAmount As Decimal = 0

        Dim dblExcessAmount As Decimal = 0
        Dim dblRate As Decimal = 0
        Dim dblLowerLimit As Decimal = 0
        Dim dblUpperLimit As Decimal = 0
        ' Each element under brackets is a group whose children are bracket entries; strPeriod
        ' must match the pay_period type attribute exactly.
        strXPath = "tables/table[@id=" & intTableID & "]/pay_period[@type='" & strPeriod & "']/brackets/*"
        nodes = xml_doc.SelectNodes(strXPath, nsm)
        For Each node In nodes
            cnodes = node.ChildNodes
            For Each cnode In cnodes
                ' A "not_over" entry is taken without comparing wages, so its position among the
                ' children decides when it applies.
                If cnode.Attributes("type").Value = "not_over" Then
                    dblExcessAmount = Decimal.Parse(cnode.Attributes("amount").Value)
                    dblRate = Decimal.Parse(cnode.Attributes("rate").Value)
                    ' Exit For leaves only the child loop, so a later bracket group can still
                    ' overwrite the rate and amount.
                    Exit For
                Else
                    dblLowerLimit = Decimal.Parse(cnode.Attributes("lower_limit").Value)
                    dblUpperLimit = Decimal.Parse(cnode.Attributes("upper_limit").Value)
                    ' Both limits are inclusive here, while the AL range lookups treat the lower
                    ' limit as exclusive.
                    If dblWages >= dblLowerLimit And dblWages <= dblUpperLimit Then
                        dblExcessAmount = Decimal.Parse(cnode.Attributes("amount").Value)
                        dblRate = Decimal.Parse(cnode.Attributes("rate").Value)
                        Exit For
                    End If
                End If
            Next cnode
        Next node

        ' Rate is a percentage and amount is subtracted from the product, then the result is
        ' rounded to whole units; e.g. wages 5000, rate 4 and amount 50 give 200 - 50 = 150.
        dblAmount = FormatNumber(((dblWages * dblRate) / 100) - dblExcessAmount, 0)
        AR_GetTaxRate = dblAmount
    End Function

    Private Function AL_CalculateStateTax(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, ByVal strPayPeriod As String, _
                                          ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal, ByVal dblFWTAmount As Decimal) As Decimal

        Dim strMaritalStatus As String = String.Empty
        Dim intPayPeriod As Decimal
        Dim dblDeductions, dblStateTax As Decimal
        AL_CalculateStateTax = 0
        dblStateTax = 0
        Dim intPayPeriodNum As Integer
        ' All band thresholds below are annual, so wages are scaled up to a year here and the tax
        ' is scaled back down at the end.
        intPayPeriodNum = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        intPayPeriod = dblWages * intPayPeriodNum

        ' intFilingStatus is a String compared with numbers, so VB converts it; codes 0 to 3 map
        ' to the table's marital_status type keys.
        Select Case intFilingStatus
            Case 0
                'Filing Status - Married
                strMaritalStatus = "mfj"
            Case 1
                'Filing Status - Single
                strMaritalStatus = "s"
            Case 2
                'Filing Status - Married filing separately
                strMaritalStatus = "mfs"
            Case 3
                'Filing Status - Head of Household
                strMaritalStatus = "hh"
        End Select

        dblDeductions = AL_GetStandardDeduction(xml_doc, nsm, 1, strMaritalStatus, intPayPeriod)
        ' Federal withholding for the period is annualized and rounded to whole units before it
        ' reduces taxable income.
        dblDeductions = dblDeductions + FormatNumber(dblFWTAmount * intPayPeriodNum, 0)

        If intStateExempt > 0 Then

            ' Personal exemption is 1500 for codes 0 and 2 and 3000 for any other status.
            Select Case intFilingStatus
                Case 0, 2
                    'Filing Status - Married, Married filing separately
                    dblDeductions = dblDeductions + 1500
                Case Else
                    dblDeductions = dblDeductions + 3000
            End Select

            ' The dependent amount from table 2 is chosen by annual wages and multiplied by the
            ' exemption count.
            dblDeductions = dblDeductions + (AL_GetDependentsAmount(xml_doc, nsm, 2, intPayPeriod) * intStateExempt)

        End If

        ' From here dblDeductions holds annual taxable income. A negative value is treated as
        ' zero, so no negative tax results.
        dblDeductions = intPayPeriod - dblDeductions
        If dblDeductions < 0 Then dblDeductions = 0

        ' Single filers with exemptions get bands twice as wide as all other cases: 2% up to 1000,
        ' 4% on the next 5000 and 5% above; 20 and 200 are the full tax of the two lower bands.
        If intStateExempt > 0 And intFilingStatus = 1 Then

            If dblDeductions < 1000 Then
                dblStateTax = (dblDeductions * 2) / 100
            Else
                dblStateTax = 20
                dblDeductions = dblDeductions - 1000
                If dblDeductions < 5000 Then
                    dblStateTax = dblStateTax + ((dblDeductions * 4) / 100)
                Else
                    dblDeductions = dblDeductions - 5000
                    ' Example: taxable 10000 gives 20 + 200 + 4000 × 5% = 420 a year.
                    dblStateTax = dblStateTax + 200.0 + ((dblDeductions * 5) / 100)
                End If
            End If

        Else
            ' Other cases use bands of 500 and 2500; e.g. taxable 2000 gives 10 + 1500 × 4% = 70.
            If dblDeductions < 500 Then
                dblStateTax = (dblDeductions * 2) / 100
            Else
                dblStateTax = 10
                dblDeductions = dblDeductions - 500
                If dblDeductions < 2500 Then
                    dblStateTax = dblStateTax + ((dblDeductions * 4) / 100)
                Else
                    dblDeductions = dblDeductions - 2500
                    dblStateTax = dblStateTax + 100.0 + ((dblDeductions * 5) / 100)
                End If
            End If
        End If

        ' This is Decimal division, so a period count of zero throws here.
        dblStateTax = dblStateTax / intPayPeriodNum
        AL_CalculateStateTax = dblStateTax

    End Function

    Private Function AL_GetStandardDeduction(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, _
                                             ByVal intTableID As Integer, ByVal strMaritalStatus As String, _
                                             ByVal dblWages As Decimal) As Decimal

        AL_GetStandardDeduction = 0
        Dim strXPath As String = String.Empty
        Dim dblLow_Limit, dblHigh_Limit As Decimal
        Dim nodes As XmlNodeList
        Dim node As XmlNode
        Dim cnodes As XmlNodeList
        Dim cnode As XmlNode

        ' The lower limit is exclusive and the upper inclusive, so wages equal to a boundary fall
        ' in the lower range; when no range matches the result stays zero.
        strXPath = "tables/table[@id=" & intTableID & "]/marital_status[@type='" & strMaritalStatus & "']/deduction_range/*"
        nodes = xml_doc.SelectNodes(strXPath, nsm)

        For Each node In nodes

            cnodes = node.ChildNodes

            For Each cnode In cnodes

                If cnode.Attributes("type").Value = "not_over" Then
                    AL_GetStandardDeduction = Decimal.Parse(cnode.Attributes("amount").Value)
                    Exit For
                Else
                    dblLow_Limit = Decimal.Parse(cnode.Attributes("lower_limit").Value)
                    dblHigh_Limit = Decimal.Parse(cnode.Attributes("upper_limit").Value)
                    If dblWages > dblLow_Limit And dblWages <= dblHigh_Limit Then
                        AL_GetStandardDeduction = Decimal.Parse(cnode.Attributes("amount").Value)
                        Exit For
                    End If
                End If

            Next cnode

        Next node

    End Function

    Private Function AL_GetDependentsAmount(ByVal xml_doc As System.Xml.XmlDocument, ByVal nsm As System.Xml.XmlNamespaceManager, _
                                             ByVal intTableID As Integer, ByVal dblWages As Decimal) As Decimal

        AL_GetDependentsAmount = 0
        Dim strXPath As String = String.Empty
        Dim dblLow_Limit, dblHigh_Limit As Decimal
        Dim nodes As XmlNodeList
        Dim node As XmlNode
        Dim cnodes As XmlNodeList
        Dim cnode As XmlNode

        ' Same range search as AL_GetStandardDeduction, but with no marital-status level in the
        ' path.
        strXPath = "tables/table[@id=" & intTableID & "]/amount_range/*"
        nodes = xml_doc.SelectNodes(strXPath, nsm)

        For Each node In nodes

            cnodes = node.ChildNodes

            For Each cnode In cnodes

                If cnode.Attributes("type").Value = "not_over" Then
                    AL_GetDependentsAmount = Decimal.Parse(cnode.Attributes("amount").Value)
                    Exit For
                Else
                    dblLow_Limit = Decimal.Parse(cnode.Attributes("lower_limit").Value)
                    dblHigh_Limit = Decimal.Parse(cnode.Attributes("upper_limit").Value)
                    If dblWages > dblLow_Limit And dblWages <= dblHigh_Limit Then
                        AL_GetDependentsAmount = Decimal.Parse(cnode.Attributes("amount").Value)
                        Exit For
                    End If
                End If

            Next cnode

        Next node

    End Function

    ''' <summary>
    ''' Members from FederalIncome on are aliases that share values with the underscored members, so
    ''' FederalIncome = _FederalWithholding is True; _StateUnemployment, _LocalOtherTax and
    ''' _EarnedIncomeCredit have no alias.
    ''' </summary>
    Public Enum CalculatedTaxes
        _FederalWithholding = 1
        _SocialSecurity = 2
        _Medicare = 3
        _StateWithholding = 4
        _StateUnemployment = 5
        _StateOther = 6
        _LocalTax = 7
        _LocalOtherTax = 8
        _EarnedIncomeCredit = 9
        FederalIncome = _FederalWithholding
        Social_Security = _SocialSecurity
        Medicare = _Medicare
        State_Income = _StateWithholding
        State_Other = _StateOther
        Local_Income = _LocalTax
    End Enum

    ' Filing statuses as the federal tax table codes them (Code 4 to 7).
    Public Enum _FilingStatusTypes
        single_or_married_filing_separately = 4
        married_filing_jointly = 5
        head_of_household = 6
        qualifying_surviving_spouse = 7
    End Enum

    Public Enum PreTaxTypeLimit
        _401K = 1
        _401KOver50 = 2
        _SimpleIRA = 3
        ''' <summary>
        ''' Shares value 2 with _401KOver50, so the two members compare equal and cannot be told
        ''' apart at run time.
        ''' </summary>
        _SimpleIRAOver50 = 2
        EmployeeSocialSecurityTaxLimit = 4
        EmployerSocialSecurityTaxLimit = 5
        EmployerFuileTaxLimit = 6
    End Enum

End Module
