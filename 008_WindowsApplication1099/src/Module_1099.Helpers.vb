' Shared helpers for the 1099 screens: they read the assembly's file version, open a PDF, test
' whether a 1099 record already exists, split an address line into street and room, trim ZIP
' codes, bind the vendor combo box, and fill caller-supplied Hashtables with company, vendor or
' preparer fields under fixed integer keys. The database and selection helpers take no parameters
' for their context and instead read module globals (g_strConnectionString, g_MyVendorID,
' g_strYear, g_My1099Form, g_MSGText, g_blnDefaultAdobeReader), so those must hold the intended
' values before each call. Callers then read the Hashtable entries by key number, so the key order
' in each filler must stay fixed.
Imports System.Runtime.Serialization.Formatters
Imports System.Drawing.Text
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Data.Linq.SqlClient
Imports System.Xml
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Reflection

Partial Module Module_1099

#Region "Module Level Structures"
#End Region

#Region "Declaring Win32 Functions"
#End Region

#Region "Module Level Constants"

#End Region

#Region "Module Level Variables"



#End Region

#Region "Function : Retrieve File Version from Assembly Info"
    ''' <summary> Function : Retrieve File Version from Assembly Info </summary>
    Public Function GetAssemblyFileVersion() As String
        ' Scans the executing assembly's own attributes, not inherited ones, and returns the
        ' Version of the first AssemblyFileVersionAttribute it finds.
        Dim _executingAssembly As Assembly = Assembly.GetExecutingAssembly()
        Dim attributes As Object() = _executingAssembly.GetCustomAttributes(False)
        Dim _attribute As [Attribute]

        For Each _attribute In attributes
            If TypeOf _attribute Is AssemblyFileVersionAttribute Then
                Return CType(_attribute, AssemblyFileVersionAttribute).Version
            End If
        Next

        'If no AssemblyFileVersionAttribute found, throw a TargetInvocationException.
        Throw New System.Reflection.TargetInvocationException(New System.Collections.Generic.KeyNotFoundException("Cannot find right Assembly attribute"))
    End Function
#End Region

#Region "Function : Open 1099 Tax Form PDF in Adobe Reader/ First Choice PDF Viewer..."
    ''' <summary> Function : Open 1099 Tax Form PDF in Adobe Reader/ First Choice PDF Viewer... </summary>
    Friend Sub StartAndWaitProcess(ByVal strFile As String)
        ' With the flag set, the file is opened through its default shell association and this
        ' call blocks until that process exits; a missing file does nothing at all.
        If (g_blnDefaultAdobeReader = True) Then 'Default set to Adobe Reader 7.0 or above
            If File.Exists(strFile) Then
                Using _myPdfReader As New Process()
                    With _myPdfReader.StartInfo
                        .FileName = strFile
                        .WindowStyle = ProcessWindowStyle.Normal
                    End With
                    _myPdfReader.Start()
                    _myPdfReader.WaitForExit()
                    _myPdfReader.Close()
                End Using
            End If
        Else 'Default set to First Choice PDF Viewer 
            ' Otherwise the internal viewer form is shown modally without checking that the file
            ' exists, its dialog result is ignored, and the form is disposed once it closes.
            Dim _myPdfView As New Module1099_PdfView
            _myPdfView.fileName = strFile
            If _myPdfView.ShowDialog() = DialogResult.OK Then
            End If
            _myPdfView.Dispose()
        End If
    End Sub
#End Region

#Region "Function : Check Ensure Data Existed Before Creating New 1099 Form"
    ''' <summary> Function : Check Ensure Data Existed Befor Creating New 1099 Form </summary>
    Friend Function FormAlreadyExists() As Boolean
        ' First throws when no row matches, and the empty Catch then leaves the result False, so
        ' both "no matching form" and any database error read as "does not exist".
        FormAlreadyExists = False
        Try
            Dim _dataContext As New MyDatabaseContext(g_strConnectionString)
            _dataContext.ObjectTrackingEnabled = False
            Dim _table = _dataContext.Main_1099
            ' A row counts only when vendor, year and form type all match the current globals.
            Dim _result As Main_1099 = (From M In _table _
                                        Where (M.VendorID = g_MyVendorID) _
                                                And (M.Year = g_strYear) _
                                                And (M.Type1099 = g_My1099Form)).First
            If Not (_result Is Nothing) Then FormAlreadyExists = True

        Catch _ex As Exception

        End Try

    End Function
#End Region

#Region "Function : Retrieve Room from Address Line1..."
    ''' <summary> Function : Retrieve Room from Address Line1... </summary> 
    Friend Sub RetrieveRoomFromAddressLine(ByRef txtStreet As String, ByRef txtRoom As String, _
                                           ByVal txtLine1 As String, ByVal txtLine2 As String)
        Dim _strAddressLine As String = String.Empty
        txtStreet = String.Empty : txtRoom = String.Empty
        Try
            _strAddressLine = IIf(txtLine1.Length <> 0, txtLine1, txtLine2)
            ' Room prefixes are anchored to the start of the line and matched case-insensitively,
            ' so "Suite 200" matches in full, while a bare "STE" or "APT" with no word after it
            ' still matches.
            Dim _roomPattern As String = "^#\w+|^Room \w+|^Apt \w+|^Box \w+|^Suite \w+|^Apartment \w+|^Unit \w+|^\bSUITE\b|^ROOM|^STE|^APT|^UNIT|^BOX|^SUITE|^APARTMENT"
            ' The street is the leftmost text that runs to the end of the line: either a single
            ' trailing word, or digits followed by non-digits. For "123 Main St", the second
            ' alternative matches the whole line, and the room is empty.
            Dim _streetPattern As String = "\w+$|\d+\D+$"
            Dim _roomRegex As New Regex(_roomPattern, RegexOptions.IgnoreCase)
            Dim _streetRegex As New Regex(_streetPattern, RegexOptions.IgnoreCase)
            Dim _roomMatch As Match = _roomRegex.Match(_strAddressLine)
            Dim _streetMatch As Match = _streetRegex.Match(_strAddressLine)

            ' When no street text is found but a room prefix is, the whole line is kept as the
            ' street. For example, "Apt #" has no word or digit at its end and matches "^APT", so
            ' the street is "Apt #" and the room is empty.
            If _streetMatch.Groups(0).Value.Length = 0 And _roomMatch.Groups(0).Value.Length > 0 Then
                txtStreet = _strAddressLine
                txtRoom = ""
            Else
                txtStreet = _streetMatch.Groups(0).Value
                txtRoom = _roomMatch.Groups(0).Value
            End If
        Catch _myEx As Exception
            txtStreet = txtLine1
        End Try
    End Sub
#End Region

#Region "Function : Retrieve Zip Code..."
    ''' <summary> Function : Retrieve Zip Code... </summary>
    Friend Function RetrieveZipCode(ByVal txtVendorZip As String) As String
        RetrieveZipCode = String.Empty
        ' A 10-character value such as "12345-6789" is kept whole, while any other length keeps at
        ' most the first five characters. Mid returns the whole string when it is shorter, and a
        ' Nothing argument throws here because nothing catches it.
        If (txtVendorZip.Length = 10) Then
            RetrieveZipCode = txtVendorZip
        Else
            RetrieveZipCode = Mid(txtVendorZip, 1, 5)
        End If
    End Function
#End Region

#Region "Function : Retrieve Company Information from Database..."
    ''' <summary> Function : Retrieve Company Information from Database... </summary>
    Friend Sub RetrieveCompanyInfomation(ByRef ht_temp As Hashtable)
        ' Hashtable.Add throws on a duplicate key, so the table passed in must be empty. A failure
        ' part way empties the table and shows a message.
        Try

            Dim _securityControl As New WELSANOR.MainSecurityManager
            Dim _datacontext As New MyDatabaseContext(g_strConnectionString)

            Dim _table = _datacontext.Main_BusinessInfo
            ' Company data lives in the single row with Id 1; if that row is missing, First throws
            ' and the Catch below handles it.
            Dim _result As Main_BusinessInfo = (From R In _table _
                                                Where (R.Id = 1) _
                                                Select R).First

            If Not _result Is Nothing Then
                ' Appending "" turns a Nothing column into an empty string, so every key from 0 to
                ' 11 holds a String. Key 12 holds the decrypted SSN, or "" when none is stored.
                ht_temp.Add(0, _result.FederalID & "")
                ht_temp.Add(1, _result.BusinessName & "")
                ht_temp.Add(2, _result.OwnerName & "")
                ht_temp.Add(3, _result.Main_AddressInfo.Address1 & "")
                ht_temp.Add(4, _result.Main_AddressInfo.Address2 & "")
                ht_temp.Add(5, _result.Main_AddressInfo.City & "")
                ht_temp.Add(6, _result.Main_AddressInfo.State & "")
                ht_temp.Add(7, _result.Main_AddressInfo.Zip & "")
                ht_temp.Add(8, _result.Main_AddressInfo.Phone & "")
                ht_temp.Add(9, _result.Main_AddressInfo.ContactPerson & "")
                ht_temp.Add(10, _result.Main_AddressInfo.Fax & "")
                ht_temp.Add(11, _result.Main_AddressInfo.Email & "")
                If Not IsNothing(_result.SoleProprietorSSN) Then
                    ht_temp.Add(12, _securityControl.StringDecrypt(_result.SoleProprietorSSN, g_MSGText))
                Else
                    ht_temp.Add(12, "")
                End If
            End If

        Catch _ex As Exception
            ht_temp.Clear()
            MsgBox("Error during retrieving company information" & vbNewLine & _ex.Message _
                   , MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
#End Region

#Region "Function : Retrieve Vendor Payee Information..."
    ''' <summary> Function : Retrieve Vendor Payee Information... </summary>
    Friend Sub RetrieveVendorInfomation(ByRef ht_temp As Hashtable)
        Try
            Dim _securityControl As New WELSANOR.MainSecurityManager
            Dim _datacontext As New MyDatabaseContext(g_strConnectionString)

            Dim _table = _datacontext.Main_Vendors
            ' The vendor is looked up by the Id column against g_MyVendorID, and a missing row
            ' throws from First into the Catch.
            Dim _result As Main_Vendors = (From R In _table _
                                                Where (R.Id = g_MyVendorID) _
                                                ).First

            If Not _result Is Nothing Then
                ' The key layout is 0 ID, 1 name, 2 Federal ID, 3 to 11 address and contact
                ' fields, 12 the 1099 type, and 13 the box number. Duplicate keys throw, so the
                ' table must arrive empty.
                ht_temp.Add(0, _result.VendorID & "")
                ht_temp.Add(1, _result.VendorName & "")
                ' The Federal ID is decrypted with no Nothing check. If that throws, the table
                ' is emptied and a message is shown.
                ht_temp.Add(2, _securityControl.StringDecrypt(_result.FederalID, g_MSGText))
                ht_temp.Add(3, _result.Main_AddressInfo.Address1 & "")
                ht_temp.Add(4, _result.Main_AddressInfo.Address2 & "")
                ht_temp.Add(5, _result.Main_AddressInfo.City & "")
                ht_temp.Add(6, _result.Main_AddressInfo.State & "")
                ht_temp.Add(7, _result.Main_AddressInfo.Zip & "")
                ht_temp.Add(8, _result.Main_AddressInfo.Phone & "")
                ht_temp.Add(9, _result.Main_AddressInfo.ContactPerson & "")
                ht_temp.Add(10, _result.Main_AddressInfo.Fax & "")
                ht_temp.Add(11, _result.Main_AddressInfo.Email & "")
                ht_temp.Add(12, _result.Type1099 & "")
                ht_temp.Add(13, _result.BoxNumber1099 & "")
            End If

        Catch _ConnectionEx As Exception
            ht_temp.Clear()
            MsgBox("Error during retrieving vendor information" & vbNewLine & _ConnectionEx.Message _
                   , MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
#End Region

#Region "Function : Set Value for Vendor's Combo List"
    ''' <summary> Function : Set Value for Vendor's Combo List </summary>
    Friend Sub GetVendorsList(ByRef cmbBox As Object)
        Dim _dataContext As New MyDatabaseContext(g_strConnectionString)
        _dataContext.ObjectTrackingEnabled = False
        Dim _table = _dataContext.Main_Vendors
        ' The query selects an anonymous ID/Description pair ordered by vendor name, with tracking
        ' off because the rows are only read for display.
        Dim _query = (From F In _table _
                            Order By F.VendorName _
                            Select ID = F.VendorID, Description = F.VendorName).AsQueryable

        If Not _query Is Nothing Then
            ' cmbBox is late-bound, so any control exposing DataSource, DisplayMember and
            ' ValueMember will work.
            cmbBox.DataSource = _query.AsQueryable
            ' The list shows VendorID, and SelectedValue returns it too, as the screens look the
            ' vendor up by it. Nothing here catches errors, so a database failure reaches the caller.
            cmbBox.DisplayMember = "ID"
            cmbBox.ValueMember = "ID"

        End If

    End Sub

#End Region

#Region "Toolkit :: Get Logged on Preparers Information... "
    ''' <summary> Toolkit :: Get Logged on Preparers Information... </summary>
    Friend Sub GetPreparerInformation(ByRef ht_temp As Hashtable)
        Try
            Dim _xmlDocument As New XmlDocument
            ' The file is read from the application's own directory, so a missing or malformed
            ' file goes straight to the message below.
            _xmlDocument.Load(My.Application.Info.DirectoryPath & "\PreparerInfo.xml")

            Dim _xmlNodes As XmlNodeList = _xmlDocument.SelectNodes("Preparer_Info/Info")
            For Each _xmlNode As XmlNode In _xmlNodes
                ' Each Info node must have at least 25 child elements, mapped by position to keys
                ' 0 to 24. Fewer children make Item return Nothing and throw, and a second Info
                ' node repeats the keys and makes Add throw.
                For intCount As Integer = 0 To 24
                    ht_temp.Add(intCount, _xmlNode.ChildNodes.Item(intCount).InnerText)
                Next
            Next

        Catch _myEx As Exception
            ' Unlike the two database fillers, this Catch does not clear the table, so the entries
            ' added before the error remain.
            MsgBox("Error during retrieving your system information" & vbNewLine & _myEx.Message _
                   , MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
#End Region

End Module
