''' <summary>
''' The report viewer the parts share (receivables, payroll). A part's viewer inherits it, takes the
''' grid the calling screen hands over in fgTemp1, and in its Load starts the document under the
''' company header and the preparer footer (SetupDocument), adds the report's title and tables, and
''' composes the pages (ComposeDocument), which the preview shows and prints or saves as PDF. Escape
''' cancels the composing.
''' </summary>
Public Class ReportC1PrintDocumentForm
    Public fgTemp1 As C1.Win.C1FlexGrid.C1FlexGrid = Nothing

    ''' <summary>
    ''' Empties the document and gives it the company header, the preparer footer and the default font.
    ''' </summary>
    Protected Sub SetupDocument(ByVal companyName As String, ByVal companyId As String, ByVal preparer As String)
        C1PrintPreviewControl1.ToolBars.File.Open.Visible = False
        C1PrintDocument1.Clear()
        SetupPageHeaders(C1PrintDocument1, companyName, companyId)
        SetupPageFooters(C1PrintDocument1, preparer)
        C1PrintDocument1.Style.Font = New Font("Consolas", 9)
    End Sub

    ''' <summary>
    ''' Sets the margins and composes the pages; DocumentStarting, DocumentEnded and the Escape
    ''' cancel take effect during this call.
    ''' </summary>
    Protected Sub ComposeDocument()
        C1PrintDocument1.PageLayout.PageSettings.LeftMargin = 0.5
        C1PrintDocument1.PageLayout.PageSettings.RightMargin = 0.5
        C1PrintDocument1.PageLayout.PageSettings.BottomMargin = 0.5
        C1PrintDocument1.PageLayout.PageSettings.TopMargin = 0.5
        C1PrintDocument1.Reflow()
    End Sub

    Protected Sub SetupPageHeaders(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal companyName As String, ByVal companyId As String)
        Dim rt As New C1.C1Preview.RenderTable
        rt.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        rt.Cells(0, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rt.Cells(0, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.CellStyle.Font = New Font("Consolas", 9)
        rt.Cells(0, 0).Text = ""
        ' The company name and ID go on separate lines in the centred header cell.
        rt.Cells(0, 1).Text = companyName & vbCrLf & companyId & vbCrLf
        rt.Cells(0, 2).Text = ""
        doc.PageLayout.PageHeader = rt
        doc.PageLayout.PageHeader.Style.Spacing.Bottom = "0.05"
    End Sub

    Protected Sub SetupPageFooters(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal preparer As String)
        Dim rt As New C1.C1Preview.RenderTable
        rt.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        rt.Cells(0, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rt.Cells(0, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.CellStyle.Font = New Font("Consolas", 9)
        rt.Cells(0, 0).Text = ""
        rt.Cells(0, 1).Text = If(preparer & "" <> "", "Prepared By " & preparer, "")
        rt.Cells(0, 2).Text = DateTime.Now.ToShortDateString
        doc.PageLayout.PageFooter = rt
        doc.PageLayout.PageFooter.Style.Spacing.Top = "0.05"
    End Sub

    ''' <summary>
    ''' The report's title (also the window's caption) and, when given, the line of its parameters
    ''' under it. A separator, where the caller joins the parameters with one, shows as two spaces.
    ''' </summary>
    Protected Sub SetupReportTitle(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strTitle As String, Optional ByVal SubTitle As String = "", Optional ByVal separator As String = "")
        Me.Text = strTitle
        Dim rp As New C1.C1Preview.RenderParagraph
        rp.Content.AddText(strTitle)
        rp.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Justify
        rp.Style.Font = New Font("Consolas", 16)
        doc.Body.Children.Add(rp)
        If SubTitle.Length <> 0 Then
            If separator.Length <> 0 Then SubTitle = SubTitle.Replace(separator, "  ")
            doc.Body.Children.Add(New C1.C1Preview.RenderText(SubTitle))
        End If
        doc.Body.Children.Add(New C1.C1Preview.RenderEmpty("0.25"))
    End Sub

    ''' <summary>
    ''' Lays a grid out as a table: its visible columns, the caption rows first (bold, repeated at
    ''' the top of each page), then each visible row with the text the grid shows.
    ''' </summary>
    Protected Sub AddGridTable(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim rt As New C1.C1Preview.RenderTable
        rt.CellStyle.Font = New Font("Consolas", 8)
        Dim intRow As Integer = 0
        Dim intCaptionRows As Integer = 0
        For r As Integer = 0 To fg.Rows.Count - 1
            If Not fg.Rows(r).Visible Then Continue For
            Dim intCol As Integer = 0
            For c As Integer = 0 To fg.Cols.Count - 1
                If Not fg.Cols(c).Visible Then Continue For
                rt.Cells(intRow, intCol).Text = fg.GetDataDisplay(r, c) & ""
                intCol += 1
            Next
            If r < fg.Rows.Fixed Then
                rt.Rows(intRow).Style.FontBold = True
                intCaptionRows += 1
            End If
            intRow += 1
        Next
        If intCaptionRows > 0 Then rt.RowGroups(0, intCaptionRows).PageHeader = True
        doc.Body.Children.Add(rt)
        doc.Body.Children.Add(New C1.C1Preview.RenderEmpty("0.25"))
    End Sub

    Private Sub ReportC1PrintDocumentForm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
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
