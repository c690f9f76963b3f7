Option Explicit On
Option Strict On

Imports System.Xml
Imports System.IO
Imports System.Reflection
Partial Module Module_TaxTables

    '***************************************************************************************
    '**
    '** GetPreTaxLimit
    '**
    '**
    '** Modification history:
    '**
    '** 09/26/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetPreTaxLimit(strYear As String, enumType As PreTaxTypeLimit) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            ' The name must match a manifest resource name exactly, including case. When none
            ' matches, this returns Nothing, Load below fails, the Catch shows its message and 0
            ' is returned.
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' Any enumType other than the three listed leaves the path empty. SelectNodes then
            ' throws and the Catch returns 0.
            Select Case enumType
                Case PreTaxTypeLimit.EmployeeSocialSecurityTaxLimit
                    strXMLNodePath = "//Employee/SocialSecurityTaxes/Limits/Limit"
                Case PreTaxTypeLimit.EmployerSocialSecurityTaxLimit
                    strXMLNodePath = "//Employer/SocialSecurityTaxes/Limits/Limit"
                Case PreTaxTypeLimit.EmployerFuileTaxLimit
                    ' Same node that GetEmployerFUTATaxLimit reads.
                    strXMLNodePath = "//Employer/FutaTaxes/Limits/WageBase"
            End Select
            ' The paths carry no prefix, so they match only elements in no namespace, and the "n"
            ' mapping plays no part in them. Each path finds its Employee or Employer section
            ' anywhere in the year's file, which also holds the tables the other readers ask for.
            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            ' When several nodes match, the last one wins. When none match, the result stays 0 and
            ' no message is shown, so a 0 from here cannot be told apart from a failed read.
            For Each node As XmlNode In nodelist
                ' A node without an Amount attribute gives Nothing here and throws. Decimal.Parse
                ' follows the current culture, so the file's decimal separator must match the
                ' machine's.
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            ' Rounds to two decimals through a culture-formatted string. 118500 becomes
            ' "118,500.00" and comes back as 118500, but a value stored as 0.0145 comes back as
            ' 0.01.
            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Pre Tax Limit Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            ' Callers get 0 on any failure, after the message box.
            decRetVal = 0D
        End Try
        Return decRetVal

    End Function
    '***************************************************************************************
    '**
    '** GetResourceTextFile
    '**
    '** XML has the same file name so use it and new path
    '** 
    '**
    '** Modification history:
    '**
    '** 09/28/2025      New function
    '** 
    '**
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetResourceTextFile(ByVal filename As String) As String

        Dim result As String = String.Empty

        ' Reads the whole embedded resource as text. When the name matches no resource the stream
        ' is Nothing and StreamReader throws; nothing here catches it, so the exception reaches
        ' the caller.
        Using stream As Stream = [Assembly].GetExecutingAssembly.GetManifestResourceStream(filename)
            Using sr As New StreamReader(stream)
                ' StreamReader reads UTF-8 unless the text starts with a byte order mark for
                ' another encoding.
                result = sr.ReadToEnd()
            End Using
        End Using

        Return result

    End Function

    '***************************************************************************************
    '**
    '** GetEmployeeSocialSecurityTaxRate
    '**
    '**
    '** Modification history:
    '**
    '** 09/29/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployeeSocialSecurityTaxRate(strYear As String) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' Same lookup rules as GetPreTaxLimit: last match wins, 0 when nothing matches or the
            ' read fails, and the value is rounded to two decimals.
            strXMLNodePath = "//Employee/SocialSecurityTaxes/Rates/Rate"

            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            For Each node As XmlNode In nodelist
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Employee Social Security Tax Rate Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            decRetVal = 0D
        End Try
        Return decRetVal

    End Function

    '***************************************************************************************
    '**
    '** GetEmployeeSocialSecurityTaxLimit
    '**
    '**
    '** Modification history:
    '**
    '** 09/26/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployeeSocialSecurityTaxLimit(strYear As String) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' Same node that GetPreTaxLimit reads for EmployeeSocialSecurityTaxLimit, with the
            ' same rules.
            strXMLNodePath = "//Employee/SocialSecurityTaxes/Limits/Limit"

            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            For Each node As XmlNode In nodelist
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Employee Social Security Tax Limit Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            decRetVal = 0D
        End Try
        Return decRetVal

    End Function
    '***************************************************************************************
    '**
    '** GetEmployerMedicareTaxRate
    '**
    '**
    '** Modification history:
    '**
    '** 09/29/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployerMedicareTaxRate(strYear As String) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' Same lookup and two-decimal rounding as GetPreTaxLimit; a rate with more than two
            ' decimals loses the rest.
            strXMLNodePath = "//Employer/HiMedicareTaxes/Rates/Rate"

            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            For Each node As XmlNode In nodelist
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Employer Medicare Tax Rate Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            decRetVal = 0D
        End Try
        Return decRetVal

    End Function
    '***************************************************************************************
    '**
    '** GetEmployerFUTATaxRate
    '**
    '**
    '** Modification history:
    '**
    '** 09/29/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployerFUTATaxRate(strYear As String) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' Same lookup and two-decimal rounding as GetPreTaxLimit; a rate with more than two
            ' decimals loses the rest.
            strXMLNodePath = "//Employer/FutaTaxes/Rates/Rate"

            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            For Each node As XmlNode In nodelist
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Employer FUTA Tax Rate Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            decRetVal = 0D
        End Try
        Return decRetVal

    End Function
    '***************************************************************************************
    '**
    '** GetEmployerFUTATaxLimit
    '**
    '**
    '** Modification history:
    '**
    '** 09/29/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployerFUTATaxLimit(strYear As String) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' Same node that GetPreTaxLimit reads for EmployerFuileTaxLimit, with the same rules.
            strXMLNodePath = "//Employer/FutaTaxes/Limits/WageBase"

            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            For Each node As XmlNode In nodelist
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Employer FUTA Tax Limit Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            decRetVal = 0D
        End Try
        Return decRetVal

    End Function
    '***************************************************************************************
    '**
    '** GetEmployerSocialSecurityTaxRate
    '**
    '**
    '** Modification history:
    '**
    '** 09/29/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployerSocialSecurityTaxRate(strYear As String) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' Same lookup and two-decimal rounding as GetPreTaxLimit; a rate with more than two
            ' decimals loses the rest.
            strXMLNodePath = "//Employer/SocialSecurityTaxes/Rates/Rate"

            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            For Each node As XmlNode In nodelist
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Employer Social Security Tax Rate Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            decRetVal = 0D
        End Try
        Return decRetVal

    End Function
    '***************************************************************************************
    '**
    '** GetEmployerSocialSecurityTaxLimit
    '**
    '**
    '** Modification history:
    '**
    '** 09/29/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployerSocialSecurityTaxLimit(strYear As String) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' Same node that GetPreTaxLimit reads for EmployerSocialSecurityTaxLimit, with the
            ' same rules.
            strXMLNodePath = "//Employer/SocialSecurityTaxes/Limits/Limit"

            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            For Each node As XmlNode In nodelist
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Employer Social Security Tax Limit Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            decRetVal = 0D
        End Try
        Return decRetVal

    End Function
    '***************************************************************************************
    '**
    '** GetEmployeeHiMedicareWagesLimit
    '**
    '** These rates are way to cumbersome to use XML extract so hard override
    '** is used
    '**
    '** Modification history:
    '**
    '** 09/29/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployeeHiMedicareWagesLimit(strYear As String, _
                                                    intFilingStatus As Integer) As Decimal
        Dim decLimit As Decimal = 0D
        ' strYear does not change the result. Only head_of_household gets 125000; every other
        ' code, including ones not listed in the enum, gets 200000.
        Select Case intFilingStatus
            Case Module_TaxTables._FilingStatusTypes.head_of_household
                decLimit = 125000D
            Case Else
                decLimit = 200000D
        End Select
        ' Both amounts are whole numbers, so the round trip through FormatNumber returns them
        ' unchanged.
        Return CDec(FormatNumber(decLimit, 2))

    End Function
    '***************************************************************************************
    '**
    '** GetEmployeeHiMedicareRate
    '**
    '**
    '** Modification history:
    '**
    '** 09/29/2025      New function
    '**     
    '***************************************************************************************
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Friend Function GetEmployeeHiMedicareRate(strYear As String, _
                                              intFilingStatus As Integer) As Decimal
        ' Namespace manager for the XML file
        Dim nt As New Xml.NameTable
        Dim dblLimit As Decimal = 0D

        Dim strXMLNodePath As String = String.Empty
        Dim strFileName As String
        Dim decRetVal As Decimal
        Dim strFilingStatus As String = String.Empty
        '
        ' Determine tax payroll year and generate file name
        '
        strFileName = GetFederalFileName(strYear)

        ' Create the namespace manager for the file.
        Dim nsmgr As New Xml.XmlNamespaceManager(nt)

        ' Each value is the tail of an XPath predicate, closing bracket included, joined below
        ' after "Rate[". A filing status not listed leaves it empty, so the path ends in "[" and
        ' fails to compile, and the Catch returns 0.
        Select Case intFilingStatus
            Case Module_TaxTables._FilingStatusTypes.single_or_married_filing_separately
                ' Code='4' has no @, so it tests a child element named Code whose text is 4, not
                ' an attribute.
                strFilingStatus = "Code='4']"
            Case Module_TaxTables._FilingStatusTypes.married_filing_jointly
                strFilingStatus = "Code='5']"
            Case Module_TaxTables._FilingStatusTypes.head_of_household
                strFilingStatus = "Code='6']"
            Case Module_TaxTables._FilingStatusTypes.qualifying_surviving_spouse
                strFilingStatus = "Code='7']"
        End Select


        Try


            Dim assm As [Assembly]
            Dim inputStream As Stream

            assm = [Assembly].GetExecutingAssembly()
            inputStream = assm.GetManifestResourceStream(strFileName)

            ' Add a namespace to use for resolving the tags with prefixes.
            nsmgr.AddNamespace("n", "http://www.ssa.gov/OACT/TR")

            ' Create the Xmldocument and load it from the file.
            Dim xmlDoc As New XmlDocument(nt)
            Using inputStream
                xmlDoc.Load(inputStream)
            End Using

            ' married_filing_jointly, for example, gives
            ' "//Employee/HiMedicareTaxes/Rates/Rate[Code='5']".
            strXMLNodePath = "//Employee/HiMedicareTaxes/Rates/Rate[" & strFilingStatus

            Dim nodelist As Xml.XmlNodeList = xmlDoc.SelectNodes(strXMLNodePath, nsmgr)
            For Each node As XmlNode In nodelist
                ' Last matching Rate wins; with no match the rate stays 0 and no message is shown.
                dblLimit = Decimal.Parse(node.Attributes("Amount").Value)
            Next

            decRetVal = CDec(FormatNumber(dblLimit, 2))

        Catch ex As Exception
            MsgBox("Get Employee Hi Medicare Rate Error" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            decRetVal = 0D
        End Try
        Return decRetVal

    End Function

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetMinimumWageFileName(strYear As String) As String
        Dim strFilename As String = String.Empty
        ' Builds the same name as GetFederalFileName, so both read the same embedded file.
        strFilename = "SSA_data_" & Mid(strYear, 3, 2) & "_bt.xml"
        Return strFilename
    End Function

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Public Function GetFederalFileName(strYear As String) As String
        Dim strFilename As String = String.Empty
        ' Characters 3 and 4 of the year pick the file, so "2025" gives "SSA_data_25_bt.xml". Mid
        ' counts from 1 and returns an empty string when the year is shorter than 3 characters, so
        ' "25" gives "SSA_data__bt.xml".
        strFilename = "SSA_data_" & Mid(strYear, 3, 2) & "_bt.xml"
        Return strFilename
    End Function

End Module
