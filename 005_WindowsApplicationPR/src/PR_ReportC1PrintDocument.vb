Imports C1.C1Preview
Imports C1.Win.C1FlexGrid

''' <summary>
''' The payroll report viewer. The screen that opens it sets g_ReportIndex (and the report's
''' parameters in the globals it reads) and hands over the grid it has filled in fgTemp1, and a
''' second grid in fgTemp2 where it has one; the viewer lays them out under the company header,
''' the report title and the preparer footer, and shows the pages in the preview, from which they
''' print or save as PDF.
''' </summary>
Partial Friend Class PR_ReportC1PrintDocument
    Private m_ReportPreparerBy As String = String.Empty
    Friend fgTemp1 As C1FlexGrid = Nothing
    Friend fgTemp2 As C1FlexGrid = Nothing
    Friend m_ReportIndex As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PR_ReportC1PrintDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            C1PrintPreviewControl1.ToolBars.File.Open.Visible = False
            Dim hshPreparerInfo As New Hashtable
            RetrievePreparerInformation(hshPreparerInfo)
            If hshPreparerInfo.ContainsKey(13) Then m_ReportPreparerBy = hshPreparerInfo.Item(13) & ""
            C1PrintDocument1.Clear()
            SetupPageHeaders(C1PrintDocument1)
            SetupPageFooters(C1PrintDocument1)
            C1PrintDocument1.Style.Font = New Font("Consolas", 9)

            SetupReportTitle(C1PrintDocument1, Me.Text, g_strReportParameters & "")
            If fgTemp1 IsNot Nothing Then AddGridTable(C1PrintDocument1, fgTemp1)
            If fgTemp2 IsNot Nothing Then AddGridTable(C1PrintDocument1, fgTemp2)
        Finally
            Me.Cursor = Cursors.Default
            C1PrintDocument1.PageLayout.PageSettings.LeftMargin = 0.5
            C1PrintDocument1.PageLayout.PageSettings.RightMargin = 0.5
            C1PrintDocument1.PageLayout.PageSettings.BottomMargin = 0.5
            C1PrintDocument1.PageLayout.PageSettings.TopMargin = 0.5
            C1PrintDocument1.Reflow()
        End Try
    End Sub

    Private Sub SetupPageHeaders(ByVal doc As C1PrintDocument)
        Dim rt As New RenderTable
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.CellStyle.Font = New Font("Consolas", 9)
        rt.Cells(0, 0).Text = ""
        rt.Cells(0, 1).Text = g_strMyCompanyName & vbCrLf & g_strMyCompanyID & vbCrLf
        rt.Cells(0, 2).Text = ""
        doc.PageLayout.PageHeader = rt
        doc.PageLayout.PageHeader.Style.Spacing.Bottom = "0.05"
    End Sub

    Private Sub SetupPageFooters(ByVal doc As C1PrintDocument)
        Dim rt As New RenderTable
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.CellStyle.Font = New Font("Consolas", 9)
        rt.Cells(0, 0).Text = ""
        rt.Cells(0, 1).Text = CStr(IIf(m_ReportPreparerBy.Length > 0, "Prepared By " & m_ReportPreparerBy, ""))
        rt.Cells(0, 2).Text = DateTime.Now.ToShortDateString
        doc.PageLayout.PageFooter = rt
        doc.PageLayout.PageFooter.Style.Spacing.Top = "0.05"
    End Sub

    Private Sub SetupReportTitle(ByVal doc As C1PrintDocument, ByVal strTitle As String, Optional ByVal SubTitle As String = "")
        Dim rp As New RenderParagraph
        rp.Content.AddText(strTitle)
        rp.Style.TextAlignHorz = AlignHorzEnum.Justify
        rp.Style.Font = New Font("Consolas", 16)
        doc.Body.Children.Add(rp)
        If SubTitle.Length <> 0 Then
            Dim t As New RenderText(SubTitle.Replace(g_chrFS, "  "))
            doc.Body.Children.Add(t)
        End If
        Dim e As New RenderEmpty("0.25")
        doc.Body.Children.Add(e)
    End Sub

    ''' <summary>
    ''' Lays a grid out as a table: its visible columns, the caption row first (the fixed rows),
    ''' then each visible row with the text the grid shows.
    ''' </summary>
    Private Sub AddGridTable(ByVal doc As C1PrintDocument, ByVal fg As C1FlexGrid)
        Dim rt As New RenderTable
        rt.CellStyle.Font = New Font("Consolas", 8)
        Dim intRow As Integer = 0
        For r As Integer = 0 To fg.Rows.Count - 1
            If Not fg.Rows(r).Visible Then Continue For
            Dim intCol As Integer = 0
            For c As Integer = 0 To fg.Cols.Count - 1
                If Not fg.Cols(c).Visible Then Continue For
                rt.Cells(intRow, intCol).Text = fg.GetDataDisplay(r, c) & ""
                If r < fg.Rows.Fixed Then rt.Cells(intRow, intCol).Style.Font = New Font("Consolas", 8, FontStyle.Bold)
                intCol += 1
            Next
            intRow += 1
        Next
        doc.Body.Children.Add(rt)
        doc.Body.Children.Add(New RenderEmpty("0.25"))
    End Sub

    Private Sub PR_ReportC1PrintDocument_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Cancel the report on Escape
        If (C1PrintDocument1.BusyState And (e.KeyChar = CChar(ChrW(27)))) Then
            C1PrintDocument1.Cancel = True
            C1PrintPreviewControl1.PreviewPane.StatusText = "Preview canceled"
        End If
    End Sub

    Private Sub C1PrintDocument1_DocumentStarting(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1PrintDocument1.DocumentStarting
        C1PrintPreviewControl1.PreviewPane.StatusText = "Composing : " & "Press Escape to Cancel..."
    End Sub

    Private Sub C1PrintDocument1_DocumentEnded(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1PrintDocument1.DocumentEnded
        C1PrintPreviewControl1.PreviewPane.StatusText = "Preview completed"
    End Sub

End Class
