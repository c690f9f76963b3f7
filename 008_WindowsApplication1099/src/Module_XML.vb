' Reads and writes program settings kept in XML files. Fenvotro.xml supplies the database path,
' returned through a ByRef argument, and the default Adobe Reader flag, stored in a shared Utility
' field. CreditsUpdate.xml holds form positions, which are read and written back by matching a
' FORM's NAME child. When a file is absent, each routine returns without touching its outputs.
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq
Module Module_XML
    Friend Sub GetDatabasePathInformation(ByRef strSourceDatabasePath As String)
        ' The relative name resolves against the current working directory, unlike the
        ' base-directory path in GetAdobeReaderSetup; if several PATH elements exist, the last one
        ' read wins.
        If File.Exists("Fenvotro.xml") Then
            Using xReader As XmlReader = New XmlTextReader("Fenvotro.xml")
            Do While xReader.Read()
                Select Case xReader.NodeType
                    Case XmlNodeType.Element
                        Select Case xReader.Name
                            Case "PATH"
                                ' ReadElementContentAsString returns the text content, so escaped
                                ' characters such as &amp; are unescaped.
                                strSourceDatabasePath = xReader.ReadElementContentAsString()
                        End Select
                End Select
            Loop
            End Using
        End If
    End Sub

    Friend Sub GetAdjustFormInformation(strForm As String, ByRef x As Integer, ByRef y As Integer)
        If System.IO.File.Exists("CreditsUpdate.xml") Then
            Dim doc As XDocument = XDocument.Load("CreditsUpdate.xml")
            Dim query = From d In doc.Descendants("FORM") Where d.<NAME>.Value = strForm Select d
            For Each d In query
                ' Value on the sequence reads the first matched FORM's POSITION_X, converted
                ' implicitly to Integer; with no match, x and y stay unchanged.
                x = query.<POSITION_X>.Value
                y = query.<POSITION_Y>.Value
            Next
        End If
    End Sub

    Friend Sub SaveAdjustFormInformation(strForm As String, x As Integer, y As Integer)
        If System.IO.File.Exists("CreditsUpdate.xml") Then
            Dim doc As XDocument = XDocument.Load("CreditsUpdate.xml")
            Dim query = From d In doc.Descendants("FORM") Where d.<NAME>.Value = strForm Select d
            For Each d In query
                ' Setting Value on the sequence changes only the first matched element, and the
                ' file is saved even when nothing matched.
                query.<POSITION_X>.Value = x
                query.<POSITION_Y>.Value = y
            Next
            doc.Save("CreditsUpdate.xml")
        End If
    End Sub

    Friend Sub GetAdobeReaderSetup()
        Dim xReader As XmlReader
        Dim xnodetype As XmlNodeType
        Dim strParameter As String
        Dim strCurrentDirectory As String
        strCurrentDirectory = AppDomain.CurrentDomain.BaseDirectory

        If File.Exists(strCurrentDirectory & "Fenvotro.xml") Then
            xReader = New XmlTextReader(strCurrentDirectory & "Fenvotro.xml")
            Using xReader
            Do While xReader.Read()
                xnodetype = xReader.NodeType
                Select Case xnodetype
                    Case XmlNodeType.Element
                        strParameter = xReader.Name
                        Select Case strParameter
                            Case "DEFAULTADOBEREADER"
                                ' Only the exact, case-sensitive text Yes gives True.
                                Utility.g_blnDefaultAdobeReader = IIf(xReader.ReadInnerXml.ToString = "Yes", True, False)
                        End Select
                End Select
            Loop
            End Using
        End If
    End Sub
End Module
