' Computes per-paycheck state income tax withholding for several states from tables in an
' XmlDocument that are read through shared lookup helpers. Most routines annualize wages by
' multiplying by the number of pay periods per year. They then apply exemptions or deductions, run
' the result through a bracket table with GetTaxRate, and divide back by the period count. The
' California routine is the exception and works on per-period amounts, passing strPayPeriod to its
' lookups. Each result is rounded with FormatNumber, whose string is converted back to Decimal on
' return.
Imports System.Xml

Partial Module Module_TaxTables

    Private Function CA_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                                      ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strNode As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim strStatus As String = String.Empty
        Dim strIncomeNode As String = String.Empty
        Dim strDeductionNode As String = String.Empty
        Dim strFWTAble As Decimal = 0.0
        Dim strStateTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim intNumOfFedExemption As Integer = 0.0

        ' Maps filing status to a rate-table node and a threshold/deduction key: 0 or 2 gives node
        ' "0" and key "64", 3 gives "2" and "73", and 1 gives node "1" with key "63" below two
        ' exemptions or "65" from two upward. Any other status leaves both strings empty for the
        ' lookups below.
        Select Case intFilingStatus
            Case 0, 2
                strNode = CStr("0")
                strPeriod = "64"
            Case 1
                strNode = CStr("1")
                strPeriod = CStr(IIf(intStateExempt < 2, "63", "65"))
            Case 3
                strNode = CStr("2")
                strPeriod = "73"
        End Select

        ' The low-income threshold is fetched first; wages at or below it produce zero tax without
        ' any further lookups.
        strFWTAble = GetLowIncome(xml_doc, nsm, strPayPeriod, strPeriod)

        If dblWages > strFWTAble Then
            ' Tax is charged on per-period wages minus the standard deduction. The exemption
            ' allowance is then subtracted from the computed tax itself, not from the wages,
            ' looked up by the exemption count as a string.
            strFWTAble = dblWages - CA_GetStandardDeduction(xml_doc, nsm, strPayPeriod, strPeriod)
            strStateTax = GetTaxRate(xml_doc, nsm, 5, strPayPeriod, strNode, strFWTAble, False)
            strStateTax = strStateTax - CA_GetExemptionAllowance(xml_doc, nsm, strPayPeriod, intStateExempt.ToString)
        Else
            strStateTax = 0.0
        End If

        ' Rounds to two decimals; the result can be negative when the exemption allowance exceeds
        ' the bracket tax.
        Return FormatNumber(strStateTax, 2)

    End Function

    Private Function CO_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                                      ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strNode As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim strIncomeNode As String = String.Empty
        Dim strExemption As Decimal = 0.0
        Dim strStateTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim intNumOfFedExemption As Integer = 0.0

        Dim strDeductionNode As String = String.Empty

        ' The period count is the divisor at the end, so GetNumberOfPayPeriodsPerYear must return
        ' a nonzero value or the Decimal division throws DivideByZeroException.
        intNumOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Status 1 selects bracket column "0"; every other status, including unexpected ones,
        ' selects "1".
        Select Case intFilingStatus
            Case 1
                strNode = CStr("0")
            Case Else
                strNode = CStr("1")
        End Select

        strStateTax = dblWages * intNumOfPayPeriodsPerYear

        ' Exemptions reduce annual taxable income linearly, e.g. 26,000 annual wages with 2
        ' exemptions at 4,000 each leaves 18,000 for the bracket lookup.
        If intStateExempt > 0 Then
            strExemption = GetExemptionAllowance(xml_doc, nsm, 1, "257")
            strStateTax = strStateTax - (strExemption * intStateExempt)
        End If

        strStateTax = GetTaxRate(xml_doc, nsm, 2, "262", strNode, strStateTax, False)
        Dim strTax1 As Decimal
        ' A zero-digit FormatNumber rounds the per-period tax to whole units, unlike the
        ' two-decimal rounding used by the other states here.
        strTax1 = FormatNumber((strStateTax / intNumOfPayPeriodsPerYear), 0)

        Return strTax1

    End Function
    Private Function CO_NewCalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                                ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strNode As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim strIncomeNode As String = String.Empty
        Dim strExemption As Decimal = 0.0
        Dim strStateTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim intNumOfFedExemption As Integer = 0.0

        Dim strDeductionNode As String = String.Empty

        intNumOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        strStateTax = dblWages * intNumOfPayPeriodsPerYear
        ' Filing status chooses which exemption-allowance entry applies; statuses other than 0 and
        ' 1 share node "279".
        Select Case intFilingStatus
            Case 0
                strNode = "276"
            Case 1
                strNode = "270"
            Case Else
                strNode = "279"

        End Select
        ' The allowance is subtracted once, whatever intStateExempt is; the exemption count is not
        ' used in this version.
        strStateTax = strStateTax - (GetExemptionAllowance(xml_doc, nsm, 1, strNode))
        ' The bracket lookup uses the fixed keys "282" and "265" for every filing status, so
        ' status affects only the allowance above.
        strStateTax = GetTaxRate(xml_doc, nsm, 2, "282", "265", strStateTax, False)
        Dim strTax1 As Decimal
        strTax1 = FormatNumber((strStateTax / intNumOfPayPeriodsPerYear), 0)

        Return strTax1

    End Function

    Private Function IA_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                                 ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal, ByVal dblFWTAmount As Decimal) As Decimal
        Dim strNode As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim strIncomeNode As String = String.Empty
        Dim strExemption As Decimal = 0.0
        Dim strStateTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim intNumOfFedExemption As Integer = 0.0

        Dim strDeductionNode As String = String.Empty

        intNumOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Federal withholding already computed for the period is removed before annualizing, e.g.
        ' (1,000 - 120) × 26 = 22,880.
        strStateTax = (dblWages - dblFWTAmount) * intNumOfPayPeriodsPerYear

        ' More than one exemption selects the larger-household standard deduction key "41"; zero
        ' or one selects "38".
        If intStateExempt > 1 Then
            strStateTax = strStateTax - (GetStandardDeduction(xml_doc, nsm, 2, "41"))
        Else
            strStateTax = strStateTax - (GetStandardDeduction(xml_doc, nsm, 2, "38"))
        End If

        ' strPeriod is never assigned here, so the bracket lookup always receives an empty string
        ' as its node.
        strStateTax = GetTaxRate(xml_doc, nsm, 3, "42", strPeriod, strStateTax, False)

        ' The per-exemption allowance is a credit against computed annual tax, applied after the
        ' bracket lookup rather than before it.
        If intStateExempt > 0 Then
            strExemption = GetExemptionAllowance(xml_doc, nsm, 1, "25")
            strStateTax = strStateTax - (strExemption * intStateExempt)
        End If

        Dim strTax1 As Decimal
        strTax1 = FormatNumber((strStateTax / intNumOfPayPeriodsPerYear), 2)

        Return strTax1

    End Function
    Private Function NEW_IA_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                               ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strNode As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim strIncomeNode As String = String.Empty
        Dim strExemption As Decimal = 0.0
        Dim strStateTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim intNumOfFedExemption As Integer = 0.0

        Dim strDeductionNode As String = String.Empty

        intNumOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        ' Same flow as IA_CalculateStateTax but without subtracting federal withholding, and with
        ' deduction key "17" or "40" and bracket/credit keys "57" and "62".
        strStateTax = dblWages * intNumOfPayPeriodsPerYear

        If intStateExempt > 1 Then
            strStateTax = strStateTax - (GetStandardDeduction(xml_doc, nsm, 2, "17"))
        Else
            strStateTax = strStateTax - (GetStandardDeduction(xml_doc, nsm, 2, "40"))
        End If

        strStateTax = GetTaxRate(xml_doc, nsm, 3, "57", strPeriod, strStateTax, False)

        If intStateExempt > 0 Then
            strExemption = GetExemptionAllowance(xml_doc, nsm, 1, "62")
            strStateTax = strStateTax - (strExemption * intStateExempt)
        End If

        Dim strTax1 As Decimal
        strTax1 = FormatNumber((strStateTax / intNumOfPayPeriodsPerYear), 2)

        Return strTax1

    End Function
    Private Function IA_CalculateStateTax_2026(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                              ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strNode As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim strIncomeNode As String = String.Empty
        Dim strExemption As Decimal = 0.0
        Dim strStateTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim intNumOfFedExemption As Integer = 0.0

        Dim strDeductionNode As String = String.Empty

        intNumOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        strStateTax = dblWages * intNumOfPayPeriodsPerYear

        ' The deduction key comes from filing status instead of exemption count: 1 uses "17", 3
        ' uses "70", and any other status uses "40".
        Select Case intFilingStatus
            Case 1
                strStateTax = strStateTax - (GetStandardDeduction(xml_doc, nsm, 2, "17"))
            Case 3
                strStateTax = strStateTax - (GetStandardDeduction(xml_doc, nsm, 2, "70"))
            Case Else
                strStateTax = strStateTax - (GetStandardDeduction(xml_doc, nsm, 2, "40"))
        End Select


        strStateTax = GetTaxRate(xml_doc, nsm, 3, "57", strPeriod, strStateTax, False)

        ' The credit per exemption is subtracted from annual tax before dividing back to the pay
        ' period.
        If intStateExempt > 0 Then
            strExemption = GetExemptionAllowance(xml_doc, nsm, 1, "62")
            strStateTax = strStateTax - (strExemption * intStateExempt)
        End If

        Dim strTax1 As Decimal
        strTax1 = FormatNumber((strStateTax / intNumOfPayPeriodsPerYear), 2)

        Return strTax1

    End Function
    Private Function HI_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                               ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal) As Decimal
        Dim strNode As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim strIncomeNode As String = String.Empty
        Dim strExemption As Decimal = 0.0
        Dim strStateTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim intNumOfFedExemption As Integer = 0.0

        Dim strDeductionNode As String = String.Empty

        intNumOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        ' Statuses 0 and 3 share bracket column "0"; all others use "2".
        Select Case intFilingStatus
            Case 0, 3
                strNode = CStr("0")
            Case Else
                strNode = CStr("2")
        End Select

        strStateTax = dblWages * intNumOfPayPeriodsPerYear

        ' The exemption amount is multiplied by the count and removed from annual income before
        ' the bracket lookup.
        If intStateExempt > 0 Then
            strExemption = GetExemptionAllowance(xml_doc, nsm, 1, "80")
            strStateTax = strStateTax - (strExemption * intStateExempt)
        End If

        strStateTax = GetTaxRate(xml_doc, nsm, 2, "77", strNode, strStateTax, False)

        Dim strTax1 As Decimal
        strTax1 = FormatNumber((strStateTax / intNumOfPayPeriodsPerYear), 2)

        Return strTax1

    End Function


    Private Function CT_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                                 ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal, ByVal strAUX As String) As Decimal

        Dim strNode As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim strIncomeNode As String = String.Empty
        Dim strStateTaxDE As Decimal = 0.0
        Dim strStateTax As Decimal = 0.0
        Dim strCreditRate As Decimal = 0.0
        Dim strBaseRate As Decimal = 0.0
        Dim strCreditAllowance As Decimal = 0.0
        Dim strIncomeBeforeCredit As Decimal = 0.0
        Dim strAdditionalCredit1 As Decimal = 0.0
        Dim dblBaseTax As Decimal = 0.0
        Dim dblAdditionalCredit As Decimal = 0.0
        Dim dblSurtaxGross As Decimal = 0.0
        Dim dblTotalAnnualTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim intNumOfFedExemption As Integer = 0.0
        Dim strDeductionNode As String = String.Empty
        Dim strMaritalStatus As String = String.Empty
        Dim strTranCode As String = String.Empty
        Dim dblTranCode As Decimal = 0.0
        Dim strTax1 As Decimal = 0.0

        ' The auxiliary code, case-insensitive, selects the table column; unrecognized codes fall
        ' back to "N".
        Select Case strAUX.ToUpper
            Case "M4", "SM", "MP", "ME", "C"
                strMaritalStatus = strAUX.ToUpper
            Case Else
                strMaritalStatus = "N"
        End Select

        ' Code "C" returns immediately, giving the Decimal default of zero withholding.
        If strMaritalStatus = "C" Then Exit Function

        intNumOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        strStateTaxDE = dblWages * intNumOfPayPeriodsPerYear

        If strMaritalStatus <> "C" Then
            ' The first table returns an annual exemption amount for the status, which is
            ' subtracted from annualized wages to give the income used for the base tax.
            strIncomeBeforeCredit = strStateTaxDE - (GetTaxRate(xml_doc, nsm, 1, "1000", strMaritalStatus, strStateTaxDE, False))
        Else
            strIncomeBeforeCredit = strStateTaxDE
        End If

        ' When exemptions cover all income, strTax1 stays zero and no further tables are read.
        If strIncomeBeforeCredit > 0 Then

            ' M4, SM and MP are read from the shared column "330" in the base-tax table; other
            ' codes use their own column.
            Select Case strMaritalStatus
                Case "M4", "SM", "MP"
                    dblBaseTax = GetTaxRate(xml_doc, nsm, 2, "1010", "330", strIncomeBeforeCredit, False)

                Case Else

                    dblBaseTax = GetTaxRate(xml_doc, nsm, 2, "1010", strMaritalStatus, strIncomeBeforeCredit, False)

            End Select

            ' Only M4 and SM are redirected to column "331" for the additional amount; MP keeps
            ' its own column here, unlike the base-tax and surtax lookups.
            Select Case strMaritalStatus
                Case "M4", "SM"
                    ' The additional and surtax amounts are looked up against gross annual wages,
                    ' not the post-exemption income used for the base tax.
                    dblAdditionalCredit = GetTaxRate(xml_doc, nsm, 3, "1018", "331", strStateTaxDE, False)

                Case Else
                    dblAdditionalCredit = GetTaxRate(xml_doc, nsm, 3, "1018", strMaritalStatus, strStateTaxDE, False)

            End Select

            Select Case strMaritalStatus
                Case "M4", "SM", "MP"
                    dblSurtaxGross = GetTaxRate(xml_doc, nsm, 4, "1026", "331", strStateTaxDE, False)

                Case Else
                    dblSurtaxGross = GetTaxRate(xml_doc, nsm, 4, "1026", strMaritalStatus, strStateTaxDE, False)

            End Select

            ' Every status except M4 applies a percentage credit from table 5 to the summed tax,
            ' e.g. a sum of 2,000 with a rate of 25 gives 2,000 × 0.75 = 1,500. M4 takes the sum
            ' unchanged.
            If strMaritalStatus <> "M4" Then
                dblTotalAnnualTax = (dblBaseTax + dblAdditionalCredit + dblSurtaxGross) * (1 - (GetTaxRate(xml_doc, nsm, 5, "1034", strMaritalStatus, strStateTaxDE, False) / 100))
            Else
                dblTotalAnnualTax = dblBaseTax + dblAdditionalCredit + dblSurtaxGross
            End If

            strTax1 = FormatNumber((dblTotalAnnualTax / intNumOfPayPeriodsPerYear), 2)
        End If

        Return strTax1

    End Function

    Private Function NJ_CalculateStateTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, _
                              ByVal intFilingStatus As String, ByVal intStateExempt As Integer, ByVal dblWages As Decimal, ByVal strAUX As String) As Decimal
        Dim strStateTax As Decimal = 0.0
        Dim intNumOfPayPeriodsPerYear As Integer = 0.0
        Dim strMaritalStatus As String = ""
        Dim strState1 As Decimal = 0.0

        ' Unlike the Connecticut routine, "C" is kept as its own column here and is not treated as
        ' a request for zero tax.
        Select Case strAUX.ToUpper
            Case "M4", "SM", "MP", "C"
                strMaritalStatus = strAUX.ToUpper()
            Case Else
                strMaritalStatus = "N"
        End Select

        intNumOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        strStateTax = dblWages * intNumOfPayPeriodsPerYear

        ' Each exemption removes one allowance from annual wages before the bracket lookup keyed
        ' by the marital code.
        If intStateExempt > 0 Then
            strStateTax = strStateTax - (GetExemptionAllowance(xml_doc, nsm, 1, "441") * intStateExempt)
        End If
        strStateTax = GetTaxRate(xml_doc, nsm, 2, "442", strMaritalStatus, strStateTax, False)
        ' The annual tax is spread evenly across pay periods and rounded to two decimals.
        strState1 = FormatNumber(strStateTax / intNumOfPayPeriodsPerYear, 2)

        Return strState1
    End Function


End Module
