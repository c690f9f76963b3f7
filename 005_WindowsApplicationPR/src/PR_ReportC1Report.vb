' Shows a payroll report in a print-preview form. On load it picks one report definition by
' m_ReportIndex, binds that definition to data, renders it and hands the result to the preview
' control ppv. Toolbar buttons and zoom menu items then drive paging and zoom in ppv. The data
' comes from stored-procedure calls built as SQL text, from a LINQ query turned into a DataTable
' by LINQToDataTable, or from LINQ queries copied into label rows. The caller must set
' m_ReportIndex, and m_ReportParameters for the reports that read dates, before the form loads,
' because Load reads them at once.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports System.Reflection
Imports C1.C1Preview
Imports C1.C1Pdf
Imports C1.C1Report
Imports C1.Win.C1Preview
Imports System.Math

Friend Class PR_ReportC1Report
    Inherits Form

    ''' <summary>
    ''' Path of the most recently loaded report definition; each PrintReport method overwrites it
    ''' before calling c1r.Load.
    ''' </summary>
    Private m_ReportDefinitionFile As String = String.Empty
    ''' <summary>
    ''' Preparer name, read in Load before any report method runs. It goes into report fields, into
    ''' SQL text and into query results, so it must be set before the PrintReport call.
    ''' </summary>
    Private m_ReportPreparerBy As String = String.Empty

    ''' <summary>
    ''' Pipe-separated text read by the date reports: part 0 is the begin date and part 1 the end
    ''' date, each parsed with DateTime.Parse under the current culture. A value with fewer than two
    ''' parts makes those reports throw an IndexOutOfRangeException.
    ''' </summary>
    Public m_ReportParameters As String = Nothing
    ''' <summary>
    ''' Held as text but compared with whole numbers in Load's Select Case and with 0 and 11
    ''' afterwards, and passed as the second argument of c1r.Load, so it must hold a whole number
    ''' such as "10".
    ''' </summary>
    Public m_ReportIndex As String = Nothing

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Navigation buttons move the preview's start page. Zoom toggles: at 100% (ZoomFactor 1) it
    ''' switches to whole-page, otherwise it returns to 100%, and in both cases a single page is
    ''' shown.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        If e.Button Is tbbtnFirst Then
            ppv.StartPageIdx = 0
        ElseIf e.Button Is tbbtnLast Then
            ppv.StartPageIdx = 10000
        ElseIf e.Button Is tbbtnPrev Then
            ppv.StartPageIdx -= 1
        ElseIf e.Button Is tbbtnNext Then
            ppv.StartPageIdx += 1
        ElseIf e.Button Is tbbtnZoom Then
            ppv.Rows = 1
            ppv.Cols = 1
            If (ppv.ZoomFactor = 1) Then
                ppv.ZoomMode = ZoomModeEnum.WholePage
            Else
                ppv.ZoomFactor = 1
            End If
        ElseIf e.Button Is tbbtnPrint Then
            ppv.Print()
        End If
    End Sub

    ''' <summary>
    ''' Each zoom menu item sets the page grid before the zoom: one page at 100%, one whole page,
    ''' two pages side by side, or a 3-by-4 grid of 12 pages.
    ''' </summary>
    Private Sub mz100_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mz100.Click
        ppv.Rows = 1
        ppv.Cols = 1
        ppv.ZoomFactor = 1
    End Sub
    Private Sub mzPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mzPage.Click
        ppv.Rows = 1
        ppv.Cols = 1
        ppv.ZoomMode = ZoomModeEnum.WholePage
    End Sub
    Private Sub mzTwoPages_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mzTwoPages.Click
        ppv.Rows = 1
        ppv.Cols = 2
        ppv.ZoomMode = ZoomModeEnum.WholePage
    End Sub
    Private Sub mzThumbnails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mzThumbnails.Click
        ppv.Rows = 3
        ppv.Cols = 4
        ppv.ZoomMode = ZoomModeEnum.WholePage
    End Sub

    ' This sub is to call function and set up Report Parameters 
    Private Sub PR_ReportC1Report_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Cursor and status are restored in Finally even when loading a report throws; the
        ' exception itself is not caught here.
        Try
            status.Text = "Loading preview..."
            Me.Cursor = Cursors.WaitCursor

            Dim appPath As String = Path.GetDirectoryName(Application.ExecutablePath).ToLower

            Dim hashAgencyInfo As New Hashtable

            ' The preparer name comes from one entry of the table filled by
            ' RetrievePreparerInformation, and it is read before the report methods because they
            ' use it.
            RetrievePreparerInformation(hashAgencyInfo)
            Me.m_ReportPreparerBy = CStr(hashAgencyInfo.Item(13))

            ' An index with no matching Case loads no definition here.
            Select Case m_ReportIndex

                Case 0
                    PrintReport_0(appPath)
                Case 1
                    PrintReport_1(appPath)
                Case 2
                    PrintReport_2(appPath)
                Case 3
                    PrintReport_3(appPath)
                Case 4
                    PrintReport_4(appPath)
                Case 5
                    PrintReport_5(appPath)
                Case 6
                    test(appPath)
                Case 10
                    PrintReport_10(appPath)
                Case 11
                    PrintReport_11(appPath)

            End Select

            c1r.ReportInfo.Author = "Seltevik Fenrevan"
            ' The two label reports (0 and 11) skip the header fields; every other loaded
            ' definition gets the company and preparer names in its txtBusiness_Name and
            ' txtPrepared_By fields.
            If m_ReportIndex = 0 Or m_ReportIndex = 11 Then

            Else

                c1r.Fields("txtBusiness_Name").Text = g_strMyCompanyName
                c1r.Fields("txtPrepared_By").Text = m_ReportPreparerBy

            End If

            ' Render runs only after a definition and its data source are set; the rendered
            ' document is then given to the preview and shown from its first page.
            c1r.Render()
            Me.ppv.Document = c1r
            ppv.StartPageIdx = 0
            ppv.Focus()

        Finally
            Me.Cursor = Cursors.Default
            status.Text = "Ready"
        End Try
    End Sub

#Region "Payroll Report"
    ' 01: Payroll Summary.rpx
    Private Sub PrintReport_1(ByVal appPath As String)

        Dim strSQL As String = String.Empty

        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollSummary.rpx"
        c1r.Load(m_ReportDefinitionFile, m_ReportIndex)

        c1r.DataSource.ConnectionString = g_strConnectionString
        ' Report 1 uses the procedure name alone as its record source, with no arguments.
        strSQL = "pr_sp_PayrollSummary"
        c1r.DataSource.RecordSource = strSQL

    End Sub
    ' 02: Payroll Employee Status Report by Location.rpx
    Private Sub PrintReport_2(ByVal appPath As String)

        Dim strSQL As String = String.Empty

        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollEmployeeStatusReportByLocation.rpx"
        c1r.Load(m_ReportDefinitionFile, m_ReportIndex)

        c1r.DataSource.ConnectionString = g_strConnectionString
        ' Apostrophes in the two names are doubled so each stays one SQL string literal. The two
        ' trailing numbers are fixed arguments that differ per report: 1 and 42 here, 2 and 98 for
        ' report 3, 3 and 8 for report 4.
        strSQL = "pr_sp_PayrollReports '" & Replace(g_strMyCompanyName, "'", "''") & "','" & Replace(m_ReportPreparerBy, "'", "''") & "', 1, 42 "
        c1r.DataSource.RecordSource = strSQL

    End Sub
    ' 03: Payroll Worker's Compensation List.rpx
    Private Sub PrintReport_3(ByVal appPath As String)

        Dim strSQL As String = String.Empty

        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollWorksCompensationList.rpx"
        c1r.Load(m_ReportDefinitionFile, m_ReportIndex)

        c1r.DataSource.ConnectionString = g_strConnectionString
        strSQL = "pr_sp_PayrollReports '" & Replace(g_strMyCompanyName, "'", "''") & "','" & Replace(m_ReportPreparerBy, "'", "''") & "',2, 98 "
        c1r.DataSource.RecordSource = strSQL

    End Sub
    ' 04: Payroll Alphabetic Employee List.rpx
    Private Sub PrintReport_4(ByVal appPath As String)

        Dim strSQL As String = String.Empty

        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollAlphabeticEmployeeList.rpx"
        c1r.Load(m_ReportDefinitionFile, m_ReportIndex)

        c1r.DataSource.ConnectionString = g_strConnectionString
        strSQL = "pr_sp_PayrollReports '" & Replace(g_strMyCompanyName, "'", "''") & "','" & Replace(m_ReportPreparerBy, "'", "''") & "', 3, 8 "
        c1r.DataSource.RecordSource = strSQL

    End Sub
    ' 05: Payroll Alphabetic Employee List with Address.rpx
    Private Sub PrintReport_5(ByVal appPath As String)

        Dim strSQL As String = String.Empty
        ' The begin date is part 0 and the end date part 1 of m_ReportParameters split on "|".
        ' Both are parsed before the definition loads, so a bad date throws before the report is
        ' touched.
        Dim ReportParameters() As String = m_ReportParameters.Split(CChar("|"))
        Dim datBegin As DateTime = DateTime.Parse(ReportParameters(0))
        Dim datEnd As DateTime = DateTime.Parse(ReportParameters(1))

        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollAlphabeticEmployeeListwithAddress.rpx"
        c1r.Load(m_ReportDefinitionFile, m_ReportIndex)

        c1r.DataSource.ConnectionString = g_strConnectionString
        ' This call passes its arguments in a different order from the other reports: company,
        ' begin, end, two numbers, then preparer and both dates again. The dates are turned into
        ' text in the culture-independent ISO 8601 sortable format.
        strSQL = "pr_sp_PayrollReports '" & Replace(g_strMyCompanyName, "'", "''") & "','" & datBegin.ToString("s", System.Globalization.CultureInfo.InvariantCulture) & "','" & datEnd.ToString("s", System.Globalization.CultureInfo.InvariantCulture) & "', 4, 98, '" & Replace(m_ReportPreparerBy, "'", "''") & "','" & datBegin.ToString("s", System.Globalization.CultureInfo.InvariantCulture) & "','" & datEnd.ToString("s", System.Globalization.CultureInfo.InvariantCulture) & "'"
        c1r.DataSource.RecordSource = strSQL

    End Sub
    ' 06: Payroll Test.rpx
    Private Sub PrintReport_6(ByVal appPath As String)

        Dim strSQL As String = String.Empty

        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollTest.rpx"
        c1r.Load(m_ReportDefinitionFile, m_ReportIndex)

        c1r.DataSource.ConnectionString = g_strConnectionString
        strSQL = "pr_sp_PayrollReports '" & Replace(g_strMyCompanyName, "'", "''") & "','" & Replace(m_ReportPreparerBy, "'", "''") & "', 5, 42 "
        c1r.DataSource.RecordSource = strSQL

    End Sub

    ' 08: Numeric Employee List.rpx
    Private Sub PrintReport_7(ByVal appPath As String)

        Dim strSQL As String = String.Empty
        Dim ReportParameters() As String = m_ReportParameters.Split(CChar("|"))
        Dim datBegin As DateTime = DateTime.Parse(ReportParameters(0))
        Dim datEnd As DateTime = DateTime.Parse(ReportParameters(1))

        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollNumericEmployeeList.rpx"
        c1r.Load(m_ReportDefinitionFile, m_ReportIndex)

        c1r.DataSource.ConnectionString = g_strConnectionString
        ' This call passes only the two dates and the fixed numbers, with no company or preparer
        ' name.
        strSQL = "pr_sp_PayrollReports '" & datBegin.ToString("s", System.Globalization.CultureInfo.InvariantCulture) & "','" & datEnd.ToString("s", System.Globalization.CultureInfo.InvariantCulture) & "', 6, 42"
        c1r.DataSource.RecordSource = strSQL

    End Sub

    ' 10: Check Register.rpx
    Private Sub PrintReport_10(ByVal appPath As String)
        Try
            Dim datDate1 As DateTime
            Dim datDate2 As DateTime
            Me.Cursor = Cursors.WaitCursor
            Dim paramDate() As String
            m_ReportDefinitionFile = appPath & "\PayrollReports\pr_PR_Checkregister.rpx"
            Dim Company As String = String.Empty
            ' get parameters from report selection
            paramDate = m_ReportParameters.Split(CChar("|"))
            datDate1 = DateTime.Parse(paramDate(0))
            datDate2 = DateTime.Parse(paramDate(1))

            c1r.Load(m_ReportDefinitionFile, m_ReportIndex)

            c1r.ReportInfo.Author = "Seltevik Fenrevan"

            ' ToList below runs the query while the context is still open; the context is disposed
            ' when Using ends.
            Using db As New MyDatabaseContext(g_strConnectionString)

                ' Tracking is off because the rows are only read, never saved.
                db.ObjectTrackingEnabled = False
                ' Keeps checks dated within the range, inclusive at both ends, with CheckType 3,
                ' for employees not of type _1099 and with WC set. The inner join on Id = PostID
                ' drops checks that have no pay row and repeats a check once for each pay row.
                ' Each row also carries the date range and both header names, so the report can
                ' show them from the data. FldCol8 and FldCol10 are always 0, and a missing
                ' WorkCompRate becomes 0.
                Dim records = (From c In db.Main_CheckRegister _
                               Where c.CheckDate >= datDate1 And c.CheckDate <= datDate2 AndAlso c.CheckType.Equals(3) And c.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 _
                               And c.PR_EmployeeInfo.WC _
                               Join p In db.PR_PayInformation On c.Id Equals p.PostID _
                               Select New With {
                                                .datDate1 = datDate1,
                                                .datDate2 = datDate2,
                                                .FldCol0 = c.IdEmployee,
                                                .FldCol1 = p.PayType,
                                                .FldCol2 = p.TotalAmount,
                                                .FldCol3 = p.RegHours,
                                                .FldCol4 = p.OTAmount,
                                                .FldCol5 = p.OTHours,
                                                .FldCol6 = p.DTAmount,
                                                .FldCol7 = p.DTHours,
                                                .FldCol8 = 0,
                                                .FldCol9 = If(p.WorkCompRate Is Nothing, CType(0, Single?), p.WorkCompRate),
                                                .FldCol10 = 0,
                                                .FldCol11 = c.PR_EmployeeInfo.LName,
                                                .FldCol12 = c.PR_EmployeeInfo.FName,
                                                .FldCol13 = c.PR_EmployeeInfo.MInitial,
                                                .businessName = g_strMyCompanyName,
                                                .preparedBy = m_ReportPreparerBy
                                                 }).ToList()

                ' Report 10 binds this in-memory table as its recordset instead of setting SQL
                ' text as a record source.
                c1r.DataSource.Recordset = LINQToDataTable(records)

            End Using

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Case 6 lands here; it loads no definition and only resets the cursor.
    ''' </summary>
    Private Sub test(ByVal appPath As String)
        Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Enclose LINQ in order to convert selected data to Datatable 
    Friend Function LINQToDataTable(Of T)(ByVal iEnumerableList As IEnumerable(Of T)) As DataTable

        Dim dTable As New DataTable

        Dim propList As PropertyInfo() = Nothing

        If iEnumerableList Is Nothing Then Return dTable

        For Each rec As T In iEnumerableList

            If (propList Is Nothing) Then
                ' Use reflection to get property names, to create table, Only first time, others will follow
                propList = CType(rec, T).GetType.GetProperties
                ' Get the metadata from PropertyInfo to build the table 
                For Each prop As PropertyInfo In propList
                    Dim colType As Type = prop.PropertyType
                    ' DataColumn does not take Nullable types, so a Single? property, such as
                    ' FldCol9 in report 10, becomes a Single column; null values are stored as
                    ' DBNull below.
                    If colType.IsGenericType AndAlso colType.GetGenericTypeDefinition() Is GetType(Nullable(Of )) Then
                        colType = colType.GetGenericArguments()(0)
                    End If
                    dTable.Columns.Add(New DataColumn(prop.Name, colType))
                Next
            End If

            Dim dRow As DataRow = dTable.NewRow
            ' LIST OF INFORMATION
            For Each pi As PropertyInfo In propList
                ' A value that cannot be read or stored is skipped without notice, which leaves
                ' that cell at the new row's default value.
                Try
                    dRow(pi.Name) = If(pi.GetValue(rec, Nothing) Is Nothing, DBNull.Value, pi.GetValue(rec, Nothing))
                Catch ex As Exception
                End Try
            Next
            dTable.Rows.Add(dRow)

        Next
        Return dTable
    End Function

#End Region

#Region "A/P Reports"

    ' 11: Mailing Labels.rpx (Vendor)
    Private Sub PrintReport_0(ByVal appPath As String)

        ' The table comes from Module_DataTable in the label layout, and GetCompanyMailLabels
        ' fills it in place. The Nothing check keeps a missing table from being bound to the
        ' report.
        Dim dt As DataTable = Module_DataTable.GetDataTable(Module_DataTable.AME_Table._PR_LabelReports)
        GetCompanyMailLabels(dt)
        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollCompanyMailingLabels.rpx"
        ' Label reports are loaded by the report name "Company Mailing Labels" rather than by
        ' index.
        c1r.Load(m_ReportDefinitionFile, "Company Mailing Labels")

        If Not IsNothing(dt) Then
            c1r.DataSource.Recordset = dt
        End If

    End Sub
    ''' <summary>
    ''' Adds one row per employee, ordered by last name. Column 0 holds "LName,FName" and column 1
    ''' the first address line. Column 2 holds the second address line and column 3 a "City|State
    ''' Zip" line; when the second line is empty, the city line moves up to column 2 and column 3 is
    ''' blank. Any error shows its message in a box titled "Mail Labels", and rows already added
    ''' stay in the table.
    ''' </summary>
    Private Sub GetCompanyMailLabels(ByRef dtAddress As DataTable)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)

                db.ObjectTrackingEnabled = False

                ' CREATE REPORT
                Dim list = (From e In db.PR_EmployeeInfo _
                            Order By e.LName _
                            Select New With _
                                {
                                    .EmployeeName = e.LName & "," & e.FName,
                                    .Address_Line1 = If(e.Main_AddressInfo.Address1, ""),
                                    .Address_Line2 = If(e.Main_AddressInfo.Address2, ""),
                                    .Address_City = If(e.Main_AddressInfo.City, ""),
                                    .Address_State = If(e.Main_AddressInfo.State, ""),
                                    .Address_Zip = If(e.Main_AddressInfo.Zip, "")
                                }).ToList()
                For Each item In list
                    Dim dRow As DataRow = dtAddress.NewRow        ' Add Company Name
                    dRow(0) = item.EmployeeName & ""         ' Add Company Name
                    If (Not IsNothing(list)) Then    ' Add Company Address Perf # 1
                        dRow(1) = item.Address_Line1
                        ' Length needs no null check because the query turned each missing address
                        ' part into empty text.
                        If (item.Address_Line2.Length > 0) Then
                            dRow(2) = item.Address_Line2
                            dRow(3) = item.Address_City & "|" & item.Address_State & "  " & item.Address_Zip
                        Else
                            dRow(2) = item.Address_City & "|" & item.Address_State & "  " & item.Address_Zip
                            dRow(3) = ""
                        End If
                    Else
                        dRow(1) = ""
                        dRow(2) = ""
                        dRow(3) = ""
                    End If
                    dtAddress.Rows.Add(dRow)
                Next

            End Using
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Mail Labels")
        End Try


    End Sub
    ' 14: W-2 Labels.rpx (Vendor)
    Private Sub PrintReport_11(ByVal appPath As String)

        ' Same flow as report 0, but the rows come from the W-2 query and a different label
        ' definition is loaded.
        Dim dt As DataTable = Module_DataTable.GetDataTable(Module_DataTable.AME_Table._PR_LabelReports)
        GetW2CompanyMailLabels(dt)

        m_ReportDefinitionFile = appPath & "\PayrollReports\rpt_PR_PayrollW2CompanyMailingLabels.rpx"
        c1r.Load(m_ReportDefinitionFile, "Company Mailing Labels")

        If Not IsNothing(dt) Then
            c1r.DataSource.Recordset = dt
        End If


    End Sub
    ''' <summary>
    ''' Lists employees that have a W-2 record for g_Year, ordered by last name. An employee with
    ''' several such records gets one label for each record. Column 0 uses the business name when it
    ''' has text and otherwise "FName MInitial LName". The address columns follow the same layout as
    ''' GetCompanyMailLabels.
    ''' </summary>
    Private Sub GetW2CompanyMailLabels(ByRef dtAddress As DataTable)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)

                db.ObjectTrackingEnabled = False

                ' QUERY ADDRESS AND CREATE REPORT
                Dim list = (From w In db.PR_W2Information _
                            Where w.Year = g_Year _
                            Join e In db.PR_EmployeeInfo _
                            On w.EmpID Equals e.Id _
                            Order By e.LName _
                            Select New With _
                                {
                                    .EmployeeName = e.FName & " " & e.MInitial & " " & e.LName,
                                    .Employee1099Name = e.BusinessName & "",
                                    .Address_Line1 = e.Main_AddressInfo.Address1 & "",
                                    .Address_Line2 = e.Main_AddressInfo.Address2 & "",
                                    .Address_City = e.Main_AddressInfo.City & "",
                                    .Address_State = e.Main_AddressInfo.State & "",
                                    .Address_Zip = e.Main_AddressInfo.Zip & ""
                                }).ToList()

                For Each item In list
                    Dim dRow As DataRow = dtAddress.NewRow        ' Add Company Name

                    ' For example, an employee whose BusinessName is blank gets the personal name,
                    ' while any non-empty business name replaces it.
                    If Not IsNothing(item.Employee1099Name) AndAlso item.Employee1099Name.Length > 0 Then
                        dRow(0) = item.Employee1099Name & ""
                    Else
                        dRow(0) = item.EmployeeName & "" 'W2 FN - MI - LN
                    End If
                    If (Not IsNothing(list)) Then    ' Add Company Address W2
                        dRow(1) = item.Address_Line1
                        If (item.Address_Line2.Length > 0) Then
                            dRow(2) = item.Address_Line2
                            dRow(3) = item.Address_City & "|" & item.Address_State & "  " & item.Address_Zip ' city state zip
                        Else
                            dRow(2) = item.Address_City & "|" & item.Address_State & "  " & item.Address_Zip
                            dRow(3) = ""
                        End If
                    Else
                        dRow(1) = ""
                        dRow(2) = ""
                        dRow(3) = ""
                    End If
                    dtAddress.Rows.Add(dRow)
                Next

            End Using
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Mail Labels")
        End Try

    End Sub


#End Region

End Class
