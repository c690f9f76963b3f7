Partial Class PR_ReportC1Report
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbbtnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbtnPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ppv As C1.Win.C1Preview.C1PreviewPane
    Friend WithEvents tbbtnFirst As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbtnPrev As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbtnNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbtnLast As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbtnSep As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbtnZoom As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuZoom As System.Windows.Forms.ContextMenu
    Friend WithEvents mz100 As System.Windows.Forms.MenuItem
    Friend WithEvents mzPage As System.Windows.Forms.MenuItem
    Friend WithEvents mzTwoPages As System.Windows.Forms.MenuItem
    Friend WithEvents status As System.Windows.Forms.StatusBar
    Friend WithEvents mzThumbnails As System.Windows.Forms.MenuItem
    Friend WithEvents c1r As C1.C1Report.C1Report

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_ReportC1Report))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ppv = New C1.Win.C1Preview.C1PreviewPane()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.tbbtnFirst = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnPrev = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnNext = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnLast = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnSep = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnZoom = New System.Windows.Forms.ToolBarButton()
        Me.mnuZoom = New System.Windows.Forms.ContextMenu()
        Me.mz100 = New System.Windows.Forms.MenuItem()
        Me.mzPage = New System.Windows.Forms.MenuItem()
        Me.mzTwoPages = New System.Windows.Forms.MenuItem()
        Me.mzThumbnails = New System.Windows.Forms.MenuItem()
        Me.tbbtnSep1 = New System.Windows.Forms.ToolBarButton()
        Me.tbbtnPrint = New System.Windows.Forms.ToolBarButton()
        Me.status = New System.Windows.Forms.StatusBar()
        Me.c1r = New C1.C1Report.C1Report()
        Me.Panel1.SuspendLayout()
        CType(Me.ppv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1r, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ppv)
        Me.Panel1.Controls.Add(Me.ToolBar1)
        Me.Panel1.Location = New System.Drawing.Point(8, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1073, 504)
        Me.Panel1.TabIndex = 4
        '
        'ppv
        '
        Me.ppv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ppv.Location = New System.Drawing.Point(0, 36)
        Me.ppv.Name = "ppv"
        Me.ppv.Size = New System.Drawing.Size(1069, 464)
        Me.ppv.TabIndex = 6
        Me.ppv.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.Custom
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbtnFirst, Me.tbbtnPrev, Me.tbbtnNext, Me.tbbtnLast, Me.tbbtnSep, Me.tbbtnZoom, Me.tbbtnSep1, Me.tbbtnPrint})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(0, 22)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(1069, 36)
        Me.ToolBar1.TabIndex = 5
        Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.ToolBar1.Wrappable = False
        '
        'tbbtnFirst
        '
        Me.tbbtnFirst.Name = "tbbtnFirst"
        Me.tbbtnFirst.Text = "First Page"
        '
        'tbbtnPrev
        '
        Me.tbbtnPrev.Name = "tbbtnPrev"
        Me.tbbtnPrev.Text = "Previous Page"
        '
        'tbbtnNext
        '
        Me.tbbtnNext.Name = "tbbtnNext"
        Me.tbbtnNext.Text = "Next Page"
        '
        'tbbtnLast
        '
        Me.tbbtnLast.Name = "tbbtnLast"
        Me.tbbtnLast.Text = "Last Page"
        '
        'tbbtnSep
        '
        Me.tbbtnSep.Name = "tbbtnSep"
        Me.tbbtnSep.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbtnZoom
        '
        Me.tbbtnZoom.DropDownMenu = Me.mnuZoom
        Me.tbbtnZoom.Name = "tbbtnZoom"
        Me.tbbtnZoom.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbtnZoom.Text = "Zoom..."
        '
        'mnuZoom
        '
        Me.mnuZoom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mz100, Me.mzPage, Me.mzTwoPages, Me.mzThumbnails})
        '
        'mz100
        '
        Me.mz100.Index = 0
        Me.mz100.Text = "100%"
        '
        'mzPage
        '
        Me.mzPage.Index = 1
        Me.mzPage.Text = "Page"
        '
        'mzTwoPages
        '
        Me.mzTwoPages.Index = 2
        Me.mzTwoPages.Text = "2 Pages x 1"
        '
        'mzThumbnails
        '
        Me.mzThumbnails.Index = 3
        Me.mzThumbnails.Text = "Thumbnails"
        '
        'tbbtnSep1
        '
        Me.tbbtnSep1.Name = "tbbtnSep1"
        Me.tbbtnSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbtnPrint
        '
        Me.tbbtnPrint.Name = "tbbtnPrint"
        Me.tbbtnPrint.Text = "Print Document ..."
        '
        'status
        '
        Me.status.Location = New System.Drawing.Point(0, 523)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(1090, 22)
        Me.status.TabIndex = 5
        Me.status.Text = "Get Info ..."
        '
        'c1r
        '
        Me.c1r.ReportDefinition = resources.GetString("c1r.ReportDefinition")
        '
        'PR_ReportC1Report
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1090, 545)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.status)
        Me.Name = "PR_ReportC1Report"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PR_ReportC1Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ppv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1r, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
