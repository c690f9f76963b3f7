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
            If fgTemp1 IsNot Nothing Then AddGridTable(C1PrintDocument1, fgTemp1)
            If fgTemp2 IsNot Nothing Then AddGridTable(C1PrintDocument1, fgTemp2)
            ' Reports the caller hands on by index and parameters alone are drawn by their builder
            ' to a PDF of their own: 10 new employees (from|to|state|date of birth).
            Dim p() As String = (g_strReportParameters & "").Split("|"c)
            If g_ReportIndex = 10 Then PrintNewEmployeeReport(New C1.C1Pdf.C1PdfDocument, p(0), p(1), p(2), CBool(p(3)))
        Finally
            Me.Cursor = Cursors.Default
            ComposeDocument()
        End Try
    End Sub

End Class
