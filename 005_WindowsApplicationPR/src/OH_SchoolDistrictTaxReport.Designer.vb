<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OH_SchoolDistrictTaxReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OH_SchoolDistrictTaxReport))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit
        Me.c1DateEdit1 = New C1.Win.C1Input.C1DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ActCancel = New C1.Win.C1Input.C1Button
        Me.ActOk = New C1.Win.C1Input.C1Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid1)
        Me.GroupBox1.Controls.Add(Me.C1DateEdit2)
        Me.GroupBox1.Controls.Add(Me.c1DateEdit1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(676, 432)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.C1FlexGrid1.Location = New System.Drawing.Point(6, 68)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 2
        Me.C1FlexGrid1.Rows.DefaultSize = 20
        Me.C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.C1FlexGrid1.Size = New System.Drawing.Size(664, 358)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 2
        '
        'C1DateEdit2
        '
        Me.C1DateEdit2.Calendar.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit2.Location = New System.Drawing.Point(137, 41)
        Me.C1DateEdit2.Name = "C1DateEdit2"
        Me.C1DateEdit2.Size = New System.Drawing.Size(150, 21)
        Me.C1DateEdit2.TabIndex = 1
        Me.C1DateEdit2.Tag = Nothing
        Me.C1DateEdit2.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'c1DateEdit1
        '
        Me.c1DateEdit1.Calendar.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1DateEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.c1DateEdit1.Location = New System.Drawing.Point(137, 14)
        Me.c1DateEdit1.Name = "c1DateEdit1"
        Me.c1DateEdit1.Size = New System.Drawing.Size(150, 21)
        Me.c1DateEdit1.TabIndex = 0
        Me.c1DateEdit1.Tag = Nothing
        Me.c1DateEdit1.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(19, 44)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "To Quarter:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 17)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "From Quarter:"
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(578, 450)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 2
        Me.ActCancel.Text = "&Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(462, 450)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 1
        Me.ActOk.Text = "Ok"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'OH_SchoolDistrictTaxReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(700, 497)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OH_SchoolDistrictTaxReport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Orient - School District Tax"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents C1DateEdit2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents c1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
End Class
