<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_ActivitiesForm
    Inherits C1.Win.C1Ribbon.C1RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_ActivitiesForm))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.ActPrint = New C1.Win.C1Input.C1Button()
        Me.ActOpen = New C1.Win.C1Input.C1Button()
        Me.ActDelete = New C1.Win.C1Input.C1Button()
        Me.ActUpdate = New C1.Win.C1Input.C1Button()
        Me.ActAdd = New C1.Win.C1Input.C1Button()
        Me.ActClose = New C1.Win.C1Input.C1Button()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1FlexGrid1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActPrint)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActOpen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActDelete)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActUpdate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActAdd)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActClose)
        Me.SplitContainer1.Size = New System.Drawing.Size(767, 325)
        Me.SplitContainer1.SplitterDistance = 616
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 2
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid1.AllowEditing = False
        Me.C1FlexGrid1.AllowFiltering = True
        Me.C1FlexGrid1.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Nodes
        Me.C1FlexGrid1.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid1.AutoResize = True
        Me.C1FlexGrid1.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.C1FlexGrid1.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGrid1.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 1
        Me.C1FlexGrid1.Rows.DefaultSize = 20
        Me.C1FlexGrid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid1.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.C1FlexGrid1.Size = New System.Drawing.Size(616, 325)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 172
        Me.C1FlexGrid1.Tree.Column = 1
        '
        'ActPrint
        '
        Me.ActPrint.Enabled = False
        Me.ActPrint.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActPrint.Location = New System.Drawing.Point(27, 167)
        Me.ActPrint.Margin = New System.Windows.Forms.Padding(2)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Size = New System.Drawing.Size(110, 35)
        Me.ActPrint.TabIndex = 13
        Me.ActPrint.Text = "&Print"
        Me.ActPrint.UseVisualStyleBackColor = True
        '
        'ActOpen
        '
        Me.ActOpen.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOpen.Enabled = False
        Me.ActOpen.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOpen.Location = New System.Drawing.Point(27, 11)
        Me.ActOpen.Margin = New System.Windows.Forms.Padding(2)
        Me.ActOpen.Name = "ActOpen"
        Me.ActOpen.Size = New System.Drawing.Size(110, 35)
        Me.ActOpen.TabIndex = 12
        Me.ActOpen.Text = "&View"
        Me.ActOpen.UseVisualStyleBackColor = True
        '
        'ActDelete
        '
        Me.ActDelete.Enabled = False
        Me.ActDelete.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActDelete.Location = New System.Drawing.Point(27, 89)
        Me.ActDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.ActDelete.Name = "ActDelete"
        Me.ActDelete.Size = New System.Drawing.Size(110, 35)
        Me.ActDelete.TabIndex = 11
        Me.ActDelete.Text = "&Delete"
        Me.ActDelete.UseVisualStyleBackColor = True
        '
        'ActUpdate
        '
        Me.ActUpdate.Enabled = False
        Me.ActUpdate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActUpdate.Location = New System.Drawing.Point(27, 128)
        Me.ActUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.ActUpdate.Name = "ActUpdate"
        Me.ActUpdate.Size = New System.Drawing.Size(110, 35)
        Me.ActUpdate.TabIndex = 10
        Me.ActUpdate.Text = "&Update"
        Me.ActUpdate.UseVisualStyleBackColor = True
        '
        'ActAdd
        '
        Me.ActAdd.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActAdd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActAdd.Location = New System.Drawing.Point(27, 50)
        Me.ActAdd.Margin = New System.Windows.Forms.Padding(2)
        Me.ActAdd.Name = "ActAdd"
        Me.ActAdd.Size = New System.Drawing.Size(110, 35)
        Me.ActAdd.TabIndex = 9
        Me.ActAdd.Text = "&New"
        Me.ActAdd.UseVisualStyleBackColor = True
        '
        'ActClose
        '
        Me.ActClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActClose.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActClose.Location = New System.Drawing.Point(27, 279)
        Me.ActClose.Margin = New System.Windows.Forms.Padding(2)
        Me.ActClose.Name = "ActClose"
        Me.ActClose.Size = New System.Drawing.Size(110, 35)
        Me.ActClose.TabIndex = 8
        Me.ActClose.Text = "&Close"
        Me.ActClose.UseVisualStyleBackColor = True
        '
        'PR_ActivitiesForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActClose
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(767, 325)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_ActivitiesForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PR Module – Change Database"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ActClose As C1.Win.C1Input.C1Button
    Friend WithEvents ActOpen As C1.Win.C1Input.C1Button
    Friend WithEvents ActDelete As C1.Win.C1Input.C1Button
    Friend WithEvents ActUpdate As C1.Win.C1Input.C1Button
    Friend WithEvents ActAdd As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
End Class
