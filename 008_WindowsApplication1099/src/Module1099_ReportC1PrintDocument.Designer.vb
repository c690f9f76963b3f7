<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Module1099_ReportC1PrintDocument
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.C1PrintDocument1 = New C1.C1Preview.C1PrintDocument
        Me.C1PrintPreviewControl1 = New C1.Win.C1Preview.C1PrintPreviewControl
        CType(Me.C1PrintDocument1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PrintPreviewControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PrintPreviewControl1.PreviewPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1PrintPreviewControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1PrintPreviewControl1
        '
        Me.C1PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1PrintPreviewControl1.ImageSet = C1.Win.C1Preview.ImageSetEnum.WinXP8196
        Me.C1PrintPreviewControl1.Location = New System.Drawing.Point(0, 0)
        Me.C1PrintPreviewControl1.Name = "C1PrintPreviewControl1"
        '
        '
        '
        Me.C1PrintPreviewControl1.PreviewOutlineView.Location = New System.Drawing.Point(0, 0)
        Me.C1PrintPreviewControl1.PreviewOutlineView.Name = ""
        Me.C1PrintPreviewControl1.PreviewOutlineView.Size = New System.Drawing.Size(121, 97)
        Me.C1PrintPreviewControl1.PreviewOutlineView.TabIndex = 0
        '
        '
        '
        Me.C1PrintPreviewControl1.PreviewPane.Document = Me.C1PrintDocument1
        Me.C1PrintPreviewControl1.PreviewPane.ExportOptions.Content = New C1.Win.C1Preview.ExporterOptions() {New C1.Win.C1Preview.ExporterOptions("ExportC1DOC", "Microsoft Word", False, False, False), New C1.Win.C1Preview.ExporterOptions("ExportC1P", "ComponentOne Document", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportXLS", "Microsoft Excel", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportHTM", "Web Page", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportRTF", "Rich Text Format", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportCSV", "CSV", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportText", "MS Word Plain Text", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportXPS", "XPS Document", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportPDF", "Adobe PDF", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportTiff1", "Tagged Image File", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportMetafile1", "Enhanced Metafile", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportBitmap", "Bitmap", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportOutlook", "Microsoft Outlook", False, True, False), New C1.Win.C1Preview.ExporterOptions("ExportWord2007", "Microsoft Word 2007 document", False, True, False), New C1.Win.C1Preview.ExporterOptions("ExportExcelOpenXml", "Microsoft Excel 2007 document", False, True, False), New C1.Win.C1Preview.ExporterOptions("ExportGIF", "GIF", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportJPEG", "JPEG", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportPNG", "PNG", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportXaml", "Xaml", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportXamlPackage", "Xaml package", False, True, True), New C1.Win.C1Preview.ExporterOptions("ExportOpenXPS", "Open XPS Document", False, True, True)}
        Me.C1PrintPreviewControl1.PreviewPane.IntegrateExternalTools = True
        Me.C1PrintPreviewControl1.PreviewPane.PrintingLayout = True
        Me.C1PrintPreviewControl1.PreviewPane.ShowPrintableArea = False
        Me.C1PrintPreviewControl1.PreviewPane.TabIndex = 0
        Me.C1PrintPreviewControl1.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.Custom
        '
        '
        '
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.Location = New System.Drawing.Point(530, 0)
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.Name = ""
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.Size = New System.Drawing.Size(150, 150)
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.TabIndex = 0
        '
        '
        '
        Me.C1PrintPreviewControl1.PreviewThumbnailView.Location = New System.Drawing.Point(0, 0)
        Me.C1PrintPreviewControl1.PreviewThumbnailView.Name = ""
        Me.C1PrintPreviewControl1.PreviewThumbnailView.Size = New System.Drawing.Size(128, 260)
        Me.C1PrintPreviewControl1.PreviewThumbnailView.TabIndex = 0
        Me.C1PrintPreviewControl1.PreviewThumbnailView.UseImageAsThumbnail = False
        Me.C1PrintPreviewControl1.Size = New System.Drawing.Size(752, 563)
        Me.C1PrintPreviewControl1.TabIndex = 0
        Me.C1PrintPreviewControl1.Text = "C1PrintPreviewControl1"
        Me.C1PrintPreviewControl1.ToolBars.File.Open.Name = "tbbOpen"
        Me.C1PrintPreviewControl1.ToolBars.File.Open.Size = New System.Drawing.Size(16, 22)
        Me.C1PrintPreviewControl1.ToolBars.File.PageSetup.Name = "tbbPageSetup"
        Me.C1PrintPreviewControl1.ToolBars.File.PageSetup.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.File.Print.Margin = New System.Windows.Forms.Padding(0)
        Me.C1PrintPreviewControl1.ToolBars.File.Print.Name = "tbbPrint"
        Me.C1PrintPreviewControl1.ToolBars.File.Print.Size = New System.Drawing.Size(23, 25)
        Me.C1PrintPreviewControl1.ToolBars.File.Reflow.Name = "tbbReflow"
        Me.C1PrintPreviewControl1.ToolBars.File.Reflow.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.File.Save.Name = "tbbSave"
        Me.C1PrintPreviewControl1.ToolBars.File.Save.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.File.ToolTipFileOpen = ""
        Me.C1PrintPreviewControl1.ToolBars.File.ToolTipFileSave = ""
        Me.C1PrintPreviewControl1.ToolBars.File.ToolTipPageSetup = ""
        Me.C1PrintPreviewControl1.ToolBars.File.ToolTipPrint = ""
        Me.C1PrintPreviewControl1.ToolBars.File.ToolTipReflow = ""
        Me.C1PrintPreviewControl1.ToolBars.Navigation.GoFirst.Name = "tbbFirstPage"
        Me.C1PrintPreviewControl1.ToolBars.Navigation.GoFirst.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Navigation.GoLast.Name = "tbbLastPage"
        Me.C1PrintPreviewControl1.ToolBars.Navigation.GoLast.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Navigation.GoNext.Name = "tbbNextPage"
        Me.C1PrintPreviewControl1.ToolBars.Navigation.GoNext.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Navigation.GoPrev.Name = "tbbPrevPage"
        Me.C1PrintPreviewControl1.ToolBars.Navigation.GoPrev.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Navigation.HistoryNext.Name = "tbbHistoryForward"
        Me.C1PrintPreviewControl1.ToolBars.Navigation.HistoryNext.Size = New System.Drawing.Size(16, 22)
        Me.C1PrintPreviewControl1.ToolBars.Navigation.HistoryPrev.Name = "tbbHistoryBack"
        Me.C1PrintPreviewControl1.ToolBars.Navigation.HistoryPrev.Size = New System.Drawing.Size(16, 22)
        Me.C1PrintPreviewControl1.ToolBars.Navigation.LblOfPages.Name = "lblOfPages"
        Me.C1PrintPreviewControl1.ToolBars.Navigation.LblOfPages.Size = New System.Drawing.Size(0, 22)
        Me.C1PrintPreviewControl1.ToolBars.Navigation.LblPage.Name = "lblPageCount"
        Me.C1PrintPreviewControl1.ToolBars.Navigation.LblPage.Size = New System.Drawing.Size(0, 22)
        Me.C1PrintPreviewControl1.ToolBars.Navigation.ToolTipGoToFirstPage = ""
        Me.C1PrintPreviewControl1.ToolBars.Navigation.ToolTipGoToLastPage = ""
        Me.C1PrintPreviewControl1.ToolBars.Navigation.ToolTipGoToNextPage = ""
        Me.C1PrintPreviewControl1.ToolBars.Navigation.ToolTipGoToPrevPage = ""
        Me.C1PrintPreviewControl1.ToolBars.Navigation.ToolTipHistoryNext = ""
        Me.C1PrintPreviewControl1.ToolBars.Navigation.ToolTipHistoryPrev = ""
        Me.C1PrintPreviewControl1.ToolBars.Navigation.ToolTipPageNo = Nothing
        Me.C1PrintPreviewControl1.ToolBars.Page.Continuous.Name = "tbbContinuous"
        Me.C1PrintPreviewControl1.ToolBars.Page.Continuous.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Page.Facing.Name = "tbbFacing"
        Me.C1PrintPreviewControl1.ToolBars.Page.Facing.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Page.FacingContinuous.Name = "tbbFacingCont"
        Me.C1PrintPreviewControl1.ToolBars.Page.FacingContinuous.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Page.Single.Name = "tbbSingle"
        Me.C1PrintPreviewControl1.ToolBars.Page.Single.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Page.ToolTipViewContinuous = ""
        Me.C1PrintPreviewControl1.ToolBars.Page.ToolTipViewFacing = ""
        Me.C1PrintPreviewControl1.ToolBars.Page.ToolTipViewFacingContinuous = ""
        Me.C1PrintPreviewControl1.ToolBars.Page.ToolTipViewSinglePage = ""
        Me.C1PrintPreviewControl1.ToolBars.Text.Find.Name = "tbbFind"
        Me.C1PrintPreviewControl1.ToolBars.Text.Find.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Text.Hand.Name = "tbbHand"
        Me.C1PrintPreviewControl1.ToolBars.Text.Hand.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Text.SelectText.Name = "tbbTextSelect"
        Me.C1PrintPreviewControl1.ToolBars.Text.SelectText.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Text.ToolTipFind = ""
        Me.C1PrintPreviewControl1.ToolBars.Text.ToolTipToolHand = ""
        Me.C1PrintPreviewControl1.ToolBars.Text.ToolTipToolTextSelect = ""
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ToolTipToolZoomIn = Nothing
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ToolTipToolZoomOut = Nothing
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ToolTipZoomFactor = Nothing
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ToolTipZoomIn = ""
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ToolTipZoomOut = ""
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ToolTipZoomTool = ""
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomIn.Name = "tbbZoomInBtn"
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomInTool.Name = "tbbZoomInTool"
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomInTool.Size = New System.Drawing.Size(67, 22)
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomOut.Name = "tbbZoomOutBtn"
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomOutTool.Name = "tbbZoomOutTool"
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomOutTool.Size = New System.Drawing.Size(67, 22)
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomInTool, Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomOutTool})
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomTool.Name = "tbbZoom"
        Me.C1PrintPreviewControl1.ToolBars.Zoom.ZoomTool.Size = New System.Drawing.Size(16, 22)
        '
        'Module1099_ReportC1PrintDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 563)
        Me.Controls.Add(Me.C1PrintPreviewControl1)
        Me.Name = "Module1099_ReportC1PrintDocument"
        Me.ShowIcon = False
        Me.Text = "1099 REPORTS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.C1PrintDocument1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PrintPreviewControl1.PreviewPane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PrintPreviewControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1PrintPreviewControl1.ResumeLayout(False)
        Me.C1PrintPreviewControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1PrintPreviewControl1 As C1.Win.C1Preview.C1PrintPreviewControl
    Private WithEvents C1PrintDocument1 As C1.C1Preview.C1PrintDocument
End Class
