<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivitiesForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActivitiesForm))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.C1FlexGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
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
        CType(Me.C1FlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1FlexGrid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActPrint)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActOpen)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActDelete)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActUpdate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActAdd)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActClose)
        Me.SplitContainer1.Size = New System.Drawing.Size(921, 449)
        Me.SplitContainer1.SplitterDistance = 725
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 2
        '
        'C1FlexGrid
        '
        Me.C1FlexGrid.AllowFiltering = True
        Me.C1FlexGrid.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid.ColumnInfo = "1,1,0,0,0,85,Columns:"
        Me.C1FlexGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGrid.ExtendLastCol = True
        Me.C1FlexGrid.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.C1FlexGrid.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGrid.Name = "C1FlexGrid"
        Me.C1FlexGrid.Rows.Count = 1
        Me.C1FlexGrid.Rows.DefaultSize = 20
        Me.C1FlexGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid.Size = New System.Drawing.Size(725, 449)
        Me.C1FlexGrid.StyleInfo = resources.GetString("C1FlexGrid.StyleInfo")
        Me.C1FlexGrid.TabIndex = 9
        '
        'ActPrint
        '
        Me.ActPrint.Enabled = False
        Me.ActPrint.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActPrint.Location = New System.Drawing.Point(47, 167)
        Me.ActPrint.Margin = New System.Windows.Forms.Padding(2)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Size = New System.Drawing.Size(110, 35)
        Me.ActPrint.TabIndex = 13
        Me.ActPrint.Text = "Print"
        Me.ActPrint.UseVisualStyleBackColor = True
        '
        'ActOpen
        '
        Me.ActOpen.Enabled = False
        Me.ActOpen.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOpen.Location = New System.Drawing.Point(47, 11)
        Me.ActOpen.Margin = New System.Windows.Forms.Padding(2)
        Me.ActOpen.Name = "ActOpen"
        Me.ActOpen.Size = New System.Drawing.Size(110, 35)
        Me.ActOpen.TabIndex = 12
        Me.ActOpen.Text = "Open"
        Me.ActOpen.UseVisualStyleBackColor = True
        '
        'ActDelete
        '
        Me.ActDelete.Enabled = False
        Me.ActDelete.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActDelete.Location = New System.Drawing.Point(47, 89)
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
        Me.ActUpdate.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActUpdate.Location = New System.Drawing.Point(47, 128)
        Me.ActUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.ActUpdate.Name = "ActUpdate"
        Me.ActUpdate.Size = New System.Drawing.Size(110, 35)
        Me.ActUpdate.TabIndex = 10
        Me.ActUpdate.Text = "&Update"
        Me.ActUpdate.UseVisualStyleBackColor = True
        '
        'ActAdd
        '
        Me.ActAdd.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActAdd.Location = New System.Drawing.Point(47, 50)
        Me.ActAdd.Margin = New System.Windows.Forms.Padding(2)
        Me.ActAdd.Name = "ActAdd"
        Me.ActAdd.Size = New System.Drawing.Size(110, 35)
        Me.ActAdd.TabIndex = 9
        Me.ActAdd.Text = "&Add"
        Me.ActAdd.UseVisualStyleBackColor = True
        '
        'ActClose
        '
        Me.ActClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActClose.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActClose.Location = New System.Drawing.Point(47, 403)
        Me.ActClose.Margin = New System.Windows.Forms.Padding(2)
        Me.ActClose.Name = "ActClose"
        Me.ActClose.Size = New System.Drawing.Size(110, 35)
        Me.ActClose.TabIndex = 8
        Me.ActClose.Text = "&Exit"
        Me.ActClose.UseVisualStyleBackColor = True
        '
        'ActivitiesForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActClose
        Me.CaptionFont = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(921, 449)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ActivitiesForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activity"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.C1FlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ActClose As C1.Win.C1Input.C1Button
    Friend WithEvents ActOpen As C1.Win.C1Input.C1Button
    Friend WithEvents ActDelete As C1.Win.C1Input.C1Button
    Friend WithEvents ActUpdate As C1.Win.C1Input.C1Button
    Friend WithEvents ActAdd As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents C1FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid
End Class
