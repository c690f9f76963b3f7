Partial Class PR_DirectDepositACHFile
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_DirectDepositACHFile))
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1DateEdit3 = New C1.Win.C1Input.C1DateEdit()
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.ACHFileText = New System.Windows.Forms.TextBox()
        Me.c1DateEdit1 = New C1.Win.C1Input.C1DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1FlexGrid3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid4 = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage3.SuspendLayout()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(801, 450)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = ""
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 3
        Me.ActCancel.Text = ""
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.Font = New System.Drawing.Font("", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(683, 450)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = ""
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 2
        Me.ActOk.Text = ""
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage3)
        Me.C1DockingTab1.Location = New System.Drawing.Point(12, 47)
        Me.C1DockingTab1.Name = ""
        Me.C1DockingTab1.SelectedIndex = 2
        Me.C1DockingTab1.Size = New System.Drawing.Size(900, 396)
        Me.C1DockingTab1.TabIndex = 1
        Me.C1DockingTab1.TabStyle = CType(6, C1.Win.C1Command.TabStyleEnum)
        Me.C1DockingTab1.VisualStyleBase = CType(5, C1.Win.C1Command.VisualStyle)
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Controls.Add(Me.ComboBox1)
        Me.C1DockingTabPage1.Controls.Add(Me.C1FlexGrid2)
        Me.C1DockingTabPage1.Controls.Add(Me.C1DateEdit3)
        Me.C1DockingTabPage1.Controls.Add(Me.C1DateEdit2)
        Me.C1DockingTabPage1.Controls.Add(Me.Label5)
        Me.C1DockingTabPage1.Controls.Add(Me.Label4)
        Me.C1DockingTabPage1.Controls.Add(Me.C1FlexGrid1)
        Me.C1DockingTabPage1.Controls.Add(Me.CheckBox1)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage1.Name = ""
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(898, 370)
        Me.C1DockingTabPage1.TabIndex = 2
        Me.C1DockingTabPage1.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(596, 206)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = ""
        Me.ComboBox1.Size = New System.Drawing.Size(298, 23)
        Me.ComboBox1.TabIndex = 224
        '
        'C1FlexGrid2
        '
        Me.C1FlexGrid2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid2.BackColor = System.Drawing.Color.White
        ' The tax deposits of the dates: column 1 ticks a deposit into the file, 10 holds its
        ' kind (description id), 11 and 12 the two parts of a combined New York deposit.
        Me.C1FlexGrid2.ColumnInfo = "13,1,0,0,0,95,Columns:0{Width:20;}" & vbTab & "1{Caption:""Select"";DataType:System.Boolean;Width:50;}" & vbTab & "2{Caption:""Check Date"";DataType:System.DateTime;Format:""d"";}" & vbTab & "3{Caption:""Check No."";}" & vbTab & "4{Caption:""Payee"";Width:150;}" & vbTab & "5{Caption:""Description"";Width:150;}" & vbTab & "6{Caption:""Year"";}" & vbTab & "7{Caption:""Quarter"";}" & vbTab & "8{Caption:""State"";}" & vbTab & "9{Caption:""Amount"";Format:""N2"";TextAlign:RightCenter;}" & vbTab & "10{Visible:False;}" & vbTab & "11{Visible:False;}" & vbTab & "12{Visible:False;}"
        Me.C1FlexGrid2.ExtendLastCol = True
        Me.C1FlexGrid2.Font = New System.Drawing.Font("", 9.0!)
        Me.C1FlexGrid2.Location = New System.Drawing.Point(-1, 236)
        Me.C1FlexGrid2.Name = ""
        Me.C1FlexGrid2.Rows.Count = 1
        Me.C1FlexGrid2.Rows.DefaultSize = 20
        Me.C1FlexGrid2.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid2.Size = New System.Drawing.Size(895, 129)
        Me.C1FlexGrid2.StyleInfo = resources.GetString("")
        Me.C1FlexGrid2.TabIndex = 223
        '
        'C1DateEdit3
        '
        Me.C1DateEdit3.Calendar.Font = New System.Drawing.Font("", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit3.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DateEdit3.Location = New System.Drawing.Point(368, 211)
        Me.C1DateEdit3.Name = ""
        Me.C1DateEdit3.Size = New System.Drawing.Size(150, 20)
        Me.C1DateEdit3.TabIndex = 222
        Me.C1DateEdit3.Tag = Nothing
        Me.C1DateEdit3.VisualStyle = CType(1, C1.Win.C1Input.VisualStyle)
        '
        'C1DateEdit2
        '
        Me.C1DateEdit2.Calendar.Font = New System.Drawing.Font("", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit2.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.C1DateEdit2.Location = New System.Drawing.Point(106, 211)
        Me.C1DateEdit2.Name = ""
        Me.C1DateEdit2.Size = New System.Drawing.Size(150, 20)
        Me.C1DateEdit2.TabIndex = 221
        Me.C1DateEdit2.Tag = Nothing
        Me.C1DateEdit2.VisualStyle = CType(1, C1.Win.C1Input.VisualStyle)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(263, 214)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = ""
        Me.Label5.Size = New System.Drawing.Size(78, 15)
        Me.Label5.TabIndex = 219
        Me.Label5.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(1, 214)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = ""
        Me.Label4.Size = New System.Drawing.Size(81, 15)
        Me.Label4.TabIndex = 220
        Me.Label4.Text = ""
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.ColumnInfo = ""
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font("", 9.0!)
        Me.C1FlexGrid1.Location = New System.Drawing.Point(0, 0)
        Me.C1FlexGrid1.Name = ""
        Me.C1FlexGrid1.Rows.Count = 1
        Me.C1FlexGrid1.Rows.DefaultSize = 20
        Me.C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid1.Size = New System.Drawing.Size(898, 199)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("")
        Me.C1FlexGrid1.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(18, 377)
        Me.CheckBox1.Name = ""
        Me.CheckBox1.Size = New System.Drawing.Size(151, 19)
        Me.CheckBox1.TabIndex = 204
        Me.CheckBox1.Text = ""
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.Controls.Add(Me.ACHFileText)
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage3.Name = ""
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(898, 370)
        Me.C1DockingTabPage3.TabIndex = 4
        Me.C1DockingTabPage3.Text = ""
        '
        'ACHFileText
        '
        Me.ACHFileText.Enabled = False
        Me.ACHFileText.Location = New System.Drawing.Point(3, 3)
        Me.ACHFileText.Multiline = True
        Me.ACHFileText.Name = ""
        Me.ACHFileText.Size = New System.Drawing.Size(892, 364)
        Me.ACHFileText.TabIndex = 0
        '
        'c1DateEdit1
        '
        Me.c1DateEdit1.Calendar.Font = New System.Drawing.Font("", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1DateEdit1.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.c1DateEdit1.Location = New System.Drawing.Point(174, 12)
        Me.c1DateEdit1.Name = ""
        Me.c1DateEdit1.Size = New System.Drawing.Size(150, 21)
        Me.c1DateEdit1.TabIndex = 0
        Me.c1DateEdit1.Tag = Nothing
        Me.c1DateEdit1.VisualStyle = CType(1, C1.Win.C1Input.VisualStyle)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(135, 15)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = ""
        '
        'C1FlexGrid3
        '
        Me.C1FlexGrid3.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid3.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid3.ColumnInfo = ""
        Me.C1FlexGrid3.ExtendLastCol = True
        Me.C1FlexGrid3.Font = New System.Drawing.Font("", 9.0!)
        Me.C1FlexGrid3.Location = New System.Drawing.Point(843, 0)
        Me.C1FlexGrid3.Name = ""
        Me.C1FlexGrid3.Rows.Count = 1
        Me.C1FlexGrid3.Rows.DefaultSize = 20
        Me.C1FlexGrid3.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid3.Size = New System.Drawing.Size(64, 41)
        Me.C1FlexGrid3.StyleInfo = resources.GetString("")
        Me.C1FlexGrid3.TabIndex = 210
        Me.C1FlexGrid3.Visible = False
        '
        'C1FlexGrid4
        '
        Me.C1FlexGrid4.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid4.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid4.BackColor = System.Drawing.Color.White
        ' The entries written to the file, for the report: employee, bank routing and account
        ' numbers, transaction code, amount.
        Me.C1FlexGrid4.ColumnInfo = "5,0,0,0,0,95,Columns:0{Caption:""Employee"";Width:180;}" & vbTab & "1{Caption:""Routing"";}" & vbTab & "2{Caption:""Account"";}" & vbTab & "3{Caption:""Code"";}" & vbTab & "4{Caption:""Amount"";TextAlign:RightCenter;}"
        Me.C1FlexGrid4.ExtendLastCol = True
        Me.C1FlexGrid4.Font = New System.Drawing.Font("", 8.25!)
        Me.C1FlexGrid4.Location = New System.Drawing.Point(543, 450)
        Me.C1FlexGrid4.Name = ""
        Me.C1FlexGrid4.Rows.Count = 1
        Me.C1FlexGrid4.Rows.DefaultSize = 19
        Me.C1FlexGrid4.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid4.Size = New System.Drawing.Size(54, 43)
        Me.C1FlexGrid4.StyleInfo = resources.GetString("")
        Me.C1FlexGrid4.TabIndex = 211
        Me.C1FlexGrid4.Visible = False
        '
        'PR_DirectDepositACHFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(924, 498)
        Me.Controls.Add(Me.C1FlexGrid4)
        Me.Controls.Add(Me.C1FlexGrid3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.c1DateEdit1)
        Me.Controls.Add(Me.C1DockingTab1)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActOk)
        Me.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.C1DockingTabPage1.PerformLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.C1DockingTabPage3.PerformLayout()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents c1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents ACHFileText As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1DateEdit3 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents C1DateEdit2 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FlexGrid4 As C1.Win.C1FlexGrid.C1FlexGrid
End Class
