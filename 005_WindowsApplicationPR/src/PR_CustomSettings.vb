' Lets the user define a custom payroll report: a name, an orientation, a set of employee fields
' chosen by checkboxes, and body columns picked per grid row. The caller sets the public g_ fields
' before showing the form. In update mode, Load loads the saved comma lists back into the
' controls. OK turns the controls back into "CHECK"-prefixed comma lists and writes them to
' CustomReport.xml. It adds or edits an entry when the file exists, or creates the file otherwise.
Imports System.IO
Imports C1.Win.C1FlexGrid

Friend Class PR_CustomSettings

    ''' <summary>
    ''' Chooses between a blank form and loading the g_Custom* strings on Load, and on OK between
    ''' AddNewCustomReport and EditCustomReport.
    ''' </summary>
    Public g_ReportStatus As AME_Status = AME_Status._Add   'Add
    ''' <summary>
    ''' Passed unchanged to AddNewCustomReport or EditCustomReport; CreateCustomReportFile does not
    ''' receive it.
    ''' </summary>
    Public g_CustomReportID As String = Nothing
    Public g_CustomReportName As String = Nothing
    Public g_CustomReportOrientation As String = Nothing
    Public g_CustomEmployeeInfo As String = Nothing
    Public g_CustomBodyInfo As String = Nothing

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_CustomSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Apply Visual Style
        Me.VisualStyle = g_ProgramVisualStyle

        'Prepare FlexGrid Information
        Preparer_FlexGridInformation()

        'Check Status
        If g_ReportStatus = AME_Status._Update Then
            'Call Retrieve Custom Report Settings
            RetrieveCustomReportSettings()
        End If

        'Prevent editing of employee id column
        C1FlexGrid1(1, 2) = "Employee ID"
        ' Making rows 0 and 1 fixed locks the "Employee ID" caption row, which also overwrites the
        ' leading "CHECK" that RetrieveCustomReportSettings placed in row 1.
        C1FlexGrid1.Rows.Fixed = 2
    End Sub

    ''' <summary>
    ''' Both g_CustomEmployeeInfo and g_CustomBodyInfo must be non-null here, since Split is called
    ''' on them directly.
    ''' </summary>
    Private Sub RetrieveCustomReportSettings()

        Dim arrEmployeeInfo() As String = g_CustomEmployeeInfo.Split(CChar(","))
        Dim arrBodyInfo() As String = g_CustomBodyInfo.Split(CChar(","))


        'Textbox Reportname
        TextBox1.Text = g_CustomReportName

        'Report Orientation
        If g_CustomReportOrientation = 0 Then
            ' Setting either radio button fires its CheckedChanged handler, which rebuilds the
            ' grid with 9 or 15 rows. That is why the body values are written only after this
            ' step.
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If

        For Each strRetrieveInfo As String In arrEmployeeInfo
            ' Val of the leading "CHECK" entry is 0, so it matches no case and is skipped.
            Select Case Val(strRetrieveInfo)
                Case 1
                    C1CheckBox1.Checked = True
                Case 2
                    C1CheckBox2.Checked = True
                Case 3
                    C1CheckBox3.Checked = True
                Case 4
                    ' Codes 4 to 6 map to C1CheckBox5 to C1CheckBox7, and code 7 maps to
                    ' C1CheckBox4, mirroring GetEmployeeSettingInfo.
                    C1CheckBox5.Checked = True
                Case 5
                    C1CheckBox6.Checked = True
                Case 6
                    C1CheckBox7.Checked = True
                Case 7
                    C1CheckBox4.Checked = True
            End Select
        Next

        For i As Integer = 0 To arrBodyInfo.Length - 1
            ' Element 0 ("CHECK") lands in row 1, so saved body values start at row 2, matching
            ' where GetBodySettingInfo begins reading.
            C1FlexGrid1(i + 1, 2) = arrBodyInfo(i)
        Next
    End Sub


    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        'Declaration
        Dim strEmployeeSetting As String
        Dim strBodySetting As String
        Dim strReportName As String
        Dim strReportOrientation As String
        Dim strCustomFile As String

        'Validate User Entries
        If ValidateEntries() = True Then

            'Put Wait Cursor
            Cursor.Current = Cursors.WaitCursor

            'Set the Data
            strReportName = TextBox1.Text & ""

            'Set Report Orientation
            strReportOrientation = CStr(IIf(RadioButton1.Checked = True, "0", "1"))

            'Call GetEmployeeSettingInfo
            strEmployeeSetting = GetEmployeeSettingInfo()
            strBodySetting = GetBodySettingInfo()

            'Check if file already exists
            strCustomFile = g_strDatabasePath & g_strMyCompanyID & "\CustomReport.xml"
            If File.Exists(strCustomFile) = True Then
                'Add/Edit the information
                If g_ReportStatus = AME_Status._Add Then 'Add Mode
                    'Call Add Module
                    AddNewCustomReport(g_CustomReportID, strReportName, strReportOrientation, strEmployeeSetting, strBodySetting)
                Else
                    EditCustomReport(g_CustomReportID, strReportName, strReportOrientation, strEmployeeSetting, strBodySetting)
                End If
            Else
                'Call Create for the first time
                CreateCustomReportFile(strReportName, strReportOrientation, strEmployeeSetting, strBodySetting)
            End If

            ' The form closes only on the save path; a failed ValidateEntries leaves it open.
            Me.Close()
        End If
    End Sub

    Private Function GetEmployeeSettingInfo() As String
        ' The "CHECK" prefix keeps the list non-empty even when no box is ticked. For example,
        ' ticking C1CheckBox3 and C1CheckBox4 gives "CHECK,3,7".
        Dim strRetrieveContent As String = "CHECK"

        If C1CheckBox2.Checked = True Then
            strRetrieveContent &= ",2"
        End If

        If C1CheckBox3.Checked = True Then
            strRetrieveContent &= ",3"
        End If
        If C1CheckBox5.Checked = True Then
            strRetrieveContent &= ",4"
        End If

        If C1CheckBox6.Checked = True Then
            strRetrieveContent &= ",5"
        End If

        If C1CheckBox7.Checked = True Then
            strRetrieveContent &= ",6"
        End If

        If C1CheckBox4.Checked = True Then
            strRetrieveContent &= ",7"
        End If

        Return strRetrieveContent
    End Function


    Private Function GetBodySettingInfo() As String
        Dim strRetrieveContent As String = "CHECK"

        ' Starts at row 2 to skip the fixed "Employee ID" row. Blank rows are dropped, so values
        ' in rows 2 and 4 save as "CHECK,a,b" and reload into rows 2 and 3.
        For irow As Integer = 2 To C1FlexGrid1.Rows.Count - 1
            If C1FlexGrid1.GetDataDisplay(irow, 2).Length > 0 Then
                ' Appends the stored cell value rather than the display text, so the data-map key
                ' is what gets saved.
                strRetrieveContent = strRetrieveContent & "," & C1FlexGrid1(irow, 2)
            End If

        Next

        Return strRetrieveContent
    End Function

    ''' <summary>
    ''' As written, this returns True, so ActOk_Click always proceeds to save.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        'Declaration
        Dim Result As Boolean = True

        'Return Value
        Return Result
    End Function

    Private Sub PR_CustomReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Turns Enter into Tab so the user moves to the next control instead of triggering a
            ' button.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Preparer_FlexGridInformation()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Preparer_FlexGridInformation()
    End Sub

    ''' <summary>
    ''' Called on Load and on every orientation change; each rebuild discards any body selections
    ''' already made.
    ''' </summary>
    Private Sub Preparer_FlexGridInformation()
        'Clear FlexGrid
        C1FlexGrid1.Clear(ClearFlags.UserData)

        'Set Default No. of Rows
        C1FlexGrid1.Rows.Count = 1

        'Declaration
        Dim x As Integer = 0
        Dim y As Integer = 0

        'Add Rows Depending on the Selected Type of Report Orientation 
        y = CInt(IIf(RadioButton1.Checked = True, 9, 15))
        For x = 1 To y
            C1FlexGrid1.Rows.Add()
            ' Column 1 holds the row's ordinal, and column 2 starts empty so GetBodySettingInfo
            ' skips it until the user picks a value.
            C1FlexGrid1(x, 1) = x
            C1FlexGrid1(x, 2) = ""
        Next

        'Fill Grid Column Data Maps
        Dim dicMaps As New MultiColumnDictionary("", 1, False)
        GetListCustomReportDescription(dicMaps)
        ' Column 2 edits through the description dictionary, so its cells show descriptions while
        ' holding the dictionary keys.
        C1FlexGrid1.Cols(2).DataMap = dicMaps
    End Sub


End Class
