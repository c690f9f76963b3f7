' Holds the fixed option lists the payroll screens offer, plus helpers that put them into combo
' boxes and grid maps or look positions up in them. Each Get...List sub clears a combo box and
' copies one list into it in order, so a box's selected index is that item's index in the list.
' The state helpers convert between a postal code, its position in listState and its position in
' the comma-separated g_strCustomerStates. Two map fillers read the SQL Server Compact database
' and add key and text pairs to a map the caller passes in. SetLocalityInformation binds two
' locality maps to column 0 of two grids.
Imports System.Data.SqlServerCe
Partial Module Module_Main
    ' The forms whose print position can be adjusted, by the names their printing reads.
    Friend listPR_Adjust As Object = New List(Of String)({"W2", "W-2", "25_W2", "Print_Form_W2_Blank", "W2c", "PR_W3c_23", "1096", "1096_2023"})
    Friend listOutputFormat As Object = New List(Of String)({"Detail", "Summary"})
    ''' <summary>
    ''' Index 0 is quarter 1, so a box filled from this list has selected index = quarter - 1.
    ''' </summary>
    Friend listQuarter As Object = New List(Of String)({"1", "2", "3", "4"})
    ' Entry methods in the order of PR_TypeEntries (Main_CheckRegister.PrEntryMethod).
    Friend listEntryMethod As Object = New List(Of String)({"Back Out Check", "Gross to Net", "After the Fact", "Net to Gross", "Edit Check"})
    Friend listSelectPrintFormat As Object = New List(Of String)({"Check on Top", "Check in Middle", "Check on Bottom"})
    ' Deposit schedules of line 16 of Forms 941 and 943.
    Friend listDepositor As Object = New List(Of String)({"Less than $2,500", "Monthly Schedule Depositor", "Semiweekly Schedule Depositor"})
    Friend listCompanyTypeFile As Object = New List(Of String)({"941", "943", "944"})
    Friend listCompanyEFTPSType As Object = New List(Of String)({"940", "941", "943", "944", "945"})
    Friend listCustomReportDescription As Object = New List(Of String)({"Employee", "Gross Wages", "Deductions", "Net Pay"})
    ' The after-the-fact entry's ways (PR_ATFEntriesNew.ComboBox1): taxes typed, social security and
    ' Medicare worked out, the net check typed (the first deduction takes the gap), a previous check.
    Friend listATFHandlingMethod As Object = New List(Of String)({"Enter Taxes", "Calculate Social Security and Medicare", "Default Net Check", "Previous Check"})
    ' States whose localities levy a payroll tax (local rates, local reports).
    Friend listStateWithLocalTax As Object = New StateLocalTaxList({"Alabama", "California", "Colorado", "Delaware", "Indiana", "Iowa", "Kansas", "Kentucky", "Maryland", "Michigan", "Missouri", "New Jersey", "New York", "Ohio", "Oregon", "Pennsylvania", "West Virginia"})
    ' The 53 states and territories of Form 940 Schedule A, in its order; the 940 screens keep
    ' their state boxes at the same positions.
    Friend listState As Object = New List(Of String)({"AK", "AL", "AR", "AZ", "CA", "CO", "CT", "DC", "DE", "FL", "GA", "HI", "IA", "ID", "IL", "IN", "KS", "KY", "LA", "MA", "MD", "ME", "MI", "MN", "MO", "MS", "MT", "NC", "ND", "NE", "NH", "NJ", "NM", "NV", "NY", "OH", "OK", "OR", "PA", "RI", "SC", "SD", "TN", "TX", "UT", "VA", "VT", "WA", "WI", "WV", "WY", "PR", "VI"})

    ''' <summary>A list of states (names or codes), asked by the forms under several names.</summary>
    Friend Class StateLocalTaxList
        Inherits List(Of String)
        ''' <summary>
        ''' The given states are copied into the list in the order supplied.
        ''' </summary>
        Public Sub New(ByVal states As IEnumerable(Of String))
            MyBase.New(states)
        End Sub
        ''' <summary>
        ''' Every query member of this class runs the same exact, case-sensitive Contains test. This
        ''' list holds full names, so "Ohio" gives True but "OH" or "ohio" gives False.
        ''' </summary>
        Public Function IsStateWithLocalTax(ByVal strState As String) As Boolean
            Return Contains(strState)
        End Function
        Public Function StateName(ByVal strState As String) As Boolean
            Return Contains(strState)
        End Function
        Public Overloads Function Exists(ByVal strState As String) As Boolean
            Return Contains(strState)
        End Function
        ''' <summary>
        ''' A String argument picks this overload and returns a Boolean, while an Integer index
        ''' still reaches the inherited indexer and returns the state name.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal strState As String) As Boolean
            Get
                Return Contains(strState)
            End Get
        End Property
        Public Function SmartContains(ByVal strState As String) As Boolean
            Return Contains(strState)
        End Function
    End Class

    ''' <summary>
    ''' A 10-character value such as "12345-6789" is kept whole; anything else is cut to its first
    ''' five characters, so "123456789" gives "12345" and a shorter "123" comes back unchanged.
    ''' </summary>
    Friend Function RetrieveZipCode(ByVal txtVendorZip As String) As String
        Dim bBack As String = String.Empty
        If (txtVendorZip.Length = 10) Then
            bBack = txtVendorZip
        Else
            bBack = Mid(txtVendorZip, 1, 5)
        End If
        Return bBack
    End Function
    ''' <summary>
    ''' Turns a position in listState into the position of that code in g_strCustomerStates. For
    ''' example, with "CA,NY", intState 34 ("NY") gives 1. A negative intState looks up
    ''' listState(0), and a code that is not found leaves the result at 0.
    ''' </summary>
    Friend Function GetCustomerStateIndex(ByVal intState As Integer) As Integer
        Dim bBack As Integer = 0
        Dim strState As String
        If (intState < 0) Then
            strState = listState(bBack)
        Else
            strState = listState(intState)
        End If

        ' This is a substring test on the whole string, used only as a quick filter; the loop
        ' below still needs an exact match, so an entry with a space beside its comma is never
        ' matched and the result stays 0.
        If (g_strCustomerStates.Contains(strState)) Then
            Dim arrState As String() = g_strCustomerStates.Split(CType(",", Char))
            For jdx As Integer = 0 To arrState.Count - 1
                If (strState = arrState(jdx)) Then
                    bBack = jdx
                    Exit For
                End If
            Next
        End If
        Return bBack
    End Function
    ''' <summary>
    ''' Keys are "1" to "4" and texts carry the same number before a "&gt;", for example "2&gt;Gross
    ''' Wages".
    ''' </summary>
    Friend Sub GetListCustomReportDescription(ByRef map As Object)
        Dim idx As Integer = 1
        For Each strItem As Object In listCustomReportDescription
            map.Add(idx.ToString, idx.ToString & ">" & strItem.ToString)
            idx = idx + 1
        Next
    End Sub
    ''' <summary>
    ''' Returns the exact, case-sensitive position of a code in listState (0 to 52). It returns -1
    ''' for an empty string or an unknown code such as "ny". Passed on to GetCustomerStateIndex,
    ''' that -1 would be treated as listState(0).
    ''' </summary>
    Friend Function GetStateIndex(ByVal strState As String) As Integer
        Dim bBack As Integer = -1
        If (strState.Length > 0) Then
            Dim linx As String
            For jdx As Integer = 0 To 52
                linx = listState(jdx)
                If (strState = linx) Then
                    bBack = jdx
                    Exit For
                End If
            Next
        End If
        Return bBack
    End Function
    ''' <summary>
    ''' Both grids get maps with the same column layout, filled by GetLocalityList for the same
    ''' state; the only difference is the True or False flag passed for each grid.
    ''' </summary>
    Friend Sub SetLocalityInformation(ByVal strState As String, ByRef fgLocal As C1.Win.C1FlexGrid.C1FlexGrid, ByRef fgOtherLocal As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim strRelations As String = String.Empty
        strRelations = "ID,SortingOrder|Description|StateName,StateAbbreviation,StateCode,CountyCode,CountyName,CityCode,CityName,LocalSchoolCode,RateEmployer,RateEmployee"

        'MultiColumnDictionary constructor: (allTexts as String, textColumns as Integer, mergeIntoOneString as Boolean)
        Dim map As C1.Win.C1FlexGrid.MultiColumnDictionary
        map = New C1.Win.C1FlexGrid.MultiColumnDictionary(strRelations, 1, False)
        GetLocalityList(map, strState, True)

        'set the grid DataMap using class
        'NOTE - this is why Grid MUST have a column order of the keys, so ID MUST be column 0 and the corresponding text MUST be column 1
        fgLocal.Cols(0).DataMap = map
        ' The layout is set again unchanged, so the second map's columns line up with the first
        ' map's.
        strRelations = "ID,SortingOrder|Description|StateName,StateAbbreviation,StateCode,CountyCode,CountyName,CityCode,CityName,LocalSchoolCode,RateEmployer,RateEmployee"

        Dim mapOtherLocality As C1.Win.C1FlexGrid.MultiColumnDictionary
        mapOtherLocality = New C1.Win.C1FlexGrid.MultiColumnDictionary(strRelations, 1, False)
        GetLocalityList(mapOtherLocality, strState, False)
        'set the grid DataMap using class
        'NOTE - this is why Grid MUST have a column order of the keys, so ID MUST be column 0 and the corresponding text MUST be column 1
        fgOtherLocal.Cols(0).DataMap = mapOtherLocality
    End Sub

    ''' <summary>
    ''' Returns the Version text of the first AssemblyFileVersionAttribute on the running assembly.
    ''' If none is present it throws a TargetInvocationException that wraps a KeyNotFoundException,
    ''' so a caller has to catch the outer type.
    ''' </summary>
    Public Function GetAssemblyFileVersion() As String
        Dim myAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        For Each attribute As Attribute In myAssembly.GetCustomAttributes(False)
            If (TypeOf attribute Is System.Reflection.AssemblyFileVersionAttribute) Then
                Dim versionAttribute As System.Reflection.AssemblyFileVersionAttribute = CType(attribute, System.Reflection.AssemblyFileVersionAttribute)
                Return versionAttribute.Version
            End If
        Next

        Throw New System.Reflection.TargetInvocationException(New KeyNotFoundException("Assembly file version not found."))
    End Function
    ''' <summary>
    ''' Like the other fillers below, this clears the box before adding, so calling it again
    ''' replaces the items instead of duplicating them.
    ''' </summary>
    Friend Sub Get1099FormList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In list1099
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetAdjustList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listPR_Adjust
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetListEFTPSType(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listCompanyEFTPSType
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetListPrintFormat(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listSelectPrintFormat
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetListATFEntryMethod(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listATFHandlingMethod
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetOutputFormatList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listOutputFormat
            cmbBox.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Items are postal codes in Form 940 Schedule A order, so the selected index equals
    ''' GetStateIndex of the chosen code.
    ''' </summary>
    Friend Sub GetStateList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listState
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetEntryMethodList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listEntryMethod
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetCustomerStatesList(ByRef cmbBox As ComboBox)
        ' Entries are split on commas without trimming, so any spaces in g_strCustomerStates show
        ' in the list. Each state is listed by its postal code, the form the employees', pay
        ' lines' and rates' state takes (a state given by its name is turned into its code).
        Dim arrStates As String() = g_strCustomerStates.Split(CType(",", Char))
        cmbBox.Items.Clear()
        For idx As Integer = 0 To arrStates.Count - 1
            cmbBox.Items.Add(GetStateCode(arrStates(idx)))
        Next
    End Sub

    ''' <summary>
    ''' Unlike GetStateList, these items are full state names.
    ''' </summary>
    Friend Sub GetStateListWithLocalTax(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listStateWithLocalTax
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetQuarterList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listQuarter
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub GetListCompanyTypeFile(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item As Object In listCompanyTypeFile
            cmbBox.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' The order matches listDepositor, so index 0 is the "Less than $2,500" schedule.
    ''' </summary>
    Friend Sub GetListDepositors(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each strItem As Object In listDepositor
            cmbBox.Items.Add(strItem)
        Next
    End Sub
    ''' <summary>
    ''' Adds one entry per earlier after-the-fact check of the employee. Only rows with both a date
    ''' and a check number are read, ordered by date and then check number. The key is the row id as
    ''' text, and the value is the short date, check number and amount joined by Delimiters(0).
    ''' </summary>
    Friend Sub GetListPrevChecksForATF(ByRef map As Object, ByVal idEmployee As String)
        Dim strSQL As String = "SELECT id,ATFDate,CheckNumber,Amount FROM PR_Receipts WHERE idEmployee=@idEmployee AND ATFDate IS NOT NULL AND CheckNumber IS NOT NULL ORDER BY ATFDate,CheckNumber"

        Using Conn As New SqlCeConnection(g_strConnectionString)
            Using Command As New SqlCeCommand(strSQL, Conn)
                ' A Nothing id is sent as an empty string, so the parameter always carries a
                ' value.
                Command.Parameters.AddWithValue("@idEmployee", If(idEmployee, String.Empty))
                Try
                    Conn.Open()
                    Using rdr As SqlCeDataReader = Command.ExecuteReader
                        Do While rdr.Read
                            ' CDate is not given a null here, because the query skips rows whose
                            ' ATFDate is null. The date text follows the current culture.
                            map.Add(rdr("id").ToString, CDate(rdr("ATFDate")).ToShortDateString &
                                             Delimiters(0) & rdr("checknumber").ToString & Delimiters(0) & rdr("Amount").ToString) 'generic Delimiter
                        Loop
                    End Using
                Catch exp As Exception
                    ' On an error, the message is shown and any rows already added stay in the
                    ' map.
                    MessageBox.Show(exp.Message)
                Finally
                    Conn.Close()
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Fills the map with departments whose Id is greater than 1, ordered by DepartmentID. A blank
    ''' entry keyed 1 comes first. Texts are numbered from 2 in query order, for example
    ''' "2&gt;Sales", while each key is the department's own Id.
    ''' </summary>
    Friend Sub GetDepartmentComboList(ByRef map As Object)

        Try
            Dim MyData = New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because the rows are only read.
            MyData.ObjectTrackingEnabled = False

            Dim grdtd = From RN In MyData.Main_Departments Order By RN.DepartmentID Where RN.Id > 1
                        Select RN.Id, RN.DepartmentName

            If Not (grdtd Is Nothing) Then
                Dim idx As Integer = 1

                map.Add(1, "1>" & "")
                idx += 1

                For Each item In grdtd
                    ' A null DepartmentName throws here; the catch below then returns quietly,
                    ' leaving the map with only the entries added so far.
                    map.Add(item.Id.ToString, idx.ToString & ">" & item.DepartmentName.ToString)
                    idx += 1
                Next
            End If
        Catch ex As Exception
            ' Any failure, whether opening the context, running the query or adding to the map,
            ' ends the fill without a message.
            Return
        End Try

    End Sub

End Module
