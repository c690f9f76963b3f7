' Computes payroll withholding amounts from XML tax tables that are embedded as manifest resources
' in the executing assembly. Calculate is the main entry point: it picks a state or federal table
' by year and by whether a state code was given, loads it into an XmlDocument that shares a
' NameTable with an "mws" namespace manager, and then dispatches on the CalculatedTaxes value to
' the federal, FICA, Medicare, state, state-other or local routine, rounding the result to two
' places. The New York City and Yonkers nonresident routines annualize the per-period wages, pick
' a bracket row, compute a yearly tax and divide it back down to one pay period. The other state
' helpers multiply wages by a percentage taken from state setup lookups, a fixed value or a
' caller-supplied rate. GetMinimumWage and GetFromFederalTableInfo load their own resources, and
' like Calculate they show a message box and return 0 on any error.
Imports System.Xml
Imports System.Reflection
Imports System.IO


Partial Module Module_TaxTables
#Region "State Tax Calculation Routines"

    'CITY OF YONKERS NON-RESIDENT EARNINGS TAX
    Private Function GetYonkersNonresidentEarningsTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal strLocality As String, ByVal dblWages As Decimal) As Decimal
        Dim dblTaxableWages As Decimal = 0.0
        Dim intPayPeriods As Integer
        Dim strPath As String = String.Empty
        Dim dblTaxRate As Decimal = 0
        Dim dblMinimumWage As Decimal = 0
        Dim dblRegularDeduction As Decimal = 0
        Dim dblMinimumTax As Decimal = 0
        Dim dblApplicableWages As Decimal = 0

        ' Wages are annualized before the bracket lookup because the bracket bounds are yearly
        ' amounts; for example, 1000 per period with 52 periods gives 52000.
        intPayPeriods = GetNumberOfPayPeriodsPerYear(strPayPeriod)
        dblTaxableWages = dblWages * intPayPeriods

        ' The locality name is spliced directly into the XPath, so it must match a LocalityCode
        ' Name attribute exactly; each child of a matching TaxCode is one bracket row carrying its
        ' values as attributes.
        strPath = "//NonresidentEarningsTaxRate/LocalityCode[@Name = '" & strLocality & "']/TaxCode"
        Dim xml_nodelist As XmlNodeList = xml_doc.SelectNodes(strPath, nsm)
        For Each xml_node As XmlNode In xml_nodelist
            Dim xml_attributes As XmlNodeList = xml_node.ChildNodes

            For Each xml_attribute As XmlNode In xml_attributes
                ' The YON_LOW row is accepted as soon as it is reached, with no wage test, so its
                ' position among the children decides whether the range rows before it are checked
                ' first; it also needs no MinimumWage or ApplicableWages attributes.
                If xml_attribute.Attributes("Name").Value = "YON_LOW" Then
                    dblMinimumTax = Decimal.Parse(xml_attribute.Attributes("MinimumTax").Value)
                    dblTaxRate = Decimal.Parse(xml_attribute.Attributes("TaxRate").Value)
                    dblRegularDeduction = Decimal.Parse(xml_attribute.Attributes("RegularDeduction").Value)
                    Exit For
                Else
                    dblMinimumWage = Decimal.Parse(xml_attribute.Attributes("MinimumWage").Value)
                    dblApplicableWages = Decimal.Parse(xml_attribute.Attributes("ApplicableWages").Value)

                    ' A row applies when annual wages are above MinimumWage and at most
                    ' ApplicableWages, and the first such row wins; for example, 52000 fits a row
                    ' spanning 0 to 100000. A missing attribute throws here, and when called from
                    ' Calculate this ends in its error handler returning 0.
                    If (dblTaxableWages > dblMinimumWage) And (dblTaxableWages <= dblApplicableWages) Then
                        dblMinimumTax = Decimal.Parse(xml_attribute.Attributes("MinimumTax").Value)
                        dblTaxRate = Decimal.Parse(xml_attribute.Attributes("TaxRate").Value)
                        dblRegularDeduction = Decimal.Parse(xml_attribute.Attributes("RegularDeduction").Value)
                        Exit For
                    End If
                End If
            Next xml_attribute

            ' The rate carries over from earlier TaxCode nodes, so a node whose rows all miss
            ' reuses the previous rate, or yields 0 tax if none matched yet; when several TaxCode
            ' nodes exist, the last one's result is kept.
            If dblTaxRate = 0 Then
                dblMinimumTax = 0
            Else
                ' The yearly tax is taxable wages minus the row's RegularDeduction, times the rate
                ' as a percentage, rounded to cents; for example, (52000 - 3000) * (0.5 / 100) =
                ' 245.00.
                dblMinimumTax = FormatNumber((dblTaxableWages - dblRegularDeduction) * (dblTaxRate / 100), 2)
            End If
        Next xml_node

        ' The yearly figure is split per period without rounding here, for example 245 / 52 =
        ' 4.7115...; Calculate then rounds it to 4.71.
        dblMinimumTax = dblMinimumTax / intPayPeriods 'ROUND ON THE TOTAL TAX FOR THE YEAR RATHER THAN THE WEEKLY TAX
        Return dblMinimumTax
    End Function


    'CITY OF NEW YORK NON-RESIDENT EARNINGS TAX
    Private Function GetNYNonresidentEarningsTax(ByVal xml_doc As XmlDocument, ByVal nsm As XmlNamespaceManager, ByVal strPayPeriod As String, ByVal intFilingStatus As String, _
                                          ByVal intStateExempt As Integer, ByVal strLocality As String, ByVal dblWages As Decimal) As Decimal
        Dim dblTaxableWages As Decimal = 0.0
        Dim intPayPeriods As Integer
        Dim strPath As String = String.Empty
        Dim xml_nodelist As XmlNodeList
        Dim strFilingStatus As String = String.Empty
        Dim dblTaxRate As Decimal = 0
        Dim dblMinimumWage As Decimal = 0
        Dim dblRegularDeduction As Decimal = 0
        Dim dblMinimumTax As Decimal = 0
        Dim dblApplicableWages As Decimal = 0

        ' The pay-period count is used twice: to annualize wages and later to divide the yearly
        ' tax back down.
        intPayPeriods = GetNumberOfPayPeriodsPerYear(strPayPeriod)

        '1. Process Filing Status
        Select Case intFilingStatus
            ' Filing status codes 0 and 3 select the MFJ standard deduction and every other code
            ' selects ALL; Calculate passes an Integer, which is implicitly converted to the
            ' matching string.
            Case "0", "3"
                strFilingStatus = "MFJ"
            Case Else
                strFilingStatus = "ALL"
        End Select

        ' Taxable yearly income is gross annual wages less the code-6 standard deduction and less
        ' one exemption allowance per state exemption; for example, 52000 - 5000 - 2 * 1000 =
        ' 45000. Large deductions can drive it below zero, and then only a range covering that
        ' value, or the New_York_LOW row, can set a rate.
        dblTaxableWages = dblWages * intPayPeriods '1.1 Gross Taxable Yearly Income

        '1.2 Process Standard Deductions
        dblTaxableWages = dblTaxableWages - GetStandardDeduction(xml_doc, nsm, 6, strFilingStatus) 'Standard Deduction (Code 6)
        '1.3 Process Personal Exemptions
        If intStateExempt > 0 Then dblTaxableWages = dblTaxableWages - (GetExemptionAllowance(xml_doc, nsm, 2, "EX_Non_NY_CTY") * intStateExempt) 'Non_NY_CTY Personal Exemptions (2) for all other City Taxes

        ' Calculate passes strAddCode ("NYNR") as the locality, so the table must contain a
        ' LocalityCode with that Name.
        strPath = "//NonresidentEarningsTaxRate/LocalityCode[@Name = '" & strLocality & "']/TaxCode"
        xml_nodelist = xml_doc.SelectNodes(strPath, nsm)

        For Each xml_node As XmlNode In xml_nodelist
            Dim xml_attributes As XmlNodeList = xml_node.ChildNodes

            For Each xml_attribute As XmlNode In xml_attributes
                ' New_York_LOW is taken unconditionally when reached, just as YON_LOW is in the
                ' Yonkers routine; the remaining rows are tested against the deduction-adjusted
                ' yearly income, not gross wages.
                If xml_attribute.Attributes("Name").Value = "New_York_LOW" Then
                    dblMinimumTax = Decimal.Parse(xml_attribute.Attributes("MinimumTax").Value)
                    dblTaxRate = Decimal.Parse(xml_attribute.Attributes("TaxRate").Value)
                    dblRegularDeduction = Decimal.Parse(xml_attribute.Attributes("RegularDeduction").Value)
                    Exit For
                Else
                    dblMinimumWage = Decimal.Parse(xml_attribute.Attributes("MinimumWage").Value)
                    dblApplicableWages = Decimal.Parse(xml_attribute.Attributes("ApplicableWages").Value)

                    If (dblTaxableWages > dblMinimumWage) And (dblTaxableWages <= dblApplicableWages) Then
                        dblMinimumTax = Decimal.Parse(xml_attribute.Attributes("MinimumTax").Value)
                        dblTaxRate = Decimal.Parse(xml_attribute.Attributes("TaxRate").Value)
                        dblRegularDeduction = Decimal.Parse(xml_attribute.Attributes("RegularDeduction").Value)
                        Exit For
                    End If
                End If
            Next xml_attribute

            If dblTaxRate = 0 Then
                dblMinimumTax = 0
            Else
                ' The RegularDeduction from the matched row is applied on top of the standard
                ' deduction and exemptions already subtracted above.
                dblMinimumTax = FormatNumber((dblTaxableWages - dblRegularDeduction) * (dblTaxRate / 100), 2)
            End If
        Next xml_node

        dblMinimumTax = dblMinimumTax / intPayPeriods 'ROUND ON THE TOTAL TAX FOR THE YEAR RATHER THAN THE WEEKLY TAX

        Return dblMinimumTax
    End Function

    'CALCULATE OTHER STATE TAXES
    Friend Function CalculateStateOtherTax(ByVal strYear As String, ByVal strState As String, ByVal dblWages As Decimal, Optional ByVal blnFlagNJ_FLI As Boolean = True) As Decimal
        Dim dblStatePercent As Decimal = 0
        Dim dblStateTax As Decimal = 0

        ' The state code selects which numbered setup item holds the percentage, and any state not
        ' listed keeps 0 percent and so returns 0 tax. CInt throws if strYear is not numeric.
        Select Case strState
            Case "AL", "DE", "PA"
                dblStatePercent = GetStateSetupInfo(CInt(strYear), strState, 4)
            Case "NJ"
                ' The NJ flag chooses between setup item 13 (employee) and item 8 (employer);
                ' Calculate omits the argument, so it always gets the default True.
                If blnFlagNJ_FLI = True Then
                    dblStatePercent = GetStateSetupInfo(CInt(strYear), strState, 13) 'Employee
                Else
                    dblStatePercent = GetStateSetupInfo(CInt(strYear), strState, 8) 'Employer
                End If
            Case "NY"  'NEW YORK STATE
                dblStatePercent = GetStateSetupInfo(CInt(strYear), strState, 7) 'New York
            Case "OH"
                ' Ohio combines two setup items; for example, 1.5 and 0.5 give a 2 percent rate.
                dblStatePercent = GetStateSetupInfo(CInt(strYear), strState, 7) + GetStateSetupInfo(CInt(strYear), strState, 8) 'Ohio Filing City Earnings Tax
        End Select

        ' The percentage is applied to the period's wages without rounding; for example, 1000 *
        ' (0.5 / 100) = 5.
        dblStateTax = dblWages * (dblStatePercent / 100)
        Return dblStateTax
    End Function

    '7. CALCULATE STATE SUI TAX
    Friend Function CalculateStateUnemploymentTax(ByVal strYear As String, ByVal strState As String, ByVal dblWages As Decimal) As Decimal
        Dim dblStatePercent As Decimal = 0
        Dim dblStateTax As Decimal = 0

        ' Only AL and NJ have unemployment rates here, and NJ's rate comes from its own lookup
        ' instead of a setup item; every other state gets 0.
        Select Case strState
            Case "AL" : dblStatePercent = GetStateSetupInfo(CInt(strYear), strState, 3)
            Case "NJ"
                dblStatePercent = GetStateSUIRateForNJ(strYear, strState)
        End Select
        dblStateTax = dblWages * (dblStatePercent / 100)
        Return dblStateTax
    End Function

    'GET THE MINIMUM WAGE RATE
    Friend Function GetMinimumWage(ByVal strYear As String, Optional ByVal strState As String = "") As Decimal
        Dim xml_doc As XmlDocument
        Dim dblMinimumWage As Decimal = 0
        Dim nt As New NameTable()
        Dim nsm As XmlNamespaceManager
        Dim strFileName As String = String.Empty

        strFileName = GetMinimumWageFileName(strYear)
        nsm = New XmlNamespaceManager(nt)
        Try
            'READ THE MINIMUM WAGE FILE
            Dim assem As Assembly = Assembly.GetExecutingAssembly()
            ' If no resource has the computed name, the stream is Nothing, the lookup is skipped
            ' and the function returns 0.00 without an error.
            Using strm As Stream = assem.GetManifestResourceStream(strFileName)
            If Not IsNothing(strm) Then
                nsm.AddNamespace("mws", "http://mws.example/xsd")
                xml_doc = New XmlDocument(nt)
                xml_doc.Load(strm)
                Dim strPath As String = String.Empty
                strPath = "//State/StateCode[@Name = '" & strState & "']/SetupItem"
                Dim xml_nodelist As XmlNodeList = xml_doc.SelectNodes(strPath, nsm)

                For Each xml_node As XmlNode In xml_nodelist
                    ' A single SetupItem supplies the amount directly. With several items, each
                    ' one whose effective date, built from its Effective month, "/01/" and the
                    ' requested year, is not after today overwrites the amount, so with items in
                    ' ascending order the latest one already in effect wins.
                    If xml_nodelist.Count = 1 Then
                        dblMinimumWage = Decimal.Parse(xml_node.Attributes("Amount").Value)
                    Else
                        Dim dtEffDate As Date = xml_node.Attributes("Effective").Value & "/01/" & strYear
                        ' The left side is today's date as a short-date string, which Visual Basic
                        ' converts for comparison with the Date value; this makes the comparison
                        ' depend on the current culture's date format.
                        If Now.ToShortDateString >= dtEffDate Then
                            dblMinimumWage = Decimal.Parse(xml_node.Attributes("Amount").Value)
                        End If
                    End If
                Next xml_node
            End If
            End Using

            ' FormatNumber rounds to two places as a string, which is converted back to Decimal on
            ' return.
            GetMinimumWage = FormatNumber(dblMinimumWage, 2)

        Catch ex As Exception
            MsgBox("Error in GetState" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
            Return 0
        End Try
    End Function

    'CALCULATE PA STATE TAX
    Friend Function CalculatePAStateWithholding(ByVal strYear As String, ByVal dblWages As Decimal) As Decimal

        Dim dblStatePercent As Decimal = 0
        Dim dblStateTax As Decimal = 0
        ' The rate is fixed at 3.07 percent whatever the year; for example, 1000 in wages gives
        ' 30.70.
        dblStatePercent = 3.07
        dblStateTax = dblWages * (dblStatePercent / 100)
        Return dblStateTax
    End Function

    'CALCULATE AZ STATE TAX
    Friend Function CalculateAZStateWithholding(ByVal strYear As String, ByVal dblWages As Decimal, ByVal strRate As String) As Decimal
        ' The percent sign is removed so Val can read the number, for example "2.5%" becomes 2.5
        ' and 1000 in wages gives 25; Val returns 0 for text that does not start with a number,
        ' which yields 0 tax.
        strRate = Replace(strRate, "%", "")
        Dim dblStateTax As Decimal = 0
        dblStateTax = dblWages * (Val(strRate) / 100)
        Return dblStateTax
    End Function
#End Region


#Region "Global State Calculation"
    Friend Function Calculate(ByVal strYear As String, ByVal Taxes As CalculatedTaxes, ByVal strPayPeriod As String, _
                      ByVal intFilingStatus As Integer, ByVal dblWages As Decimal, Optional ByVal intFederalExempt As Integer = 0, _
                      Optional ByVal intStateExempt As Integer = 0, Optional ByVal strState As String = "", Optional ByVal dblAUXAmount As Decimal = 0, Optional ByVal strAddCode As String = "", _
                      Optional ByVal strCheckDate As String = "", Optional ByVal blnBoxW4Step2 As Boolean = False, Optional ByVal blnNonresidentAlien As Boolean = False, _
                      Optional ByVal strEmployeeDOH As String = "") As Decimal
        Dim xml_doc As XmlDocument
        Dim dblTaxes As Decimal = 0.0
        Dim nt As New NameTable()
        Dim nsm As XmlNamespaceManager
        Dim strFileName As String = String.Empty

        ' A non-empty state code loads that state's table, and everything else, including FICA and
        ' Medicare, reads the federal table for the year.
        If strState.Length <> 0 Then
            strFileName = GetStateFileName(strYear, strState) '1. GET FILE NAME
        Else
            strFileName = GetFederalFileName(strYear) '1. GET FILE NAME
        End If

        nsm = New XmlNamespaceManager(nt)

        Try

            '2. READ THE XML FILE AND LOAD IT TO XMLDOCUMENT
            Dim assem As Assembly = Assembly.GetExecutingAssembly()
            ' If the resource name does not exist, the stream is Nothing, Load throws, and the
            ' handler below reports the error and returns 0.
            Using strm As Stream = assem.GetManifestResourceStream(strFileName)

            'FEDERAL, FICA, MEDICARE
            'STATE
            'LOCAL
            nsm.AddNamespace("mws", "http://mws.example/xsd")
            ' The document and the namespace manager share one NameTable, so names resolved by the
            ' manager match the document's atomized names in SelectNodes calls.
            xml_doc = New XmlDocument(nt)
            xml_doc.Load(strm)
            End Using

            If Taxes = CalculatedTaxes.FederalIncome Then
                'CALCULATE FEDERAL DEDUCTION
                'A. FIND PERCENT AMOUNT BASED ON PAY PERIOD AND FILING STATUS
                'CALCULATE TAXABLE AMOUNT
                If Val(strYear) > 2019 Then '2020 simplified formula
                    ' For years after 2019, a nonresident alien's wages are first raised by an
                    ' adjustment from the table, and the raised amount then goes through the new
                    ' formula.
                    If blnNonresidentAlien = True Then
                        dblWages = dblWages + GetNonresidentFederalAdjustedAmount(xml_doc, nsm, strPayPeriod, blnBoxW4Step2, strEmployeeDOH)
                    End If
                    dblTaxes = GetNewFederalTaxRate(xml_doc, nsm, strPayPeriod, intFilingStatus, dblWages, blnBoxW4Step2, intFederalExempt, strEmployeeDOH)
                Else 'up to 2019 formula
                    ' Up to 2019, wages are reduced by the per-exemption deduction times the
                    ' number of federal exemptions, and the result is taxed from bracket table M5
                    ' for filing status 0 or M8 for any other status.
                    dblTaxes = dblWages - (GetFederalDeduction(xml_doc, nsm, strPayPeriod) * intFederalExempt)

                    If intFilingStatus = 0 Then
                        dblTaxes = GetFederalTaxRate(xml_doc, nsm, strPayPeriod, "M5", dblTaxes) 'MARRIED RATE
                    Else
                        dblTaxes = GetFederalTaxRate(xml_doc, nsm, strPayPeriod, "M8", dblTaxes) 'SINGLE RATE
                    End If
                End If
            ElseIf Taxes = CalculatedTaxes.Social_Security Then
                'CALCULATE FICA
                dblTaxes = GetEmployeeSocialSecurityTax(xml_doc, nsm, dblWages)
            ElseIf Taxes = CalculatedTaxes.Medicare Then
                'CALCULATE MEDICARE
                dblTaxes = GetMedicareTax(xml_doc, nsm, dblWages)
            ElseIf Taxes = CalculatedTaxes.State_Income Then
                'CALCULATE STATE INCOME
                dblTaxes = CalculateStateTax(xml_doc, nsm, strYear, strPayPeriod, intFilingStatus, intStateExempt, dblWages, strState, dblAUXAmount, strAddCode)
            ElseIf Taxes = CalculatedTaxes.State_Other Then
                'CALCULATE STATE OTHER
                Select Case strState
                    ' Ohio's other tax is read from the loaded document, while every other state
                    ' goes through CalculateStateOtherTax, which reads setup info and ignores this
                    ' document.
                    Case "OH" : dblTaxes = CalculateOHStateOtherTax(xml_doc, nsm, strPayPeriod, intStateExempt, dblWages, strAddCode, strCheckDate)
                    Case Else : dblTaxes = CalculateStateOtherTax(strYear, strState, dblWages)
                End Select
            ElseIf Taxes = CalculatedTaxes.Local_Income Then
                'CALCULATE LOCAL INCOME
                Select Case strState
                    ' Local income tax is handled only for NY and PA; an unrecognized strAddCode
                    ' or state leaves the tax at 0.
                    Case "NY"
                        Select Case strAddCode
                            ' The add-code doubles as the locality name for the nonresident
                            ' lookups, so "NYNR" and "YONR" must exist as LocalityCode names in
                            ' the state table.
                            Case "NYNR" : dblTaxes = GetNYNonresidentEarningsTax(xml_doc, nsm, strPayPeriod, intFilingStatus, intStateExempt, strAddCode, dblWages)
                            Case "NY" : dblTaxes = GetNYEarningsTax(xml_doc, nsm, strPayPeriod, intFilingStatus, intStateExempt, dblWages)
                            Case "YONR" : dblTaxes = GetYonkersNonresidentEarningsTax(xml_doc, nsm, strPayPeriod, strAddCode, dblWages)
                        End Select
                    Case "PA"
                        dblTaxes = CalculateStateOtherTax(strYear, strState, dblWages)
                End Select
            End If

            ' Every dispatch path ends here, so each result is rounded to two places once, after
            ' any per-period division.
            Return FormatNumber(dblTaxes, 2)

        Catch ex As Exception
            ' Any load, XPath or parse failure in the called routines lands here, shows the
            ' message and returns 0, so callers cannot tell an error from a true zero tax.
            MsgBox("Error in Calculate" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
            Return 0
        End Try
    End Function
#End Region

#Region "Calculate Federal Deduction Amount from Tax Table Schedule"
    Friend Function GetFromFederalTableInfo(ByVal strYear As String, ByVal eMaxLimit As Module_Calculation.enumTypeMaxWages) As Decimal
        Dim xml_doc As XmlDocument
        Dim dblWages As Decimal = 0
        Dim nt As New NameTable()
        Dim nsm As XmlNamespaceManager
        Dim strFileName As String = String.Empty
        Dim strQuery As String = String.Empty

        strFileName = GetFederalFileName(strYear)
        nsm = New XmlNamespaceManager(nt)

        Try
            '2. READ THE XML FILE AND LOAD IT TO XMLDOCUMENT
            Dim assem As Assembly = Assembly.GetExecutingAssembly()
            Using strm As Stream = assem.GetManifestResourceStream(strFileName)

            'FEDERAL, FICA, MEDICARE
            'STATE
            'LOCAL
            nsm.AddNamespace("mws", "http://mws.example/xsd")
            xml_doc = New XmlDocument(nt)
            xml_doc.Load(strm)
            End Using

            ' Each enum value maps to one filing-type name in the annual (FT) period table; a
            ' value not listed leaves the query empty.
            Select Case eMaxLimit
                Case Module_Calculation.enumTypeMaxWages.FILINGSTATUS_MARRIED_WITHHOLD
                    strQuery = "//FederalIncomeTaxDeduction/PayPeriods/Period[@Value = 'FT']/FilingStatus/Type[@Name = 'M8']/Bracket"
                Case Module_Calculation.enumTypeMaxWages.FILINGSTATUS_SINGLE_WITHHOLD
                    strQuery = "//FederalIncomeTaxDeduction/PayPeriods/Period[@Value = 'FT']/FilingStatus/Type[@Name = 'M5']/Bracket"
                Case Module_Calculation.enumTypeMaxWages.FILINGSTATUS_MARRIED_PERCENT
                    strQuery = "//FederalIncomeTaxDeduction/PayPeriods/Period[@Value = 'FT']/FilingStatus/Type[@Name = 'M5']/Bracket"
                Case Module_Calculation.enumTypeMaxWages.FILINGSTATUS_SINGLE_PERCENT
                    strQuery = "//FederalIncomeTaxDeduction/PayPeriods/Period[@Value = 'FT']/FilingStatus/Type[@Name = 'M8']/Bracket"
                Case Module_Calculation.enumTypeMaxWages.PERSONALCREDIT
                    strQuery = "//FederalIncomeTaxDeduction/PayPeriods/Period[@Value = 'FT']/FilingStatus/Type[@Name = 'PAC233']/Bracket"
            End Select

            ' The loop keeps the Max of the last matching Bracket, which is the top bound in
            ' document order; if no brackets match, the result is 0.00.
            Dim xml_nodelist As XmlNodeList = xml_doc.SelectNodes(strQuery, nsm)
            For Each xml_node As XmlNode In xml_nodelist
                dblWages = Decimal.Parse(xml_node.Attributes("Max").Value)
            Next xml_node
            GetFromFederalTableInfo = FormatNumber(dblWages, 2)

        Catch ex As Exception
            ' Errors are reported in a message box and reduced to 0, the same way Calculate and
            ' GetMinimumWage handle them.
            MsgBox("Error in GetFromFederalTableInfo" & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
            Return 0
        End Try
    End Function
#End Region

End Module
