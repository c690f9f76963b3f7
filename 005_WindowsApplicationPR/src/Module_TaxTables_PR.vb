' Reads payroll tax figures from XML tax-table documents with XPath and computes withholding
' amounts from them. Each lookup builds an XPath string from its arguments, selects nodes through
' the supplied namespace manager, and returns an attribute of the last matching node, or 0 when
' nothing matches. The two bracket calculators scan the child rows of a tax node and take the
' first usable row. They then compute (wages − BaseWage) × Rate / 100 + BaseAmount.
' GetNewFederalTaxRate annualizes per-period wages, subtracts allowance amounts obtained from
' GetFederalAdjustedAmount, applies the annual brackets and divides the tax back to one pay
' period.
Imports C1.C1Pdf

Partial Module Module_TaxTables

#Region "General Purpose Functions"

    ''' <summary>
    ''' Selects Tax nodes by table ID and marital status. Because the loop overwrites the result,
    ''' the last match wins. A matched node without a StandardDeduction attribute raises an
    ''' exception rather than returning 0.
    ''' </summary>
    Private Function GetStandardDeduction(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, intTableID As Integer, strMaritalStatus As String) As Decimal

        Dim dblResult As Decimal = 0
        Dim strPath As String = String.Empty

        ' The table ID goes in unquoted, so it is compared as a number. The marital status sits
        ' inside single quotes, so it must not itself contain a single quote.
        strPath = "AmericanTaxTable/Tables/Table[@ID=" & CStr(intTableID) & "]/Tax[@MaritalStatus='" & strMaritalStatus & "']"

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

        For Each node As Xml.XmlNode In resultNodes
            dblResult = Decimal.Parse(node.Attributes("StandardDeduction").Value)
        Next

        Return dblResult

    End Function

    ''' <summary>
    ''' Uses the same node path as GetStandardDeduction, so both values come from the same Tax
    ''' element and differ only in the attribute read.
    ''' </summary>
    Private Function GetExemptionAllowance(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, intTableID As Integer, strMaritalStatus As String) As Decimal

        Dim dblResult As Decimal = 0
        Dim strPath As String = String.Empty

        strPath = "AmericanTaxTable/Tables/Table[@ID=" & CStr(intTableID) & "]/Tax[@MaritalStatus='" & strMaritalStatus & "']"

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

        For Each node As Xml.XmlNode In resultNodes
            dblResult = Decimal.Parse(node.Attributes("ExemptionAllowance").Value)
        Next

        Return dblResult

    End Function

    ''' <summary>
    ''' California rows are keyed by pay-period name instead of table ID. The doubled quotes produce
    ''' double-quoted XPath literals around both arguments.
    ''' </summary>
    Private Function CA_GetStandardDeduction(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, strPeriod As String, strMaritalStatus As String) As Decimal

        Dim dblResult As Decimal = 0
        Dim strPath As String = String.Empty

        strPath = "CaliforniaTaxTable/Tables/TaxBracket/PayPeriods/PayPeriod[@Name=""" & strPeriod & """]/Tax[@MaritalStatus=""" & strMaritalStatus & """]"

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

        For Each node As Xml.XmlNode In resultNodes
            dblResult = Decimal.Parse(node.Attributes("StandardDeduction").Value)
        Next

        Return dblResult

    End Function

    ''' <summary>
    ''' Reads Rate from every Tax child of the table. If several exist, the last one's rate is
    ''' returned.
    ''' </summary>
    Private Function GetStateRegularRate(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, intTableID As Integer) As Decimal

        Dim dblResult As Decimal = 0
        Dim strPath As String = String.Empty

        strPath = "StateRegularTaxTable/Tables/Table[@ID=" & CStr(intTableID) & "]/Tax"

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

        For Each node As Xml.XmlNode In resultNodes
            dblResult = Decimal.Parse(node.Attributes("Rate").Value)
        Next

        Return dblResult

    End Function

    Private Function CA_GetExemptionAllowance(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, strPeriod As String, strAllowances As String) As Decimal

        Dim curResult As Decimal = 0
        Dim strPath As String = String.Empty
        Dim intAllowance As Integer = 1 'California state Exemption Allowance Amount.

        ' Counts up to 10 select the Allowances row whose ID equals the count, and the multiplier
        ' stays 1. Larger counts use row 11 multiplied by the count. For example, "3" returns row
        ' 3's amount × 1, while "12" returns row 11's amount × 12. A non-numeric string makes
        ' Integer.Parse throw.
        If Integer.Parse(strAllowances) > 10 Then
            strPath = "CaliforniaTaxTable/Tables/TaxBracket/PayPeriods/PayPeriod[@Name=""" & strPeriod & """]/Allowances[@ID=""11""]"
            intAllowance = Integer.Parse(strAllowances)
        Else
            strPath = "CaliforniaTaxTable/Tables/TaxBracket/PayPeriods/PayPeriod[@Name=""" & strPeriod & """]/Allowances[@ID=""" & strAllowances & """]"
        End If

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

        Dim nd_node As Xml.XmlNode
        For Each nd_node In resultNodes
            curResult = Decimal.Parse(nd_node.Attributes("AllowanceAmount").Value) * intAllowance
        Next

        Return curResult

    End Function

    ''' <summary>
    ''' Computes bracket tax on dblWages. With the annual flag, annual table figures are first
    ''' scaled down to one pay period. Bracket rows with no match leave all factors at 0, which
    ''' gives a result of 0.
    ''' </summary>
    Private Function GetTaxRate(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, intTableID As Integer, strPayPeriod As String, strMaritalStatus As String, dblWages As Decimal, Optional blnFlagUsePayPeriodWithAnnualTable As Boolean = False) As Decimal

        Dim dblResult As Decimal = 0
        Dim strPath As String = String.Empty
        Dim dblBaseAmount As Decimal = 0
        Dim dblTaxRate As Decimal = 0
        Dim dblWageBaseFrom As Decimal = 0
        Dim dblWageBaseTo As Decimal = 0
        Dim dblBaseWageAmount As Decimal = 0
        Dim intNumberOfPayPeriodsPerYear As Integer
        ' Both strings are inserted without quotes, so each must already form a valid XPath
        ' operand such as a number or a quoted literal. The annual path skips the PayPeriod level.
        If blnFlagUsePayPeriodWithAnnualTable Then
            strPath = "AmericanTaxTable/Tables/Table[@ID=" & intTableID & "]/Tax[@MaritalStatus=" & strMaritalStatus & "]"
        Else
            strPath = "AmericanTaxTable/Tables/Table[@ID=" & CStr(intTableID) & "]/Tax[@PayPeriod=" & strPayPeriod & "]/Status[@MaritalStatus=" & strMaritalStatus & "]"
        End If

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)
        If blnFlagUsePayPeriodWithAnnualTable Then
            ' Annual BaseWage, BaseAmount and range limits are divided by periods per year and
            ' rounded to cents, so that they compare with per-period wages. For example, a
            ' WageFrom of 52000 on a 52-period schedule becomes 1000.00.
            intNumberOfPayPeriodsPerYear = GetNumberOfPayPeriodsPerYear(strPayPeriod)
            For Each node1 As Xml.XmlNode In resultNodes
                Dim nodes As Xml.XmlNodeList = node1.ChildNodes
                For Each node As Xml.XmlNode In nodes

                    ' A row marked NoExemptionRange "False" is taken without any wage check and
                    ' ends the inner scan. Exit For leaves only the inner loop, so a later
                    ' matching Tax node can still overwrite the values.
                    If node.Attributes("NoExemptionRange").Value = "False" Then
                        dblBaseWageAmount = FormatNumber(Decimal.Parse(node.Attributes("BaseWage").Value) / intNumberOfPayPeriodsPerYear, 2)
                        dblTaxRate = Decimal.Parse(node.Attributes("Rate").Value)
                        dblBaseAmount = FormatNumber(Decimal.Parse(node.Attributes("BaseAmount").Value) / intNumberOfPayPeriodsPerYear, 2)
                        Exit For
                    Else
                        dblWageBaseFrom = FormatNumber(Decimal.Parse(node.Attributes("WageFrom").Value) / intNumberOfPayPeriodsPerYear, 2)
                        dblWageBaseTo = FormatNumber(Decimal.Parse(node.Attributes("WageTo").Value) / intNumberOfPayPeriodsPerYear, 2)
                        ' The lower bound is exclusive and the upper bound inclusive. Wages
                        ' exactly equal to WageFrom therefore fall into the preceding row.
                        If dblWages > dblWageBaseFrom And dblWages <= dblWageBaseTo Then
                            dblBaseWageAmount = FormatNumber(Decimal.Parse(node.Attributes("BaseWage").Value) / intNumberOfPayPeriodsPerYear, 2)
                            dblTaxRate = Decimal.Parse(node.Attributes("Rate").Value)
                            dblBaseAmount = FormatNumber(Decimal.Parse(node.Attributes("BaseAmount").Value) / intNumberOfPayPeriodsPerYear, 2)
                            Exit For
                        End If
                    End If

                Next
            Next
        Else
            For Each node1 As Xml.XmlNode In resultNodes
                Dim nodes As Xml.XmlNodeList = node1.ChildNodes
                For Each node As Xml.XmlNode In nodes

                    If node.Attributes("NoExemptionRange").Value = "False" Then
                        dblBaseWageAmount = Decimal.Parse(node.Attributes("BaseWage").Value)
                        dblTaxRate = Decimal.Parse(node.Attributes("Rate").Value)
                        dblBaseAmount = Decimal.Parse(node.Attributes("BaseAmount").Value)
                        Exit For
                    Else
                        dblWageBaseFrom = Decimal.Parse(node.Attributes("WageFrom").Value)
                        dblWageBaseTo = Decimal.Parse(node.Attributes("WageTo").Value)
                        If dblWages > dblWageBaseFrom And dblWages <= dblWageBaseTo Then
                            dblBaseWageAmount = Decimal.Parse(node.Attributes("BaseWage").Value)
                            dblTaxRate = Decimal.Parse(node.Attributes("Rate").Value)
                            dblBaseAmount = Decimal.Parse(node.Attributes("BaseAmount").Value)
                            Exit For
                        End If
                    End If

                Next
            Next
        End If

        ' Example: wages 500, BaseWage 400, Rate 10 and BaseAmount 20 give 100 × 0.10 + 20 =
        ' 30.00.
        dblResult = FormatNumber(((dblWages - dblBaseWageAmount) * (dblTaxRate / 100)) + dblBaseAmount, 2)

        Return dblResult

    End Function

    ''' <summary>
    ''' The path does not restrict the table ID, so a Deduction with this pay period in any table
    ''' can match. The last DeductionAmounts node found supplies the amount.
    ''' </summary>
    Friend Function GetFederalDeduction(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, strPayPeriod As String) As Decimal

        Dim dblResult As Decimal = 0
        Dim strPath As String = String.Empty

        strPath = "AmericanTaxTable/Tables/Table/Deduction[@PayPeriod=" & strPayPeriod & "]/DeductionAmounts"

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

        For Each node As Xml.XmlNode In resultNodes
            dblResult = Decimal.Parse(node.Attributes("Amount").Value)
        Next

        Return dblResult

    End Function

    ''' <summary>
    ''' The leading // lets the path match at any depth. Callers pass integer parameters here, which
    ''' become strings compared against the Eligibility attribute.
    ''' </summary>
    Private Function GetFederalAdjustedAmount(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, strStatus As String) As Decimal

        Dim dblResult As Decimal = 0
        Dim strPath As String = String.Empty

        strPath = "//AmericanTaxTable/Tables/Table/AllowancesAdjustment/AllowanceAmount[@Eligibility='" & strStatus & "']"

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

        For Each node As Xml.XmlNode In resultNodes
            dblResult = Decimal.Parse(node.Attributes("Amount").Value)
        Next

        Return dblResult

    End Function

    Private Function GetNonresidentFederalAdjustedAmount(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, strPayPeriod As String, blnBoxW4Step2 As Boolean, Optional strEmployeeDOH As String = "") As Decimal

        Dim dblResult As Decimal = 0
        Dim strPath As String = String.Empty
        Dim blnNeedOlderTable As Boolean = True

        ' An empty hire date keeps the older table. Otherwise the hire date is parsed with the
        ' current culture, while the cutoff is parsed with the invariant culture, and only dates
        ' before the cutoff select the older table.
        If strEmployeeDOH.Length > 0 Then
            blnNeedOlderTable = CBool(IIf(Date.Parse(strEmployeeDOH) < Date.Parse("12/31/2019", System.Globalization.CultureInfo.InvariantCulture), True, False))
        End If
        ' The Step 2 flag is checked first, so table 5 is used regardless of hire date. After
        ' that, the hire date chooses table 10 or table 15.
        If blnBoxW4Step2 Then
            strPath = "AmericanTaxTable/Tables/Table[@ID=5]/Deduction[@PayPeriod=" & strPayPeriod
        ElseIf blnNeedOlderTable Then
            strPath = "AmericanTaxTable/Tables/Table[@ID=10]/Deduction[@PayPeriod=" & strPayPeriod
        Else
            strPath = "AmericanTaxTable/Tables/Table[@ID=15]/Deduction[@PayPeriod=" & strPayPeriod
        End If

        Dim resultNodes As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

        For Each node As Xml.XmlNode In resultNodes
            dblResult = Decimal.Parse(node.Attributes("Amount").Value)
        Next

        Return dblResult

    End Function

    Friend Function GetNewFederalTaxRate(xml_doc As Xml.XmlDocument, nsm As Xml.XmlNamespaceManager, strPayPeriod As String, intMaritalStatus As Integer, dblWages As Decimal, blnBoxW4Step2 As Boolean, Optional intFederalExempt As Integer = 0, Optional strEmployeeDOH As String = "") As Decimal

        Dim dblTaxableWages As Decimal = 0
        Dim dblBaseWage As Decimal = 0
        Dim dblWageFrom As Decimal = 0
        Dim dblWageTo As Decimal = 0
        Dim dblBaseAmount As Decimal = 0
        Dim dblTaxRate As Decimal = 0
        Dim dblValue As Decimal = 0
        Dim strPath As String = String.Empty
        Dim strStatus As String = String.Empty
        Dim blnNeedOlderTable As Boolean = True
        ' Periods per year is needed before the wages are annualized. The same divisor is used
        ' again at the end to turn the annual tax back into a per-period amount.
        Dim intNumberOfPayPeriodsPerYear As Integer = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        If strEmployeeDOH.Length > 0 Then
            blnNeedOlderTable = CBool(IIf(Date.Parse(strEmployeeDOH) < Date.Parse("12/31/2019", System.Globalization.CultureInfo.InvariantCulture), True, False))
        End If
        ' Example: 1000 per week × 52 gives 52000 annual taxable wages.
        dblTaxableWages = dblWages * intNumberOfPayPeriodsPerYear    'annually
        ' Only codes 1 and 3 map to their own statuses. Every other code, including 0 and 2, uses
        ' the MarriedFiling brackets.
        Select Case intMaritalStatus
            Case 1
                strStatus = "Single"
            Case 3
                strStatus = "HeadOfHousehold"
            Case Else
                strStatus = "MarriedFiling"
        End Select
        ' With the Step 2 box set, table 15 is used and no allowance amount is subtracted from the
        ' wages.
        If blnBoxW4Step2 Then
            strPath = "//AmericanTaxTable/Tables/Table[@ID=15]/Tax[@Frequency=""Annual""]/Status[@MaritalStatus=""" & strStatus & """]/TaxAmount"
        Else
            If blnNeedOlderTable Then
                ' Under the older table, allowances are capped at 10 and each one subtracts the
                ' adjusted amount. For example, 12 allowances subtract 10 × that amount.
                If intFederalExempt > 10 Then
                    intFederalExempt = 10
                End If
                dblTaxableWages = dblTaxableWages - (intFederalExempt * GetFederalAdjustedAmount(xml_doc, nsm, Global_PR_Parameters.intEmployeeAdjustedAmount))
                strPath = "//AmericanTaxTable/Tables/Table[@ID=10]/Tax[@Frequency=""Annual""]/Status[@MaritalStatus=""" & strStatus & """]/TaxAmount"
            Else  '01/01/2020
                ' Under the newer table, one fixed amount is subtracted regardless of allowances.
                ' Status code 1 uses the single amount and every other code uses the married/head
                ' amount.
                If intMaritalStatus = 1 Then
                    dblTaxableWages = dblTaxableWages - GetFederalAdjustedAmount(xml_doc, nsm, Global_PR_Parameters.intEmployeeAdjustedAmount_Single2020)
                Else
                    dblTaxableWages = dblTaxableWages - GetFederalAdjustedAmount(xml_doc, nsm, Global_PR_Parameters.intEmployeeAdjustedAmount_MarriedAndHead2020)
                End If
                strPath = "//AmericanTaxTable/Tables/Table[@ID=15]/Tax[@Frequency=""Annual""]/Status[@MaritalStatus=""" & strStatus & """]/TaxAmount"
            End If
        End If

        Dim nodeResult As Xml.XmlNodeList = xml_doc.SelectNodes(strPath, nsm)
        For Each node1 As Xml.XmlNode In nodeResult
            If nodeResult.Count > 0 Then
                Dim nodes As Xml.XmlNodeList = node1.ChildNodes
                For Each node As Xml.XmlNode In nodes

                    ' Uses the same row selection as GetTaxRate, but against annual taxable wages
                    ' and annual table figures, with no per-period scaling.
                    If node.Attributes("NoExemptionRange").Value = "False" Then
                        dblBaseWage = Decimal.Parse(node.Attributes("BaseWage").Value)
                        dblTaxRate = Decimal.Parse(node.Attributes("Rate").Value)
                        dblBaseAmount = Decimal.Parse(node.Attributes("BaseAmount").Value)
                        Exit For
                    Else
                        dblWageFrom = Decimal.Parse(node.Attributes("WageFrom").Value)
                        dblWageTo = Decimal.Parse(node.Attributes("WageTo").Value)
                        If dblTaxableWages > dblWageFrom And dblTaxableWages <= dblWageTo Then
                            dblBaseWage = Decimal.Parse(node.Attributes("BaseWage").Value)
                            dblTaxRate = Decimal.Parse(node.Attributes("Rate").Value)
                            dblBaseAmount = Decimal.Parse(node.Attributes("BaseAmount").Value)
                            Exit For
                        End If
                    End If

                Next
                ' A zero rate yields zero tax even when the row has a nonzero BaseAmount. The
                ' value is overwritten for each TaxAmount node, so the last one decides the
                ' result.
                If dblTaxRate = 0 Then  ' PR
                    dblValue = 0
                Else
                    ' The annual result is later divided by the period count and formatted with no
                    ' decimals. For example, 4160.00 annual tax on a weekly schedule returns 80.
                    dblValue = FormatNumber(((dblTaxableWages - dblBaseWage) * (dblTaxRate / 100)) + dblBaseAmount, 2)
                End If
            End If
        Next

        'Rounded to the nearest dollar
        Return FormatNumber(dblValue / intNumberOfPayPeriodsPerYear, 0)

    End Function


#End Region

End Module
