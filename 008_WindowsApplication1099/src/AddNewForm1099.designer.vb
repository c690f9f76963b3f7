<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddNewForm1099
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddNewForm1099))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.C1Combo1 = New C1.Win.C1List.C1Combo()
        Me.cmb1099Form = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1Combo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.C1Combo1)
        Me.GroupBox1.Controls.Add(Me.cmb1099Form)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(189388), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = StringProtection.StringTable.GetString(189432)
        Me.GroupBox1.Size = New System.Drawing.Size(596, 127)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'C1Combo1
        '
        Me.C1Combo1.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Combo1.AutoCompletion = True
        Me.C1Combo1.AutoDropDown = True
        Me.C1Combo1.Caption = ""
        Me.C1Combo1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Combo1.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Combo1.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Combo1.EditorFont = New System.Drawing.Font(StringProtection.StringTable.GetString(189454), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Combo1.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Combo1.ExtendRightColumn = True
        Me.C1Combo1.Images.Add(CType(resources.GetObject(StringProtection.StringTable.GetString(189498)), System.Drawing.Image))
        Me.C1Combo1.Location = New System.Drawing.Point(154, 30)
        Me.C1Combo1.MatchEntryTimeout = CType(2000, Long)
        Me.C1Combo1.MaxDropDownItems = CType(5, Short)
        Me.C1Combo1.MaxLength = 32767
        Me.C1Combo1.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Combo1.Name = StringProtection.StringTable.GetString(189532)
        Me.C1Combo1.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Combo1.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Combo1.Size = New System.Drawing.Size(410, 22)
        Me.C1Combo1.TabIndex = 0
        Me.C1Combo1.PropBag = resources.GetString(StringProtection.StringTable.GetString(189552))
        '
        'cmb1099Form
        '
        Me.cmb1099Form.BackColor = System.Drawing.SystemColors.Window
        Me.cmb1099Form.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1099Form.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(189588), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1099Form.FormattingEnabled = True
        Me.cmb1099Form.Location = New System.Drawing.Point(154, 73)
        Me.cmb1099Form.Name = StringProtection.StringTable.GetString(189632)
        Me.cmb1099Form.Size = New System.Drawing.Size(136, 23)
        Me.cmb1099Form.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(189658), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 36)
        Me.Label1.Name = StringProtection.StringTable.GetString(189702)
        Me.Label1.Size = New System.Drawing.Size(110, 16)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = StringProtection.StringTable.GetString(189718)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(189750), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(42, 76)
        Me.Label2.Name = StringProtection.StringTable.GetString(189794)
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = StringProtection.StringTable.GetString(189810)
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(189838), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(498, 145)
        Me.ActCancel.Name = StringProtection.StringTable.GetString(189882)
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 2
        Me.ActCancel.Text = StringProtection.StringTable.GetString(189904)
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(189920), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(382, 145)
        Me.ActOk.Name = StringProtection.StringTable.GetString(189964)
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 1
        Me.ActOk.Text = StringProtection.StringTable.GetString(189978)
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'AddNewForm1099
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font(StringProtection.StringTable.GetString(189986), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(620, 192)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font(StringProtection.StringTable.GetString(190030), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringProtection.StringTable.GetString(190074)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringProtection.StringTable.GetString(190106)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.C1Combo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb1099Form As System.Windows.Forms.ComboBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents C1Combo1 As C1.Win.C1List.C1Combo
End Class
