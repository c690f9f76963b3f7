<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_MiscDeductionReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_MiscDeductionReport))
        Me.ActOk = New C1.Win.C1Input.C1Button
        Me.C1FlexGrid6 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit
        Me.c1DateEdit1 = New C1.Win.C1Input.C1DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbSortOrder = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ActCancel = New C1.Win.C1Input.C1Button
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ActOk
        '
        Me.ActOk.Font = New System.Drawing.Font("Arial Narrow", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(333, 357)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 10
        Me.ActOk.Text = "&OK"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'C1FlexGrid6
        '
        Me.C1FlexGrid6.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid6.AutoResize = True
        Me.C1FlexGrid6.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid6.ColumnInfo = "3,1,0,0,0,105,Columns:"
        Me.C1FlexGrid6.ExtendLastCol = True
        Me.C1FlexGrid6.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.C1FlexGrid6.Location = New System.Drawing.Point(152, 92)
        Me.C1FlexGrid6.Name = "C1FlexGrid6"
        Me.C1FlexGrid6.Rows.Count = 1
        Me.C1FlexGrid6.Rows.DefaultSize = 20
        Me.C1FlexGrid6.Rows.Fixed = 0
        Me.C1FlexGrid6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid6.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid6.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid6.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.C1FlexGrid6.Size = New System.Drawing.Size(363, 24)
        Me.C1FlexGrid6.StyleInfo = resources.GetString("C1FlexGrid6.StyleInfo")
        Me.C1FlexGrid6.TabIndex = 48
        Me.C1FlexGrid6.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1DateEdit2
        '
        Me.C1DateEdit2.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit2.Location = New System.Drawing.Point(151, 48)
        Me.C1DateEdit2.Name = "C1DateEdit2"
        Me.C1DateEdit2.Size = New System.Drawing.Size(150, 21)
        Me.C1DateEdit2.TabIndex = 1
        Me.C1DateEdit2.Tag = Nothing
        Me.C1DateEdit2.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'c1DateEdit1
        '
        Me.c1DateEdit1.Calendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1DateEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.c1DateEdit1.Location = New System.Drawing.Point(151, 21)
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
        Me.Label5.Location = New System.Drawing.Point(38, 51)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 15)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "&Pay Period to"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(35, 24)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 15)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "P&ay Period from"
        '
        'cmbSortOrder
        '
        Me.cmbSortOrder.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSortOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortOrder.FormattingEnabled = True
        Me.cmbSortOrder.Location = New System.Drawing.Point(152, 123)
        Me.cmbSortOrder.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSortOrder.Name = "cmbSortOrder"
        Me.cmbSortOrder.Size = New System.Drawing.Size(169, 23)
        Me.cmbSortOrder.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(30, 97)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 15)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Deduction &Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(50, 126)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 15)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Sort &Order"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid2)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid6)
        Me.GroupBox1.Controls.Add(Me.C1DateEdit2)
        Me.GroupBox1.Controls.Add(Me.c1DateEdit1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbSortOrder)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(548, 336)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Location = New System.Drawing.Point(33, 154)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(209, 19)
        Me.CheckBox2.TabIndex = 56
        Me.CheckBox2.Text = "Display deduction &description"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'C1FlexGrid2
        '
        Me.C1FlexGrid2.AllowDelete = True
        Me.C1FlexGrid2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid2.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid2.ColumnInfo = resources.GetString("C1FlexGrid2.ColumnInfo")
        Me.C1FlexGrid2.ExtendLastCol = True
        Me.C1FlexGrid2.Font = New System.Drawing.Font("Arial Narrow", 9.0!)
        Me.C1FlexGrid2.Location = New System.Drawing.Point(33, 181)
        Me.C1FlexGrid2.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid2.Name = "C1FlexGrid2"
        Me.C1FlexGrid2.Rows.Count = 7
        Me.C1FlexGrid2.Rows.DefaultSize = 20
        Me.C1FlexGrid2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGrid2.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid2.Size = New System.Drawing.Size(482, 145)
        Me.C1FlexGrid2.StyleInfo = resources.GetString("C1FlexGrid2.StyleInfo")
        Me.C1FlexGrid2.TabIndex = 55
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Arial Narrow", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(451, 357)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 11
        Me.ActCancel.Text = "&Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'PR_MiscDeductionReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(574, 405)
        Me.Controls.Add(Me.ActOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ActCancel)
        Me.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_MiscDeductionReport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Miscellaneous Deduction Report"
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents C1FlexGrid6 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1DateEdit2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents c1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSortOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
End Class
