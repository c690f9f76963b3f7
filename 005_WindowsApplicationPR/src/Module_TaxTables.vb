' Computes per-period state income tax withholding from tax tables held in an XmlDocument.
' CalculateStateTax takes the payroll inputs and picks a state-specific routine by the two-letter
' code, and for some states also by tax year. It returns that routine's Decimal result, or 0 for a
' code it does not list. The helpers here share no module state: each call gets the document and
' namespace manager passed in, and each lookup runs an XPath query against them. The New York
' routines annualize wages, subtract a standard deduction and exemptions, apply a rate table, and
' divide back to one pay period.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System
Imports System.Xml
Imports System.Xml.XPath

Partial Module Module_TaxTables
    ''' <summary>
    ''' Entry point for state withholding. Each state routine gets only the arguments it uses: PA
    ''' gets only the wages; IL, MI and IN get no filing status; AL, MO, MA, OR and the oldest IA
    ''' routine also get dblAUXAmount. ND, IN, MD, NJ and CT get strAddCode as text, while LA gets
    ''' it as a number.
    ''' </summary>
    Friend Function CalculateStateTax(ByVal xml_doc As System.Xml.XmlDocument, _
                                                    ByVal nsm As System.Xml.XmlNamespaceManager, _
                                                    ByVal strYear As String, _
                                                    ByVal strPayPeriod As String, _
                                                    ByVal intFilingStatus As String, _
                                                    ByVal intStateExempt As Integer, _
                                                    ByVal dblWages As Decimal, _
                                                    ByVal strState As String, _
                                                    ByVal dblAUXAmount As Decimal, _
                                                    ByVal strAddCode As String) As Decimal
        ' Sets the result to 0 first, so any path that assigns nothing still returns zero tax.
        CalculateStateTax = 0
        ' Matches the exact state code string, so a code outside this list falls through to Case
        ' Else and yields 0.
        Select Case strState
            Case "AL"
                CalculateStateTax = AL_CalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                            intStateExempt, dblWages, _
                                                            dblAUXAmount)
            Case "AR"
                CalculateStateTax = AR_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "CA"
                CalculateStateTax = CA_NewCalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages, _
                                                         strYear)
            Case "CO"
                ' Val reads the leading number of strYear, and non-numeric text gives 0. So "2026"
                ' or a blank year takes the older CO routine, and only 2027 or later takes the new
                ' one.
                If Val(strYear) > 2026 Then
                    CalculateStateTax = CO_NewCalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
                Else
                    CalculateStateTax = CO_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
                End If
            Case "DC"
                CalculateStateTax = DC_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "DE"
                CalculateStateTax = DE_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "HI"
                CalculateStateTax = HI_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                        intFilingStatus, _
                                                        intStateExempt, dblWages)
            Case "IA"
                ' Iowa uses three tiers checked from newest down: a year of 2026 or later, then
                ' 2023 through 2025, then anything earlier, including an unparseable year that Val
                ' turns into 0. The tiers are checked newest first, so each year matches exactly
                ' one branch.
                If Val(strYear) > 2025 Then
                    CalculateStateTax = IA_CalculateStateTax_2026(xml_doc, nsm, strPayPeriod, _
                                                        intFilingStatus, _
                                                        intStateExempt, dblWages)
                ElseIf Val(strYear) > 2022 Then
                    CalculateStateTax = NEW_IA_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                        intFilingStatus, _
                                                        intStateExempt, dblWages)
                Else
                    CalculateStateTax = IA_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                        intFilingStatus, _
                                                        intStateExempt, dblWages, _
                                                        dblAUXAmount)
                End If
            Case "ID"
                CalculateStateTax = ID_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                        intFilingStatus, _
                                                        intStateExempt, dblWages)
            Case "KS"
                CalculateStateTax = KS_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)

            Case "KY"
                CalculateStateTax = KY_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "OH"
                CalculateStateTax = OH_CalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "OK"
                CalculateStateTax = OK_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "MO"
                ' Missouri switches routines at 2019, New Mexico at 2020 and Massachusetts at
                ' 2024. In each case the year must be strictly greater than the number in the
                ' test.
                If Val(strYear) > 2018 Then
                    CalculateStateTax = MO_NewCalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                                intStateExempt, dblWages, dblAUXAmount)
                Else
                    CalculateStateTax = MO_CalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                                intStateExempt, dblWages, dblAUXAmount)
                End If


            Case "NM"
                If Val(strYear) > 2019 Then
                    CalculateStateTax = NM_NewCalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                                intStateExempt, dblWages)
                Else
                    CalculateStateTax = NM_CalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                                intStateExempt, dblWages)
                End If
            Case "VA"
                CalculateStateTax = VA_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                            intFilingStatus, _
                                                            intStateExempt, dblWages)
            Case "WV"
                CalculateStateTax = WV_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "MN"
                CalculateStateTax = MN_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "MT"
                CalculateStateTax = MT_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)

            Case "ME"
                CalculateStateTax = ME_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)

            Case "NC"
                CalculateStateTax = NC_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages)
            Case "SC"
                CalculateStateTax = SC_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages)

            Case "VT"
                CalculateStateTax = VT_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages)
            Case "RI"
                CalculateStateTax = RI_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages)
            Case "WI"
                CalculateStateTax = WI_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages)
            Case "ND"
                CalculateStateTax = ND_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages, strAddCode)
            Case "MS"
                CalculateStateTax = MS_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, _
                                                         intStateExempt, dblWages)
            Case "GA"
                CalculateStateTax = GA_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                        intFilingStatus, _
                                                        intStateExempt, dblWages)
            ' Illinois and Michigan get no filing status. Their routines work only from the pay
            ' period, exemption count and wages.
            Case "IL"
                CalculateStateTax = IL_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intStateExempt, dblWages)
            Case "MI"
                CalculateStateTax = MI_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intStateExempt, dblWages)
            Case "PA"
                ' Pennsylvania's routine gets only the tables and the wages, so its result does
                ' not depend on pay period, filing status or exemptions.
                CalculateStateTax = PA_CalculateStateTax(xml_doc, nsm, dblWages)
            Case "NE"
                CalculateStateTax = NE_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages)
            Case "UT"
                CalculateStateTax = UT_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages)

            Case "MA"
                If Val(strYear) > 2023 Then
                    CalculateStateTax = NEW_MA_CalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                                intStateExempt, dblWages, dblAUXAmount, strYear)
                Else
                    CalculateStateTax = MA_CalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                                intStateExempt, dblWages, dblAUXAmount)
                End If
            Case "IN"
                CalculateStateTax = IN_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intStateExempt, dblWages, strAddCode)
            Case "OR"
                CalculateStateTax = OR_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages, dblAUXAmount)
            Case "NY"
                CalculateStateTax = NY_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages)
            Case "LA"
                ' For Louisiana, strAddCode goes through Val and then CDec. Non-numeric text
                ' therefore passes 0, and "12abc" passes 12.
                CalculateStateTax = LA_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                         intFilingStatus, intStateExempt, _
                                                         dblWages, CDec(Val(strAddCode)))
            Case "MD"
                CalculateStateTax = MD_CalculateStateTax(xml_doc, nsm, strPayPeriod, _
                                                        intFilingStatus, intStateExempt, _
                                                        dblWages, strAddCode)
            Case "NJ"
                CalculateStateTax = NJ_CalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                         intStateExempt, dblWages, strAddCode)

            Case "CT"
                CalculateStateTax = CT_CalculateStateTax(xml_doc, nsm, strPayPeriod, intFilingStatus, _
                                                         intStateExempt, dblWages, strAddCode)
            ' Repeats the zero default explicitly for unlisted state codes.
            Case Else
                CalculateStateTax = 0
        End Select
    End Function
    
#Region "   NY State Tax Calculations"
    ''' <summary>
    ''' Annualizes the period wages and subtracts the table-1 standard deduction and a table-2
    ''' allowance per exemption. It taxes the remainder with rate table 3 and returns one period's
    ''' share rounded to two decimals. Example with a period count of 52 and 1000 in wages: 52000
    ''' annual, minus the deduction and allowances, taxed, then divided by 52.
    ''' </summary>
    Private Function NY_CalculateStateTax(ByVal xml_doc As System.Xml.XmlDocument, _
                                        ByVal nsm As System.Xml.XmlNamespaceManager, _
                                        ByVal strPayPeriod As String, _
                                        ByVal intFilingStatus As String, _
                                        ByVal intStateExempt As Integer, _
                                        ByVal dblWages As Decimal) As Decimal

        Dim intPayPeriods As Integer
        Dim FilingStatus As String = String.Empty
        Dim strSQL As String = String.Empty
        Dim dblStateTax As Decimal = 0
        NY_CalculateStateTax = 0

        ' The period count is both the multiplier and the final divisor, so it must be nonzero.
        ' Dividing a Decimal by zero raises DivideByZeroException.
        intPayPeriods = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        ' intFilingStatus is a String compared against integer cases. Option Strict Off converts
        ' it, so "0" and "3" choose the married-separate resource and every other value chooses
        ' single. Text that cannot convert raises an error.
        Select Case intFilingStatus
            Case 0, 3
                FilingStatus = My.Resources.Str_MarriedSeparate
            Case Else
                FilingStatus = My.Resources.Str_Single
        End Select
        dblStateTax = dblWages * intPayPeriods
        
        ' Standard deduction from table 1, keyed by the filing status chosen above. Nothing clamps
        ' the result, so wages below the deduction leave a negative amount for the rate lookup.
        dblStateTax = dblStateTax - GetStandardDeduction(xml_doc, nsm, 1, FilingStatus)

        ' The exemption allowance always comes from table 2 under the single key, whatever the
        ' filing status. Zero or negative exemption counts skip the subtraction.
        If intStateExempt > 0 Then
            dblStateTax = dblStateTax - (GetExemptionAllowance(xml_doc, nsm, 2, My.Resources.Str_Single) * intStateExempt)
        End If

        ' Rate table 3 is looked up with the single key plus the chosen filing status. The result
        ' replaces the taxable amount with the annual tax.
        dblStateTax = GetTaxRate(xml_doc, nsm, 3, My.Resources.Str_Single, FilingStatus, dblStateTax, False)
        ' FormatNumber returns a two-decimal string, and Option Strict Off converts it back to
        ' Decimal on return. The per-period tax is therefore rounded to cents here.
        NY_CalculateStateTax = FormatNumber(dblStateTax / intPayPeriods, 2)

    End Function
    ''' <summary>
    ''' Follows the same annualize, deduct, tax and divide path as NY_CalculateStateTax. It differs
    ''' in its tables: standard deduction from table 6 and rates from table 4, with the same table-2
    ''' allowance.
    ''' </summary>
    Private Function GetNYEarningsTax(ByVal xml_doc As System.Xml.XmlDocument, _
                                        ByVal nsm As System.Xml.XmlNamespaceManager, _
                                        ByVal strPayPeriod As String, _
                                        ByVal intFilingStatus As String, _
                                        ByVal intStateExempt As Integer, _
                                        ByVal dblWages As Decimal) As Decimal
        Dim intPayPeriods As Integer
        Dim FilingStatus As String = String.Empty
        Dim strSQL As String = String.Empty
        Dim dblStateTax As Decimal = 0
        GetNYEarningsTax = 0

        intPayPeriods = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        Select Case intFilingStatus
            Case 0, 3
                FilingStatus = My.Resources.Str_MarriedSeparate
            Case Else
                FilingStatus = My.Resources.Str_Single
        End Select
        
        dblStateTax = dblWages * intPayPeriods

        ' Table 6 is used here, where the state routine uses table 1. A change to one deduction
        ' table does not affect the other calculation.
        dblStateTax = dblStateTax - GetStandardDeduction(xml_doc, nsm, 6, FilingStatus)

        If intStateExempt > 0 Then
            dblStateTax = dblStateTax - (GetExemptionAllowance(xml_doc, nsm, 2, My.Resources.Str_Single) * intStateExempt)
        End If

        ' Rate table 4 is read under the single key plus the filing status chosen above.
        dblStateTax = GetTaxRate(xml_doc, nsm, 4, My.Resources.Str_Single, FilingStatus, dblStateTax, False)
        ' The per-period amount is not passed through FormatNumber, so unlike the state routine it
        ' keeps full Decimal precision.
        GetNYEarningsTax = dblStateTax / intPayPeriods
    End Function
#End Region

    ''' <summary>
    ''' Reads a low-income threshold for a pay period and marital status. The XPath is built by
    ''' appending both values to fixed text.
    ''' </summary>
    Private Function GetLowIncome(ByVal xml_doc As System.Xml.XmlDocument, _
                                  ByVal nsm As System.Xml.XmlNamespaceManager, _
                                  ByVal strPeriod As String, _
                                  ByVal strMaritalStatus As String) As Decimal
        GetLowIncome = 0
        Dim strXPath As String = String.Empty
        ' The period and status are placed into the query unescaped. Their text must therefore
        ' already fit the path syntax the document expects.
        strXPath = "" & strPeriod & "" & strMaritalStatus
        Dim nodeList As XmlNodeList = xml_doc.SelectNodes(strXPath, nsm)
        ' Every matching node overwrites the result, so the last match in document order wins. No
        ' match leaves 0, and a non-numeric attribute value makes Decimal.Parse throw.
        For Each node As XmlNode In nodeList
            GetLowIncome = Decimal.Parse(node.Attributes("").Value)
        Next
    End Function

    ''' <summary>
    ''' Returns a deduction amount for an allowance count. Up to 10 allowances, the count selects
    ''' its own table entry. Above 10, one base entry is read and multiplied by the count.
    ''' </summary>
    Private Function GetEstimatedDeduction(ByVal xml_doc As System.Xml.XmlDocument, _
                                           ByVal nsm As System.Xml.XmlNamespaceManager, _
                                           ByVal strPeriod As String, _
                                           ByVal strAllowances As String) As Decimal
        GetEstimatedDeduction = 0
        Dim intAllowances As Integer
        Dim strXPath As String = String.Empty
        ' The multiplier defaults to 1 because, for 10 or fewer allowances, the looked-up entry
        ' already holds the amount for that count.
        intAllowances = 1
        ' strAllowances must parse as an integer, or Integer.Parse throws before any lookup.
        ' Example: "12" reads the base entry and multiplies it by 12, while "3" reads the entry
        ' for 3 and multiplies by 1.
        If Integer.Parse(strAllowances) > 10 Then
            strXPath = "" & strPeriod & ""
            intAllowances = Integer.Parse(strAllowances)
        Else
            strXPath = "" & strPeriod & "" & strAllowances & ""
        End If
        Dim nodeList As XmlNodeList = xml_doc.SelectNodes(strXPath, nsm)
        ' As in the other lookups, the last matching node's value is kept, and an empty result
        ' returns 0.
        For Each node As XmlNode In nodeList
            GetEstimatedDeduction = Decimal.Parse(node.Attributes("").Value) * intAllowances
        Next
    End Function

    ''' <summary>
    ''' Looks up a limit amount by table number and marital status. CStr turns the table ID into
    ''' text for the XPath, and the last matching node's attribute is parsed as a Decimal, or 0 if
    ''' none match.
    ''' </summary>
    Private Function GetStateFederalTaxLimitAmount(ByVal xml_doc As System.Xml.XmlDocument, _
                                                   ByVal nsm As System.Xml.XmlNamespaceManager, _
                                                   ByVal intTableID As Integer, _
                                                   ByVal strMaritalStatus As String) As Decimal
        GetStateFederalTaxLimitAmount = 0
        Dim strXPath As String = String.Empty
        strXPath = "" & CStr(intTableID) & "" & strMaritalStatus
        Dim nodeList As XmlNodeList = xml_doc.SelectNodes(strXPath, nsm)
        For Each node As XmlNode In nodeList
            GetStateFederalTaxLimitAmount = Decimal.Parse(node.Attributes("").Value)
        Next
    End Function

    ''' <summary>
    ''' Shares the lookup shape of GetStateFederalTaxLimitAmount: the table ID and marital status
    ''' select the nodes, and the last match's attribute is parsed as a Decimal, or 0 if none match.
    ''' </summary>
    Private Function GetPersonalExemption(ByVal xml_doc As System.Xml.XmlDocument, _
                                          ByVal nsm As System.Xml.XmlNamespaceManager, _
                                          ByVal intTableID As Integer, _
                                          ByVal strMaritalStatus As String) As Decimal
        GetPersonalExemption = 0
        Dim strXPath As String = String.Empty
        strXPath = "" & CStr(intTableID) & "" & strMaritalStatus
        Dim nodeList As XmlNodeList = xml_doc.SelectNodes(strXPath, nsm)
        For Each node As XmlNode In nodeList
            GetPersonalExemption = Decimal.Parse(node.Attributes("").Value)
        Next
    End Function

End Module
