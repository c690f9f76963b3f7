' Computes payroll tax amounts from XML tax tables and the payroll database: bracketed federal
' withholding, the advance EIC payment, flat-percent Social Security and Medicare, Ohio school
' district tax, a flat monthly Colorado county tax, a weekly-capped New York amount and a locality
' tax. Most functions take an already loaded XmlDocument and namespace manager from the caller and
' select TaxTable elements by their State attribute. The Colorado function instead loads its own
' copy of the setup XML from an embedded resource. The other functions read rates through
' Module_Main, Module_XML or a database context.
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Imports System.Runtime.CompilerServices
Imports System.Linq.Expressions
Imports System.Data.Odbc
Imports C1.C1Pdf
Imports System.IO
Imports System.Xml

Partial Module Module_TaxTables
    ''' <summary>
    ''' Finds the first child row of each matching table that is either an "AddTax" row or a bracket
    ''' holding the wages, and keeps its values. Wages count as inside a bracket when they are above
    ''' FromAmount and at or below ToAmount, so wages equal to FromAmount belong to the lower
    ''' bracket. If several tables match, the last one decides the result.
    ''' </summary>
    Friend Function GetFederalTaxRate(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal strMaritalStatus As String, ByVal dblWages As Decimal) As Decimal
        Dim strGet As String = String.Empty
        Dim dblAddTax As Decimal = Decimal.Zero
        Dim dblRateAmount As Decimal = Decimal.Zero
        Dim dblFromAmount As Decimal = Decimal.Zero
        Dim dblToAmount As Decimal = Decimal.Zero
        Dim dblFederalTax As Decimal = Decimal.Zero

        strGet = "ConfigurationInfo/TaxTables/TaxTable[@State=" & Chr(34) & "Federal" & Chr(34) & " and @PayPeriod = " & Chr(34) & strPayPeriod & Chr(34) & " and @MaritalStatus = " & Chr(34) & strMaritalStatus & Chr(34) & "]"
        Dim xnl As XmlNodeList
        xnl = xml_doc.SelectNodes(strGet, nsm)

        Dim xnodes As XmlNodeList
        Dim xnode As XmlNode
        For Each xTaxTableNode As XmlNode In xnl
            xnodes = xTaxTableNode.ChildNodes
            For Each xnode In xnodes
                ' Factor goes into dblFederalTax as the bracket floor, Default is the percent and
                ' RateAmount is the base tax. The same three attributes are read in the bracket
                ' branch below.
                If xnode.Attributes("TaxAmount").Value = "AddTax" Then
                    dblFederalTax = Decimal.Parse(xnode.Attributes("Factor").Value)
                    dblAddTax = Decimal.Parse(xnode.Attributes("Default").Value)
                    dblRateAmount = Decimal.Parse(xnode.Attributes("RateAmount").Value)
                    Exit For
                Else
                    dblFromAmount = Decimal.Parse(xnode.Attributes("FromAmount").Value)
                    dblToAmount = Decimal.Parse(xnode.Attributes("ToAmount").Value)
                    If dblWages > dblFromAmount And dblWages <= dblToAmount Then
                        dblFederalTax = Decimal.Parse(xnode.Attributes("Factor").Value)
                        dblAddTax = Decimal.Parse(xnode.Attributes("Default").Value)
                        dblRateAmount = Decimal.Parse(xnode.Attributes("RateAmount").Value)
                        Exit For
                    End If
                End If
            Next
            ' A zero percent means no row was found or the bracket is untaxed. Example: wages
            ' 1000, Factor 500, Default 15, RateAmount 40 gives (1000 - 500) * 0.15 + 40 = 115.00,
            ' rounded to two places through FormatNumber.
            If dblAddTax = Decimal.Zero Then
                dblFederalTax = Decimal.Zero
            Else
                ' WAGES - Minimum_Wages = Excess Amount * Rate %
                ' Excess Amount + Tax Amount (Base, Default) = Federal Tax
                dblFederalTax = FormatNumber(((dblWages - dblFederalTax) * (dblAddTax / 100)) + dblRateAmount, 2)
            End If
        Next

        Return dblFederalTax
    End Function
    ''' <summary>
    ''' Returns the advance EIC as a negative amount, so callers can add it to withholding as a
    ''' credit. Child rows are checked in document order, and the first row that applies ends the
    ''' search.
    ''' </summary>
    Friend Function GetAdvanceEICPayment(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPeriod As String, ByVal strMaritalStatus As String, ByVal dblWages As Decimal) As Decimal
        Dim strGet As String = String.Empty
        Dim dblFromAmount As Decimal = Decimal.Zero
        Dim dblToAmount As Decimal = Decimal.Zero
        Dim dblRate As Decimal = Decimal.Zero
        Dim dblAmount As Decimal = Decimal.Zero

        strGet = "ConfigurationInfo/TaxTables/TaxTable[@State=" & Chr(34) & "AdvanceEIC" & Chr(34) & " and @PayPeriod = " & Chr(34) & strPeriod & Chr(34) & " and @MaritalStatus = " & Chr(34) & strMaritalStatus & Chr(34) & "]"
        Dim xnl As XmlNodeList
        xnl = xml_doc.SelectNodes(strGet, nsm)

        Dim xnodes As XmlNodeList
        Dim xnode As XmlNode
        For Each xTaxTableNode As XmlNode In xnl
            xnodes = xTaxTableNode.ChildNodes
            For Each xnode In xnodes
                ' A "To" row ends the search as soon as it is reached, whatever the wages are, so
                ' only bracket rows placed before it can match first. Example: FromAmount 600,
                ' rate 10, DifferenceFromEICTable 50 and wages 800 give 200 * 0.10 = 20, then 50 -
                ' 20 = 30, and the function returns -30.
                If xnode.Attributes("AmountType").Value = "To" Then
                    dblRate = Decimal.Parse(xnode.Attributes("RateAmount").Value)
                    dblAmount = (dblWages - Decimal.Parse(xnode.Attributes("FromAmount").Value)) * (dblRate / 100)
                    If Decimal.Parse(xnode.Attributes("DifferenceFromEICTable").Value) > dblAmount Then
                        dblAmount = Decimal.Parse(xnode.Attributes("DifferenceFromEICTable").Value) - dblAmount
                    Else
                        ' The phase-out has used up the difference, so no advance payment remains.
                        dblAmount = Decimal.Zero
                    End If
                    Exit For
                Else
                    dblFromAmount = Decimal.Parse(xnode.Attributes("FromAmount").Value)
                    dblToAmount = Decimal.Parse(xnode.Attributes("ToAmount").Value)
                    If dblWages > dblFromAmount And dblWages <= dblToAmount Then
                        ' A bracket row gives a fixed AdvanceEIC amount, unless its RateAmount is
                        ' nonzero; then the payment is that percent of the wages.
                        dblAmount = Decimal.Parse(xnode.Attributes("AdvanceEIC").Value)
                        dblRate = Decimal.Parse(xnode.Attributes("RateAmount").Value)
                        If dblRate <> Decimal.Zero Then
                            dblAmount = dblWages * (dblRate / 100)
                        End If
                        Exit For
                    End If
                End If
            Next
        Next
        Return -1 * dblAmount
    End Function
    ''' <summary>
    ''' Wages times the table's Percent, unrounded. The result is zero when no
    ''' SocialSecurityEmployee table exists, and the last table wins if several match.
    ''' </summary>
    Friend Function GetEmployeeSocialSecurityTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal dblWages As Decimal) As Decimal
        Dim strGet As String = String.Empty
        Dim dblEmployeeSocialSecurityTax As Decimal = Decimal.Zero

        strGet = "ConfigurationInfo/TaxTables/TaxTable[@State=" & Chr(34) & "SocialSecurityEmployee" & Chr(34) & "]"
        Dim xnl As XmlNodeList
        xnl = xml_doc.SelectNodes(strGet, nsm)

        Dim xnode As XmlNode
        For Each xTaxTableNode As XmlNode In xnl
            xnode = xTaxTableNode
            dblEmployeeSocialSecurityTax = dblWages * (Decimal.Parse(xnode.Attributes("Percent").Value) / 100)
        Next


        Return dblEmployeeSocialSecurityTax
    End Function
    ''' <summary>
    ''' Same calculation as the employee share, but it reads the SocialSecurityEmployer table.
    ''' </summary>
    Friend Function GetEmployerSocialSecurityTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal dblWages As Decimal) As Decimal
        Dim strGet As String = String.Empty
        Dim dblEmployerSocialSecurityTax As Decimal = Decimal.Zero

        strGet = "ConfigurationInfo/TaxTables/TaxTable[@State=" & Chr(34) & "SocialSecurityEmployer" & Chr(34) & "]"
        Dim xnl As XmlNodeList
        xnl = xml_doc.SelectNodes(strGet, nsm)

        Dim xnode As XmlNode
        For Each xTaxTableNode As XmlNode In xnl
            xnode = xTaxTableNode
            dblEmployerSocialSecurityTax = dblWages * (Decimal.Parse(xnode.Attributes("Percent").Value) / 100)
        Next


        Return dblEmployerSocialSecurityTax
    End Function
    ''' <summary>
    ''' Medicare is wages times the Percent of the Medicare table, unrounded, and zero if no table
    ''' matches.
    ''' </summary>
    Friend Function GetMedicareTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal dblWages As Decimal) As Decimal
        Dim strGet As String = String.Empty
        Dim dblMedicareTax As Decimal = Decimal.Zero

        strGet = "ConfigurationInfo/TaxTables/TaxTable[@State=" & Chr(34) & "Medicare" & Chr(34) & "]"
        Dim xnl As XmlNodeList
        xnl = xml_doc.SelectNodes(strGet, nsm)

        Dim xnode As XmlNode
        For Each xTaxTableNode As XmlNode In xnl
            xnode = xTaxTableNode
            dblMedicareTax = dblWages * (Decimal.Parse(xnode.Attributes("Percent").Value) / 100)
        Next


        Return dblMedicareTax
    End Function
    Friend Function CalculateOHStateOtherTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intStateExempt As Int32, ByVal dblWages As Decimal, ByVal strSchoolDistrictNumber As String, ByVal strCheckDate As String) As Decimal

        Dim strGet As String = String.Empty
        Dim strPeriod As String = String.Empty
        Dim dblFilingStatusAmount As Decimal = Decimal.Zero
        Dim dblRate As Decimal = Decimal.Zero
        Dim dblOtherTax As Decimal = Decimal.Zero

        Dim bIsFound As Boolean = False
        ' The lookup reports through bIsFound whether the district has a rate for the check date.
        ' A found rate multiplies the wages directly, with no annualizing.
        dblRate = Module_XML.GetSchoolDistrictRateInformationFromXML(strSchoolDistrictNumber, strCheckDate, bIsFound)
        If bIsFound = True Then
            dblOtherTax = FormatNumber(dblWages * dblRate, 2)
        Else
            ' Without a district rate, the tax is annualized. Example: if the period count is 26,
            ' wages 1000, two exemptions of 650 and a rate of 0.01 give (26000 - 1300) * 0.01 / 26
            ' = 9.50.
            Dim iNumberOfPayPeriods As Int32 = GetNumberOfPayPeriodsPerYear(strPayPeriod)
            strPeriod = "Annually"
            dblFilingStatusAmount = dblWages * iNumberOfPayPeriods
            If intStateExempt > 0 Then
                ' The exemption allowance is requested as an annual figure so it matches the
                ' annualized wages.
                dblFilingStatusAmount = dblFilingStatusAmount - (GetExemptionAllowance(xml_doc, nsm, 1, strPeriod) * intStateExempt)
            End If
            dblOtherTax = FormatNumber((dblFilingStatusAmount * dblRate) / iNumberOfPayPeriods, 2)
        End If

        Return dblOtherTax
    End Function
    ''' <summary>
    ''' Charges a flat monthly county amount once the employee's subject wages for the month pass a
    ''' threshold, and charges it only once per month for the given LocalID. Any exception, such as
    ''' a missing resource or an unparsable date, makes the function return 0.
    ''' </summary>
    Friend Function CO_CalculateCountyTax(ByVal strDate As String, ByVal lnEmployeeID As Long, ByVal decSubWages As Single, ByVal LocalID As Long, ByVal strCountyCode As String) As Decimal
        Dim decCountyTax As Decimal = 0.0
        Dim table As New NameTable
        Dim strPeriod As String = String.Empty

        Dim strPath As String = "WindowsApplication_PR.PR_ApplicationSetup.xml"
        Dim nsmgr As New XmlNamespaceManager(table)
        Try
            Dim Rate As Decimal = 0, SubjectWages As Decimal = 0

            Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            ' The setup XML is read from the assembly's embedded resource rather than from the
            ' document the other functions receive. The Using block disposes the stream once
            ' loading ends.
            Dim stream As Stream = assembly.GetManifestResourceStream(strPath)
            nsmgr.AddNamespace("PR_Setup", "http://tempuri.org/PR_Setup.xsd")
            Dim xml_doc As New XmlDocument(table)
            Using stream
                xml_doc.Load(stream)
            End Using
            strPeriod = "ConfigurationInfo/TaxTables/TaxTable[@State=" & Chr(34) & "CO_CountyTax" & Chr(34) & " and @Code = " & Chr(34) & strCountyCode & Chr(34) & "]"
            Dim nodelist As XmlNodeList = xml_doc.SelectNodes(strPeriod, nsmgr)
            For Each node As XmlNode In nodelist
                ' Percent and DeductionsLimit are read only when exactly one table has the county
                ' code. Otherwise Rate and SubjectWages stay 0, and the result is 0.
                If nodelist.Count = 1 Then
                    ' Percent here is the flat tax amount itself, not a percentage of wages, and
                    ' DeductionsLimit is the monthly wage threshold.
                    Rate = Decimal.Parse(node.Attributes("Percent").Value)
                    SubjectWages = Decimal.Parse(node.Attributes("DeductionsLimit").Value)
                End If
            Next node
            Dim dtdate As Date = strDate
            Dim decDeductions As Decimal = 0
            Dim decCityTaxWages As Decimal = 0
            ' The date is parsed with the current culture's implicit conversion, as is strDate
            ' above.
            Dim dtStartOfMonth As Date = dtdate.Month & "/1/" & dtdate.Year
            'determine if the employee has already paid the county tax for this month
            decDeductions = CO_RetrieveLocalDeductionAmountByPeriod(dtStartOfMonth, dtdate, lnEmployeeID, LocalID)
            ' Any local deduction already taken between the first of the month and the check date
            ' means the month's tax is paid.
            If decDeductions > 0 Then
                decCountyTax = 0
            Else
                If decSubWages > SubjectWages Then
                    decCountyTax = Rate
                Else
                    'first time paying month tax, check if the wages of this month together with the current check reach the limit
                    decCityTaxWages = Module_Calculation.GetLocalSubjestWagesInformationForEmployee(dtStartOfMonth, dtdate, lnEmployeeID)  'get the subesquent checks
                    ' Example: threshold 250, current check 200 and earlier checks 100 give 300 >
                    ' 250, so the flat rate is charged.
                    If decSubWages + decCityTaxWages > SubjectWages Then
                        decCountyTax = Rate
                    Else
                        decCountyTax = 0
                    End If
                End If
            End If

            Return FormatNumber(decCountyTax, 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Setup fields 4 and 5 give the rate and the weekly maximum, both rounded to three places. The
    ''' weekly amount is capped and then scaled back by the number of weeks. Example: wages 2000,
    ''' two weeks, rate 0.005 and a maximum of 0.6 give 5 per week, which is capped to 0.6, so the
    ''' result is 1.20.
    ''' </summary>
    Friend Function CalculateNYStateOtherTax(ByVal strYear As String, ByVal strState As String, ByVal dblWages As Decimal, ByVal strNumberOfWeeks As String) As Decimal

        Dim dblNY_State_OtherTax As Decimal = Decimal.Zero
        Dim dblStateRate As Decimal = Decimal.Zero
        Dim dblStateMaxSUI As Decimal = Decimal.Zero
        Dim max_weeks As Integer = CInt(strNumberOfWeeks)
        dblStateRate = FormatNumber(Module_Main.GetStateSetupInfo(strYear, strState, 4), 3)
        dblStateMaxSUI = FormatNumber(Module_Main.GetStateSetupInfo(strYear, strState, 5), 3)

        ' A week count of zero makes this Decimal division throw a DivideByZeroException.
        dblNY_State_OtherTax = (dblWages / max_weeks) * dblStateRate
        If dblNY_State_OtherTax > dblStateMaxSUI Then
            dblNY_State_OtherTax = dblStateMaxSUI * max_weeks
        Else
            dblNY_State_OtherTax = dblNY_State_OtherTax * max_weeks
        End If

        Return dblNY_State_OtherTax
    End Function
    ''' <summary>
    ''' Looks up one rate row by local code, year and state, and returns zero when no row exists or
    ''' its rate is zero.
    ''' </summary>
    Friend Function CalculateLocalityTax(ByVal strYear As String, ByVal strState As String, ByVal id As Long, ByVal dblWages As Decimal) As Decimal
        Dim dblLocality_Tax As Decimal = Decimal.Zero

        Dim objPRDB As MyDatabaseContext = New MyDatabaseContext(Utility.g_strConnectionString)
        ' Tracking is turned off because the rows are only read.
        objPRDB.ObjectTrackingEnabled = False

        Dim objLocalityRateInfo As PR_LocalityRateInfo
        With objPRDB
            ' SingleOrDefault returns Nothing when no row matches and throws if more than one row
            ' matches the code, year and state.
            objLocalityRateInfo = (From objLocalityType In .PR_LocalityRateInfo Where objLocalityType.IdLocalCode.Equals(id) _
                                   AndAlso objLocalityType.Year = CDbl(strYear) AndAlso objLocalityType.PR_LocalityCode.State = strState Select objLocalityType).SingleOrDefault
        End With

        If objLocalityRateInfo IsNot Nothing Then
            If objLocalityRateInfo.Rate <> 0 Then
                ' Percent tells whether Rate is a percentage or a direct multiplier. The stored
                ' Single rate is made Decimal first, so the wages keep their cents.
                If objLocalityRateInfo.Percent Then
                    dblLocality_Tax = dblWages * (CDec(objLocalityRateInfo.Rate) / 100)
                Else
                    dblLocality_Tax = dblWages * CDec(objLocalityRateInfo.Rate)
                End If
            End If
        End If

        Return dblLocality_Tax

    End Function
End Module
