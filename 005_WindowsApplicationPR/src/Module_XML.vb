' Reads and writes small XML settings files: per-company files under g_strDatabasePath and
' g_strMyCompanyID (AdjustPrint.xml, CompanySetup.xml, Customreports.xml) and files beside the
' executable (AdjustForms.xml, SchoolDistrictTaxRates.xml, AdobeReaderSetup.xml). Lookups hand
' back results through ByRef arguments, return values or the module-level g_ settings, and most of
' them quietly do nothing when their file is absent. The custom report routines differ: they load
' Customreports.xml unconditionally, so CreateCustomReportFile must have written it first.
' SaveAdjustFormInformation chains CheckIsElemwntExist and AddNewElemwnToAdjust before editing, so
' the three share AdjustForms.xml and its Forms/Form/FormName layout.
Imports System.IO
Imports System.Xml

Module Module_XML

    ''' <summary>
    ''' Matches Form elements by their CheckName child in the company's AdjustPrint.xml; x and y
    ''' keep the caller's values when the file is missing or no Form matches, and the element text
    ''' is converted to Integer implicitly.
    ''' </summary>
    Friend Sub GetAdjustCheckInformation(ByVal strCheck As String, ByRef x As Integer, ByRef y As Integer)
        Dim XmlDoc As XDocument
        Dim XElements As IEnumerable(Of XElement)
        Dim strFile As String

        strFile = g_strDatabasePath & g_strMyCompanyID & "\AdjustPrint.xml"

        If File.Exists(strFile) Then
            XmlDoc = XDocument.Load(strFile)

            XElements = From Elements In XmlDoc.Descendants("Form") Where Elements.Elements("CheckName").Value = strCheck _
                        Select Elements

            For Each Element As XElement In XElements
                x = XElements.Elements("X_Position").Value
                y = XElements.Elements("Y_Position").Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as GetAdjustCheckInformation but keyed by FormName in AdjustForms.xml next to
    ''' the executable; when several Forms share a name, each pass overwrites x and y, so the last
    ''' match wins.
    ''' </summary>
    Friend Sub GetAdjustFormInformation(ByVal strForm As String, ByRef x As Integer, ByRef y As Integer)
        Dim XmlDoc As XDocument
        Dim XElements As IEnumerable(Of XElement)
        Dim strFile As String

        strFile = Application.StartupPath & "\AdjustForms.xml"

        If File.Exists(strFile) Then
            XmlDoc = XDocument.Load(strFile)

            XElements = From Elements In XmlDoc.Descendants("Form") Where Elements.Elements("FormName").Value = strForm _
                        Select Elements

            For Each Element As XElement In XElements
                x = Element.Elements("X_Position").Value
                y = Element.Elements("Y_Position").Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' A missing file saves nothing. A name the file does not hold yet is added through
    ''' AddNewElemwnToAdjust.
    ''' </summary>
    Friend Sub SaveAdjustFormInformation(ByVal strForm As String, ByVal x As Integer, ByVal y As Integer, Optional ByVal For1099Forms As Boolean = True)
        Dim XmlDoc As XDocument
        Dim XElements As IEnumerable(Of XElement)
        Dim strFile As String

        strFile = Application.StartupPath & "\AdjustForms.xml"

        If File.Exists(strFile) Then
            ' The existence check and append run before the document is loaded, so a newly added
            ' Form is already in XmlDoc when the loop below looks for it.
            If Not CheckIsElemwntExist(strForm) Then AddNewElemwnToAdjust(strForm, x, y)
            XmlDoc = XDocument.Load(strFile)

            XElements = From Elements In XmlDoc.Descendants("Form") Where Elements.Elements("FormName").Value = strForm _
                        Select Elements

            ' Every Form with this FormName is updated, not just the first, and the integers are
            ' stored as their decimal text.
            For Each Element As XElement In XElements
                Element.Elements("X_Position").Value = x
                Element.Elements("Y_Position").Value = y
            Next

            XmlDoc.Save(strFile)
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when the file is missing or no record fits; otherwise the first record in document
    ''' order whose SDNumber equals strSDNumber and whose date range holds the check date supplies
    ''' the rate.
    ''' </summary>
    Friend Function GetSchoolDistrictRateInformationFromXML(ByVal strSDNumber As String, ByVal strCheckDate As String, ByRef blnEarnedIncomeOnly As Boolean) As Decimal
        Dim XmlDoc As XDocument
        Dim XElements As IEnumerable(Of XElement)
        Dim strFile As String

        GetSchoolDistrictRateInformationFromXML = 0

        strFile = Application.StartupPath & "\SchoolDistrictTaxRates.xml"

        If File.Exists(strFile) Then
            XmlDoc = XDocument.Load(strFile)

            XElements = From Elements In XmlDoc.Descendants("SchoolDistrictRecord") Select Elements

            For Each Element As XElement In XElements
                If strSDNumber = Element.Elements("SDNumber").Value Then
                    ' Both ends of the range are inclusive, and all three strings go through
                    ' CDate, so they are parsed under the current culture and text that is not a
                    ' date throws.
                    If (CDate(Element.Elements("FromDate").Value) <= CDate(strCheckDate)) And (CDate(strCheckDate) <= CDate(Element.Elements("ToDate").Value)) Then
                        ' blnEarnedIncomeOnly is only ever set to True here, never reset, so the
                        ' caller must start it at False.
                        If Element.Elements("Calculating").Value.ToUpper = "EARNED INCOME" Then
                            blnEarnedIncomeOnly = True
                        End If
                        ' Val reads the leading number and ignores the rest, so "1.5%" yields 1.5
                        ' and non-numeric text yields 0.
                        GetSchoolDistrictRateInformationFromXML = Val(Element.Elements("Rate").Value)
                        Exit Function
                    End If
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' The combo is cleared and given a blank first entry even when the file is missing, so it
    ''' always holds at least that empty item.
    ''' </summary>
    Friend Sub GetSchoolDistrictList(ByRef cmbBox As System.Windows.Forms.ComboBox)
        Dim strFile As String
        Dim XmlDoc As XDocument
        Dim strDistict As String
        Dim XElements As IEnumerable(Of String)

        cmbBox.Items.Clear()
        cmbBox.Items.Add("")

        strFile = System.Windows.Forms.Application.StartupPath & "\SchoolDistrictTaxRates.xml"

        If System.IO.File.Exists(strFile) Then
            XmlDoc = XDocument.Load(strFile)

            ' Distinct removes repeated district names, since one district can have several dated
            ' rate records.
            XElements = (From Elements In XmlDoc.Descendants("SchoolDistrictRecord") Select Elements.Elements("SchoolDistrictName").Value).Distinct

            For Each strDistict In XElements
                cmbBox.Items.Add(strDistict)
            Next
        End If
    End Sub

    Friend Sub GetAdobeReaderSetup()
        Dim strSource As String
        strSource = System.AppDomain.CurrentDomain.BaseDirectory

        If File.Exists(strSource & "AdobeReaderSetup.xml") Then
            Using oXmlReader As XmlTextReader = New XmlTextReader(strSource & "AdobeReaderSetup.xml")
            ' Clearing the resolver stops the reader from fetching external resources such as DTDs
            ' referenced by the file.
            oXmlReader.XmlResolver = Nothing
            While oXmlReader.Read
                Select Case oXmlReader.NodeType
                    Case XmlNodeType.Element
                        Dim strName As String = oXmlReader.Name
                        If strName = "Use_AdobeReader" Then
                            ' Only the exact text "Y" gives True; any other content gives False,
                            ' and if the element is absent the global keeps its previous value.
                            g_blnDefaultAdobeReader = IIf(oXmlReader.ReadInnerXml().ToString = "Y", True, False)
                        End If
                End Select
            End While
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Fills the g_ *_Setup globals from the company's CompanySetup.xml; a flag becomes True only
    ''' when its element text is exactly "Y", and nothing changes when the file is missing.
    ''' </summary>
    Friend Sub GetCompanySetupInformation()
        Dim strFile As String
        Dim XmlDoc As XDocument
        Dim XElements As IEnumerable(Of XElement)

        strFile = g_strDatabasePath & g_strMyCompanyID & "\CompanySetup.xml"

        If File.Exists(strFile) Then
            XmlDoc = XDocument.Load(g_strDatabasePath & g_strMyCompanyID & "\CompanySetup.xml")

            XElements = From Elements In XmlDoc.Descendants("CompanySetup") Select Elements

            For Each Element As XElement In XElements
                g_blnDefaultUseFederalMinWage_Setup = IIf(XElements.Elements("FederalMinWage").Value = "Y", True, False)
                g_blnDefaultAutoNumberingOfEmployees_Setup = IIf(XElements.Elements("AutoNumbering").Value = "Y", True, False)
                g_blnDefaultCheckForDuplicateSSN_Setup = IIf(XElements.Elements("DuplicateSSN").Value = "Y", True, False)
                g_blnDefaultInclude1099EmployeesOnPayrollReports_Setup = IIf(XElements.Elements("Include1099").Value = "Y", True, False)
                g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup = IIf(XElements.Elements("PrintTimeOnCheck").Value = "Y", True, False)
                g_blnDefaultCheckForDuplicateCheckNumber_Setup = IIf(XElements.Elements("DuplicateCheck").Value = "Y", True, False)
                g_blnDefaultPrintCheckAmountWithDollarSign_Setup = IIf(XElements.Elements("PrintDollarSign").Value = "Y", True, False)
                g_blnDefaultUseDateOfHiredForCalculationVacAndSickTime_Setup = IIf(XElements.Elements("UseSeniorityDateCalVacSick").Value = "Y", True, False)
                g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = IIf(XElements.Elements("Use_Defined_Prepare_Firm_Info").Value = "Y", True, False)
                ' Implicit string-to-Integer conversion: non-numeric text here throws
                ' InvalidCastException.
                g_intDefaultCheckingAccount_Setup = XElements.Elements("Checking_Account").Value
                ' A "Y" in the ninth character of g_strCustomerModules forces index 0 instead of
                ' looking up FederalIndexState.
                If Mid(g_strCustomerModules, 9, 1) = "Y" Then
                    g_intDefaultIndexState_Setup = 0
                Else
                    g_intDefaultIndexState_Setup = GetCustomerStateIndex(XElements.Elements("FederalIndexState").Value)
                End If
                g_intDefaultPrintOwnerNameFirst_Setup = GetCustomerStateIndex(XElements.Elements("Print_Owner_Name_Corres_First").Value)
                g_blnDefaultPrintDirectlyToPrinter_Setup = IIf(XElements.Elements("Print_Direct_To_Printer").Value = "Y", True, False)
                g_blnDefaultDirectDepositCheckFormat_Setup = IIf(XElements.Elements("DirectDeposit_Check_Format").Value = "Y", True, False)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Appends one Form to the root of an existing Customreports.xml; Load throws if the file is
    ''' absent, and RealIndex is not checked against existing Forms, so CheckIsCustomReportExist is
    ''' the way to avoid duplicates.
    ''' </summary>
    Friend Sub AddNewCustomReport(ByVal strIndex As String, ByVal strReportName As String, ByVal strReportOrientation As String, ByVal strEmployeeInfo As String, ByVal strBodyInfo As String)
        Dim XmlReport As XmlDocument
        Dim XmlFragment As XmlDocumentFragment
        Dim oRootNode As XmlNode
        Dim blnValues As String
        Dim strFileName As String
        Dim strNewLine As String

        strFileName = g_strDatabasePath & g_strMyCompanyID & "\Customreports.xml"
        strNewLine = Environment.NewLine

        ' SecurityElement.Escape turns &, <, >, quotes and apostrophes into entities, so a name
        ' such as "Pay & Tax" still parses when the fragment is assigned; the variable holds
        ' markup text despite its name.
        blnValues = "<Form RealIndex=""" & System.Security.SecurityElement.Escape(strIndex) & """>" & strNewLine &
                    "<ReportName>" & System.Security.SecurityElement.Escape(strReportName) & "</ReportName>" & strNewLine &
                    "<ReportOrientation>" & System.Security.SecurityElement.Escape(strReportOrientation) & "</ReportOrientation>" & strNewLine &
                    "<EmployeeInfo>" & System.Security.SecurityElement.Escape(strEmployeeInfo) & "</EmployeeInfo>" & strNewLine &
                    "<BodyInfo>" & System.Security.SecurityElement.Escape(strBodyInfo) & "</BodyInfo>" & strNewLine &
                    "</Form>"

        XmlReport = New XmlDocument
        XmlReport.Load(strFileName)

        XmlFragment = XmlReport.CreateDocumentFragment
        XmlFragment.InnerXml = blnValues

        oRootNode = XmlReport.DocumentElement
        oRootNode.AppendChild(XmlFragment)

        XmlReport.Save(strFileName)
    End Sub

    Friend Sub DeleteCustomReport(ByVal strIndex As String)
        Dim oRootNode As XmlNode
        Dim strFileName As String
        Dim strNodeName As String

        strFileName = g_strDatabasePath & g_strMyCompanyID & "\Customreports.xml"
        ' For strIndex "3" the XPath is /Forms/Form[@RealIndex="3"], which matches a Form directly
        ' under a Forms root.
        strNodeName = "/Forms/Form[@RealIndex=""" & strIndex & """]"

        Dim XmlReport As XmlDocument
        XmlReport = New XmlDocument
        XmlReport.Load(strFileName)

        ' SelectSingleNode returns only the first match, so one call removes at most one Form.
        oRootNode = XmlReport.SelectSingleNode(strNodeName)

        If oRootNode IsNot Nothing Then
            oRootNode.ParentNode.RemoveChild(oRootNode)
        End If

        ' The file is saved even when no Form matched, leaving its content unchanged.
        XmlReport.Save(strFileName)
    End Sub

    ''' <summary>
    ''' True when at least one Form under the Forms root carries the given RealIndex; a missing file
    ''' throws from Load instead of returning False.
    ''' </summary>
    Friend Function CheckIsCustomReportExist(strIndex As String) As Boolean
        Dim oRootNode As XmlNode
        Dim strFileName As String
        Dim strNodeName As String

        strFileName = g_strDatabasePath & g_strMyCompanyID & "\Customreports.xml"
        CheckIsCustomReportExist = False
        strNodeName = "/Forms/Form[@RealIndex=""" & strIndex & """]"

        Dim XmlReport As XmlDocument
        XmlReport = New XmlDocument
        XmlReport.Load(strFileName)

        oRootNode = XmlReport.SelectSingleNode(strNodeName)

        If oRootNode IsNot Nothing Then
            CheckIsCustomReportExist = True
        End If
    End Function

    Friend Sub EditCustomReport(ByVal strIndex As String, ByVal strReportName As String, ByVal strReportOrientation As String, ByVal strEmployeeInfo As String, ByVal strBodyInfo As String)
        Dim oRootNode As XmlNode
        Dim strFileName As String
        Dim strNodeName As String

        strFileName = g_strDatabasePath & g_strMyCompanyID & "\Customreports.xml"
        strNodeName = "/Forms/Form[@RealIndex=""" & strIndex & """]"

        Dim XmlReport As XmlDocument
        XmlReport = New XmlDocument
        XmlReport.Load(strFileName)

        oRootNode = XmlReport.SelectSingleNode(strNodeName)

        If oRootNode IsNot Nothing Then
            ' Children are addressed by position and assume the order ReportName,
            ' ReportOrientation, EmployeeInfo, BodyInfo written by AddNewCustomReport and
            ' CreateCustomReportFile; XmlDocument drops insignificant whitespace by default, so
            ' the newlines between elements do not take up indexes.
            oRootNode.ChildNodes(0).InnerText = strReportName
            oRootNode.ChildNodes(1).InnerText = strReportOrientation
            oRootNode.ChildNodes(2).InnerText = strEmployeeInfo
            oRootNode.ChildNodes(3).InnerText = strBodyInfo
        End If

        XmlReport.Save(strFileName)
    End Sub

    ''' <summary>
    ''' Creates or overwrites Customreports.xml with a Forms root holding a single Form whose
    ''' RealIndex is "1"; any earlier reports in the file are lost.
    ''' </summary>
    Friend Sub CreateCustomReportFile(ByVal strReportName As String, ByVal strReportOrientation As String, ByVal strEmployeeInfo As String, ByVal strBodyInfo As String)
        Dim strFileName As String
        strFileName = g_strDatabasePath & g_strMyCompanyID & "\Customreports.xml"

        Dim oSettings As XmlWriterSettings
        oSettings = New XmlWriterSettings With {.Indent = True}

        Dim oWriter As XmlWriter = XmlWriter.Create(strFileName, oSettings)

        With oWriter
            .WriteStartDocument()
            .WriteStartElement("Forms")

            .WriteStartElement("Form")
            .WriteAttributeString("RealIndex", "1")

            .WriteStartElement("ReportName")
            ' WriteString escapes markup characters itself, so no manual escaping is needed here
            ' as in AddNewCustomReport.
            .WriteString(strReportName)
            .WriteEndElement()

            .WriteStartElement("ReportOrientation")
            .WriteString(strReportOrientation)
            .WriteEndElement()

            .WriteStartElement("EmployeeInfo")
            .WriteString(strEmployeeInfo)
            .WriteEndElement()

            .WriteStartElement("BodyInfo")
            .WriteString(strBodyInfo)
            .WriteEndElement()

            .WriteEndElement()

            ' WriteEndDocument closes the still-open Forms element, and Close flushes the indented
            ' output to disk.
            .WriteEndDocument()
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' True when at least one Form in AdjustForms.xml has this FormName; a missing file gives
    ''' False.
    ''' </summary>
    Friend Function CheckIsElemwntExist(strElement As String) As Boolean
        Dim XmlDoc As XDocument
        Dim XElements As IEnumerable(Of XElement)
        Dim strFile As String
        CheckIsElemwntExist = False

        strFile = Application.StartupPath & "\AdjustForms.xml"

        If File.Exists(strFile) Then
            XmlDoc = XDocument.Load(strFile)

            XElements = From Elements In XmlDoc.Descendants("Form") Where Elements.Elements("FormName").Value = strElement _
                        Select Elements

            For Each Element As XElement In XElements
                CheckIsElemwntExist = True
            Next
        End If
    End Function

    ''' <summary>
    ''' Loads AdjustForms.xml without checking that it exists, so callers such as
    ''' SaveAdjustFormInformation test for it first.
    ''' </summary>
    Friend Sub AddNewElemwnToAdjust(strNameForm As String, x As Integer, y As Integer)
        Dim oAdjust As XmlDocument
        Dim oRootNode As XmlNode
        Dim tempStr As String
        Dim strFile As String

        strFile = Application.StartupPath & "\AdjustForms.xml"

        oAdjust = New XmlDocument
        oAdjust.Load(strFile)
        ' The path "Forms" is evaluated from the document node, so it finds the root only when the
        ' root element is named Forms; otherwise oRootNode is Nothing and AppendChild throws.
        oRootNode = oAdjust.SelectSingleNode("Forms")

        Dim newelement As XmlElement
        newelement = oAdjust.CreateElement("Form")
        ' For "W2", 10 and -5 this builds
        ' <FormName>W2</FormName><X_Position>10</X_Position><Y_Position>-5</Y_Position>, which
        ' InnerXml parses into three child elements of the new Form.
        tempStr = "<FormName>" & strNameForm & "</FormName>" & "<X_Position>" & x.ToString & "</X_Position>" & "<Y_Position>" & y.ToString & "</Y_Position>"
        newelement.InnerXml = tempStr

        oRootNode.AppendChild(newelement)
        oAdjust.Save(strFile)
    End Sub
End Module
