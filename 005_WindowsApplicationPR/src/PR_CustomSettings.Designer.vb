<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_CustomSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_CustomSettings))
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1CheckBox7 = New C1.Win.C1Input.C1CheckBox()
        Me.C1CheckBox6 = New C1.Win.C1Input.C1CheckBox()
        Me.C1CheckBox5 = New C1.Win.C1Input.C1CheckBox()
        Me.C1CheckBox4 = New C1.Win.C1Input.C1CheckBox()
        Me.C1CheckBox3 = New C1.Win.C1Input.C1CheckBox()
        Me.C1CheckBox2 = New C1.Win.C1Input.C1CheckBox()
        Me.C1CheckBox1 = New C1.Win.C1Input.C1CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(460, 478)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 5
        Me.ActCancel.Text = "&Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(346, 478)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(2)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 4
        Me.ActOk.Text = "&Save"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.C1FlexGrid1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.C1CheckBox7)
        Me.GroupBox2.Controls.Add(Me.C1CheckBox6)
        Me.GroupBox2.Controls.Add(Me.C1CheckBox5)
        Me.GroupBox2.Controls.Add(Me.C1CheckBox4)
        Me.GroupBox2.Controls.Add(Me.C1CheckBox3)
        Me.GroupBox2.Controls.Add(Me.C1CheckBox2)
        Me.GroupBox2.Controls.Add(Me.C1CheckBox1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(559, 463)
        Me.GroupBox2.TabIndex = 134
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 55)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 15)
        Me.Label4.TabIndex = 237
        Me.Label4.Text = "Report Orientation:"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(164, 84)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(86, 19)
        Me.RadioButton2.TabIndex = 236
        Me.RadioButton2.Text = "Landscape"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(23, 84)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(64, 19)
        Me.RadioButton1.TabIndex = 235
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Portrait"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.C1FlexGrid1.Location = New System.Drawing.Point(23, 219)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 1
        Me.C1FlexGrid1.Rows.DefaultSize = 20
        Me.C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Column
        Me.C1FlexGrid1.Size = New System.Drawing.Size(504, 224)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 230
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 201)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 15)
        Me.Label3.TabIndex = 209
        Me.Label3.Text = "Body Layout Setting:"
        '
        'C1CheckBox7
        '
        Me.C1CheckBox7.BackColor = System.Drawing.Color.Transparent
        Me.C1CheckBox7.BorderColor = System.Drawing.Color.Transparent
        Me.C1CheckBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1CheckBox7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CheckBox7.ForeColor = System.Drawing.Color.Black
        Me.C1CheckBox7.Location = New System.Drawing.Point(305, 153)
        Me.C1CheckBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.C1CheckBox7.Name = "C1CheckBox7"
        Me.C1CheckBox7.Padding = New System.Windows.Forms.Padding(1)
        Me.C1CheckBox7.Size = New System.Drawing.Size(127, 26)
        Me.C1CheckBox7.TabIndex = 198
        Me.C1CheckBox7.Text = "Hourly Rate"
        Me.C1CheckBox7.UseVisualStyleBackColor = False
        Me.C1CheckBox7.Value = False
        Me.C1CheckBox7.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1CheckBox6
        '
        Me.C1CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.C1CheckBox6.BorderColor = System.Drawing.Color.Transparent
        Me.C1CheckBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1CheckBox6.ForeColor = System.Drawing.Color.Black
        Me.C1CheckBox6.Location = New System.Drawing.Point(164, 153)
        Me.C1CheckBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.C1CheckBox6.Name = "C1CheckBox6"
        Me.C1CheckBox6.Padding = New System.Windows.Forms.Padding(1)
        Me.C1CheckBox6.Size = New System.Drawing.Size(127, 26)
        Me.C1CheckBox6.TabIndex = 196
        Me.C1CheckBox6.Text = "Active Status"
        Me.C1CheckBox6.UseVisualStyleBackColor = False
        Me.C1CheckBox6.Value = False
        Me.C1CheckBox6.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1CheckBox5
        '
        Me.C1CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.C1CheckBox5.BorderColor = System.Drawing.Color.Transparent
        Me.C1CheckBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1CheckBox5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.C1CheckBox5.Location = New System.Drawing.Point(23, 153)
        Me.C1CheckBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.C1CheckBox5.Name = "C1CheckBox5"
        Me.C1CheckBox5.Padding = New System.Windows.Forms.Padding(1)
        Me.C1CheckBox5.Size = New System.Drawing.Size(127, 26)
        Me.C1CheckBox5.TabIndex = 195
        Me.C1CheckBox5.Text = "Position/Level"
        Me.C1CheckBox5.UseVisualStyleBackColor = False
        Me.C1CheckBox5.Value = False
        Me.C1CheckBox5.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1CheckBox4
        '
        Me.C1CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.C1CheckBox4.BorderColor = System.Drawing.Color.Transparent
        Me.C1CheckBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1CheckBox4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.C1CheckBox4.Location = New System.Drawing.Point(436, 153)
        Me.C1CheckBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.C1CheckBox4.Name = "C1CheckBox4"
        Me.C1CheckBox4.Padding = New System.Windows.Forms.Padding(1)
        Me.C1CheckBox4.Size = New System.Drawing.Size(108, 26)
        Me.C1CheckBox4.TabIndex = 148
        Me.C1CheckBox4.Text = "EID/HDMFID"
        Me.C1CheckBox4.UseVisualStyleBackColor = False
        Me.C1CheckBox4.Value = False
        Me.C1CheckBox4.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1CheckBox3
        '
        Me.C1CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.C1CheckBox3.BorderColor = System.Drawing.Color.Transparent
        Me.C1CheckBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1CheckBox3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.C1CheckBox3.Location = New System.Drawing.Point(305, 133)
        Me.C1CheckBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.C1CheckBox3.Name = "C1CheckBox3"
        Me.C1CheckBox3.Padding = New System.Windows.Forms.Padding(1)
        Me.C1CheckBox3.Size = New System.Drawing.Size(127, 26)
        Me.C1CheckBox3.TabIndex = 147
        Me.C1CheckBox3.Text = "Working Days"
        Me.C1CheckBox3.UseVisualStyleBackColor = False
        Me.C1CheckBox3.Value = False
        Me.C1CheckBox3.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1CheckBox2
        '
        Me.C1CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.C1CheckBox2.BorderColor = System.Drawing.Color.Transparent
        Me.C1CheckBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1CheckBox2.Checked = True
        Me.C1CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C1CheckBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.C1CheckBox2.Location = New System.Drawing.Point(164, 133)
        Me.C1CheckBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.C1CheckBox2.Name = "C1CheckBox2"
        Me.C1CheckBox2.Padding = New System.Windows.Forms.Padding(1)
        Me.C1CheckBox2.Size = New System.Drawing.Size(127, 26)
        Me.C1CheckBox2.TabIndex = 146
        Me.C1CheckBox2.Text = "Employee Name"
        Me.C1CheckBox2.UseVisualStyleBackColor = False
        Me.C1CheckBox2.Value = True
        Me.C1CheckBox2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1CheckBox1
        '
        Me.C1CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.C1CheckBox1.BorderColor = System.Drawing.Color.Transparent
        Me.C1CheckBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1CheckBox1.Checked = True
        Me.C1CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.C1CheckBox1.Enabled = False
        Me.C1CheckBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.C1CheckBox1.Location = New System.Drawing.Point(23, 133)
        Me.C1CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.C1CheckBox1.Name = "C1CheckBox1"
        Me.C1CheckBox1.Padding = New System.Windows.Forms.Padding(1)
        Me.C1CheckBox1.Size = New System.Drawing.Size(127, 26)
        Me.C1CheckBox1.TabIndex = 145
        Me.C1CheckBox1.Text = "Employee ID"
        Me.C1CheckBox1.UseVisualStyleBackColor = False
        Me.C1CheckBox1.Value = True
        Me.C1CheckBox1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 116)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(151, 15)
        Me.Label2.TabIndex = 144
        Me.Label2.Text = "Employee Info Setting:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 16)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "Report Name:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(112, 14)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(415, 21)
        Me.TextBox1.TabIndex = 0
        '
        'PR_CustomSettings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(581, 524)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActOk)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_CustomSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " "
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents C1CheckBox4 As C1.Win.C1Input.C1CheckBox
    Friend WithEvents C1CheckBox3 As C1.Win.C1Input.C1CheckBox
    Friend WithEvents C1CheckBox2 As C1.Win.C1Input.C1CheckBox
    Friend WithEvents C1CheckBox1 As C1.Win.C1Input.C1CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents C1CheckBox5 As C1.Win.C1Input.C1CheckBox
    Friend WithEvents C1CheckBox6 As C1.Win.C1Input.C1CheckBox
    Friend WithEvents C1CheckBox7 As C1.Win.C1Input.C1CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
