''' <summary>
''' The payroll report viewer. The screen that opens it sets g_ReportIndex (and the report's
''' parameters in the globals it reads) and hands over the grid it has filled in fgTemp1, and a
''' second grid in fgTemp2 where it has one; the viewer lays them out under the company header,
''' the report title and the preparer footer, and shows the pages in the preview, from which they
''' print or save as PDF.
''' </summary>
Partial Friend Class PR_ReportC1PrintDocument
    Friend fgTemp2 As C1.Win.C1FlexGrid.C1FlexGrid = Nothing
    Friend m_ReportIndex As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PR_ReportC1PrintDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim hshPreparerInfo As New Hashtable
            RetrievePreparerInformation(hshPreparerInfo)
            SetupDocument(g_strMyCompanyName, g_strMyCompanyID, If(hshPreparerInfo.ContainsKey(13), hshPreparerInfo.Item(13) & "", ""))
            SetupReportTitle(C1PrintDocument1, Me.Text, g_strReportParameters & "", g_chrFS)
            ' The check register (73) and overtime compensation (106) screens' grids hold their builders'
            ' rows, which the builders draw below.
            If fgTemp1 IsNot Nothing AndAlso g_ReportIndex <> 73 AndAlso g_ReportIndex <> 106 Then AddGridTable(C1PrintDocument1, fgTemp1)
            If fgTemp2 IsNot Nothing Then AddGridTable(C1PrintDocument1, fgTemp2)
            ' Reports the caller hands on by index and parameters alone are drawn by their builder
            ' to a PDF of their own: 10 new employees (from|to|state|date of birth), 9 workers'
            ' compensation (from|to|state|department|special characters).
            Dim p() As String = (g_strReportParameters & "").Split("|"c)
            If g_ReportIndex = 10 Then PrintNewEmployeeReport(New C1.C1Pdf.C1PdfDocument, p(0), p(1), p(2), CBool(p(3)))
            If g_ReportIndex = 9 Then PrintWorkerCompensationReport(New C1.C1Pdf.C1PdfDocument, p(0), p(1), p(3))
            ' 73 check register (from|to) and 106 overtime compensation add their table to this document.
            If g_ReportIndex = 73 Then PrintCheckRegisterReport(C1PrintDocument1, g_strReportParameters & "")
            If g_ReportIndex = 106 Then PrintOvertimeCompensationReport(C1PrintDocument1, g_strReportParameters & "")
            If g_ReportIndex = 8 OrElse g_ReportIndex = 96 Then PrintPayrollJournal(C1PrintDocument1, Split(g_strReportParameters & "", g_chrFS))
            ' 71 401K, 72 Simple IRA, 74 tips credit, 75 summary and 86 earnings add their table to this document.
            If g_ReportIndex = 71 Then Print401KReport(C1PrintDocument1, g_strReportParameters & "")
            If g_ReportIndex = 72 Then PrintSimpleIRAReport(C1PrintDocument1, g_strReportParameters & "")
            If g_ReportIndex = 74 Then PrintTipsCreditReport(C1PrintDocument1, g_strReportParameters & "")
            If g_ReportIndex = 75 Then PrintSummaryReport(C1PrintDocument1, g_strReportParameters & "")
            If g_ReportIndex = 86 Then PrintEarningsReport(C1PrintDocument1, g_strReportParameters & "")
            ' These add their tables to this document: 87/88 time cards, 85 labor contractors, 116 vacation and sick.
            If g_ReportIndex = 87 OrElse g_ReportIndex = 88 Then PrintTimeCardReport(C1PrintDocument1, g_strReportParameters & "", g_ReportIndex = 88)
            If g_ReportIndex = 85 Then PrintLaborContractorsReport(C1PrintDocument1, g_strReportParameters & "")
            If g_ReportIndex = enumReportDescriptions.VacationSickReport Then PrintVacationAndSickReport(C1PrintDocument1, g_strReportParameters & "")
            ' 76 miscellaneous deductions (the screen's parameters); 18 quarterly subject SUI wages (the state tab's year, quarter and state).
            If g_ReportIndex = 76 Then PrintMiscDeductionReport(C1PrintDocument1, g_strReportParameters & "")
            If g_ReportIndex = 18 Then PrintQuarterlySubjectSUIWagesReport(C1PrintDocument1, g_Year, g_Quarter, g_strState)
        Finally
            Me.Cursor = Cursors.Default
            ComposeDocument()
        End Try
    End Sub

End Class
