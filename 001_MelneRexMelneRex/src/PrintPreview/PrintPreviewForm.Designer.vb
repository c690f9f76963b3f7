Imports MelneRex.MelneRex
Namespace Global.PrintPreview
Partial Class PrintPreviewForm
    Inherits System.Windows.Forms.Form

        Friend WithEvents FirstSeparatorButton As System.Windows.Forms.ToolBarButton
        Friend WithEvents tbbtnPrint As System.Windows.Forms.ToolBarButton

    'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            MyBase.Dispose(disposing)
        End Sub

        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
        Friend WithEvents PreviewPane As C1.Win.C1Preview.C1PreviewPane
        Friend WithEvents tbbtnFirst As System.Windows.Forms.ToolBarButton
        Friend WithEvents tbbtnPrev As System.Windows.Forms.ToolBarButton
        Friend WithEvents tbbtnNext As System.Windows.Forms.ToolBarButton
        Friend WithEvents tbbtnLast As System.Windows.Forms.ToolBarButton
        Friend WithEvents SeparatorButton As System.Windows.Forms.ToolBarButton
        Friend WithEvents ZoomButton As System.Windows.Forms.ToolBarButton
        Friend WithEvents mnuZoom As System.Windows.Forms.ContextMenu
        Friend WithEvents Zoom100Item As System.Windows.Forms.MenuItem
        Friend WithEvents mzPage As System.Windows.Forms.MenuItem
        Friend WithEvents mzTwoPages As System.Windows.Forms.MenuItem
        Friend WithEvents status As System.Windows.Forms.StatusBar
        Friend WithEvents mzThumbnails As System.Windows.Forms.MenuItem
        Friend WithEvents Report As C1.C1Report.C1Report

    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.FirstSeparatorButton = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnFirst = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnPrev = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnNext = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnLast = New System.Windows.Forms.ToolBarButton()
        Me.SeparatorButton = New System.Windows.Forms.ToolBarButton()
        Me.ZoomButton = New System.Windows.Forms.ToolBarButton()
        Me.PreviewPane = New C1.Win.C1Preview.C1PreviewPane()
        Me.Report = New C1.C1Report.C1Report()

        currentInstance = Me

        Me.FirstSeparatorButton.Visible = False        ' due to redundancy
        Me.tbbtnPrint.Visible = False        ' due to redundancy

        Me.tbbtnFirst.Tag = "Go To First Page"
        Me.tbbtnPrev.Tag = "Go To Previous Page"
        Me.tbbtnNext.Tag = "Go To Next Page"
        Me.tbbtnLast.Tag = "Go To Last Page"
        Me.SeparatorButton.Tag = "Tool Bar Separator"
        Me.ZoomButton.Tag = "Zoom Level Control"

    End Sub
End Class
End Namespace
