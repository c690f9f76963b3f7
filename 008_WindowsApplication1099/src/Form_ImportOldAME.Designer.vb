<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ImportOldAME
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ImportOldAME))
        Me.ActCancel = New C1.Win.C1Input.C1Button
        Me.ActOk = New C1.Win.C1Input.C1Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.C1DockingTab4 = New C1.Win.C1Command.C1DockingTab
        Me.C1DockingTabPage_Company = New C1.Win.C1Command.C1DockingTabPage
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.MaskedTextBox4 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox3 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.C1DockingTabPage_GL = New C1.Win.C1Command.C1DockingTabPage
        Me.chkSelectAllGL = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1DockingTabPage_PR = New C1.Win.C1Command.C1DockingTabPage
        Me.chkSelectAllPR = New System.Windows.Forms.CheckBox
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ActSelect = New C1.Win.C1Input.C1Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox2.SuspendLayout()
        CType(Me.C1DockingTab4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab4.SuspendLayout()
        Me.C1DockingTabPage_Company.SuspendLayout()
        Me.C1DockingTabPage_GL.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage_PR.SuspendLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(571, 397)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 5
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(457, 397)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 4
        Me.ActOk.Text = "Start"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.C1DockingTab4)
        Me.GroupBox2.Controls.Add(Me.ActSelect)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(670, 382)
        Me.GroupBox2.TabIndex = 134
        Me.GroupBox2.TabStop = False
        '
        'C1DockingTab4
        '
        Me.C1DockingTab4.Controls.Add(Me.C1DockingTabPage_Company)
        Me.C1DockingTab4.Controls.Add(Me.C1DockingTabPage_GL)
        Me.C1DockingTab4.Controls.Add(Me.C1DockingTabPage_PR)
        Me.C1DockingTab4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DockingTab4.Location = New System.Drawing.Point(6, 39)
        Me.C1DockingTab4.Name = "C1DockingTab4"
        Me.C1DockingTab4.SelectedIndex = 2
        Me.C1DockingTab4.Size = New System.Drawing.Size(658, 314)
        Me.C1DockingTab4.TabIndex = 135
        Me.C1DockingTab4.TabsSpacing = 5
        Me.C1DockingTab4.TabStyle = C1.Win.C1Command.TabStyleEnum.OneNote
        Me.C1DockingTab4.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2003
        '
        'C1DockingTabPage_Company
        '
        Me.C1DockingTabPage_Company.Controls.Add(Me.TextBox7)
        Me.C1DockingTabPage_Company.Controls.Add(Me.MaskedTextBox4)
        Me.C1DockingTabPage_Company.Controls.Add(Me.MaskedTextBox3)
        Me.C1DockingTabPage_Company.Controls.Add(Me.MaskedTextBox2)
        Me.C1DockingTabPage_Company.Controls.Add(Me.TextBox3)
        Me.C1DockingTabPage_Company.Controls.Add(Me.MaskedTextBox1)
        Me.C1DockingTabPage_Company.Controls.Add(Me.Label4)
        Me.C1DockingTabPage_Company.Controls.Add(Me.TextBox6)
        Me.C1DockingTabPage_Company.Controls.Add(Me.Label5)
        Me.C1DockingTabPage_Company.Controls.Add(Me.TextBox5)
        Me.C1DockingTabPage_Company.Controls.Add(Me.Label6)
        Me.C1DockingTabPage_Company.Controls.Add(Me.TextBox4)
        Me.C1DockingTabPage_Company.Controls.Add(Me.Label7)
        Me.C1DockingTabPage_Company.Controls.Add(Me.TextBox8)
        Me.C1DockingTabPage_Company.Controls.Add(Me.Label8)
        Me.C1DockingTabPage_Company.Controls.Add(Me.TextBox9)
        Me.C1DockingTabPage_Company.Controls.Add(Me.Label9)
        Me.C1DockingTabPage_Company.Controls.Add(Me.Label10)
        Me.C1DockingTabPage_Company.Controls.Add(Me.cmbState)
        Me.C1DockingTabPage_Company.Controls.Add(Me.Label11)
        Me.C1DockingTabPage_Company.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DockingTabPage_Company.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage_Company.Margin = New System.Windows.Forms.Padding(4)
        Me.C1DockingTabPage_Company.Name = "C1DockingTabPage_Company"
        Me.C1DockingTabPage_Company.Size = New System.Drawing.Size(656, 288)
        Me.C1DockingTabPage_Company.TabIndex = 0
        Me.C1DockingTabPage_Company.Text = "Company Information"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(154, 322)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(458, 21)
        Me.TextBox7.TabIndex = 84
        '
        'MaskedTextBox4
        '
        Me.MaskedTextBox4.Location = New System.Drawing.Point(154, 292)
        Me.MaskedTextBox4.Mask = "(999) 000-0000"
        Me.MaskedTextBox4.Name = "MaskedTextBox4"
        Me.MaskedTextBox4.Size = New System.Drawing.Size(116, 21)
        Me.MaskedTextBox4.TabIndex = 83
        '
        'MaskedTextBox3
        '
        Me.MaskedTextBox3.Location = New System.Drawing.Point(154, 243)
        Me.MaskedTextBox3.Mask = "90-0000000"
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.MaskedTextBox3.Size = New System.Drawing.Size(116, 21)
        Me.MaskedTextBox3.TabIndex = 82
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Location = New System.Drawing.Point(512, 204)
        Me.MaskedTextBox2.Mask = "00000-9999"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(100, 21)
        Me.MaskedTextBox2.TabIndex = 81
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(154, 22)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(120, 21)
        Me.TextBox3.TabIndex = 73
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Location = New System.Drawing.Point(516, 22)
        Me.MaskedTextBox1.Mask = "000-000-000"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(96, 21)
        Me.MaskedTextBox1.TabIndex = 74
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 77)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 15)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "Phone"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(154, 204)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(274, 21)
        Me.TextBox6.TabIndex = 79
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(430, 25)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 15)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "TIN Type"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(154, 174)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(458, 21)
        Me.TextBox5.TabIndex = 78
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(55, 25)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 15)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Company ID"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(154, 144)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(458, 21)
        Me.TextBox4.TabIndex = 77
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(78, 147)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 15)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = "Address"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(154, 104)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(458, 21)
        Me.TextBox8.TabIndex = 76
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(54, 295)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 15)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Contact Fax"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(154, 74)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(458, 21)
        Me.TextBox9.TabIndex = 75
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(38, 246)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 15)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "Federal Tax ID"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(93, 325)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 15)
        Me.Label10.TabIndex = 91
        Me.Label10.Text = "E-mail"
        '
        'cmbState
        '
        Me.cmbState.BackColor = System.Drawing.SystemColors.Window
        Me.cmbState.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(435, 202)
        Me.cmbState.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbState.MaxLength = 2
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(70, 23)
        Me.cmbState.TabIndex = 80
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(86, 107)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 15)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "Name"
        '
        'C1DockingTabPage_GL
        '
        Me.C1DockingTabPage_GL.Controls.Add(Me.chkSelectAllGL)
        Me.C1DockingTabPage_GL.Controls.Add(Me.Label3)
        Me.C1DockingTabPage_GL.Controls.Add(Me.Label2)
        Me.C1DockingTabPage_GL.Controls.Add(Me.TextBox2)
        Me.C1DockingTabPage_GL.Controls.Add(Me.C1FlexGrid1)
        Me.C1DockingTabPage_GL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DockingTabPage_GL.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage_GL.Margin = New System.Windows.Forms.Padding(4)
        Me.C1DockingTabPage_GL.Name = "C1DockingTabPage_GL"
        Me.C1DockingTabPage_GL.Size = New System.Drawing.Size(656, 288)
        Me.C1DockingTabPage_GL.TabIndex = 1
        Me.C1DockingTabPage_GL.Text = "General Ledger"
        '
        'chkSelectAllGL
        '
        Me.chkSelectAllGL.AutoSize = True
        Me.chkSelectAllGL.BackColor = System.Drawing.Color.Transparent
        Me.chkSelectAllGL.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelectAllGL.Location = New System.Drawing.Point(4, 333)
        Me.chkSelectAllGL.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSelectAllGL.Name = "chkSelectAllGL"
        Me.chkSelectAllGL.Size = New System.Drawing.Size(70, 17)
        Me.chkSelectAllGL.TabIndex = 138
        Me.chkSelectAllGL.TabStop = False
        Me.chkSelectAllGL.Text = "Select All"
        Me.chkSelectAllGL.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label3.Location = New System.Drawing.Point(163, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(405, 15)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "*Note*.Please take note that this AME will delete and re-import the account numbe" & _
            "rs and vendors."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 15)
        Me.Label2.TabIndex = 136
        Me.Label2.Text = "Include Following Accounts"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(166, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(462, 21)
        Me.TextBox2.TabIndex = 135
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid1.AllowEditing = False
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGrid1.Location = New System.Drawing.Point(4, 87)
        Me.C1FlexGrid1.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 1
        Me.C1FlexGrid1.Rows.DefaultSize = 23
        Me.C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid1.Size = New System.Drawing.Size(648, 238)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 128
        Me.C1FlexGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1DockingTabPage_PR
        '
        Me.C1DockingTabPage_PR.Controls.Add(Me.chkSelectAllPR)
        Me.C1DockingTabPage_PR.Controls.Add(Me.C1FlexGrid2)
        Me.C1DockingTabPage_PR.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage_PR.Name = "C1DockingTabPage_PR"
        Me.C1DockingTabPage_PR.Size = New System.Drawing.Size(656, 288)
        Me.C1DockingTabPage_PR.TabIndex = 2
        Me.C1DockingTabPage_PR.Text = "Payroll"
        '
        'chkSelectAllPR
        '
        Me.chkSelectAllPR.AutoSize = True
        Me.chkSelectAllPR.BackColor = System.Drawing.Color.Transparent
        Me.chkSelectAllPR.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelectAllPR.Location = New System.Drawing.Point(4, 333)
        Me.chkSelectAllPR.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSelectAllPR.Name = "chkSelectAllPR"
        Me.chkSelectAllPR.Size = New System.Drawing.Size(70, 17)
        Me.chkSelectAllPR.TabIndex = 129
        Me.chkSelectAllPR.TabStop = False
        Me.chkSelectAllPR.Text = "Select All"
        Me.chkSelectAllPR.UseVisualStyleBackColor = False
        '
        'C1FlexGrid2
        '
        Me.C1FlexGrid2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid2.AllowEditing = False
        Me.C1FlexGrid2.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid2.ColumnInfo = resources.GetString("C1FlexGrid2.ColumnInfo")
        Me.C1FlexGrid2.ExtendLastCol = True
        Me.C1FlexGrid2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGrid2.Location = New System.Drawing.Point(4, 4)
        Me.C1FlexGrid2.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid2.Name = "C1FlexGrid2"
        Me.C1FlexGrid2.Rows.Count = 1
        Me.C1FlexGrid2.Rows.DefaultSize = 23
        Me.C1FlexGrid2.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid2.Size = New System.Drawing.Size(648, 321)
        Me.C1FlexGrid2.StyleInfo = resources.GetString("C1FlexGrid2.StyleInfo")
        Me.C1FlexGrid2.TabIndex = 128
        Me.C1FlexGrid2.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'ActSelect
        '
        Me.ActSelect.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActSelect.Location = New System.Drawing.Point(621, 14)
        Me.ActSelect.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ActSelect.Name = "ActSelect"
        Me.ActSelect.Size = New System.Drawing.Size(42, 21)
        Me.ActSelect.TabIndex = 131
        Me.ActSelect.Text = "..."
        Me.ActSelect.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "AME Path"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(99, 14)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(518, 21)
        Me.TextBox1.TabIndex = 129
        Me.TextBox1.Text = "C:\US data\AME1\8"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 359)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(657, 16)
        Me.ProgressBar1.TabIndex = 128
        '
        'Form_ImportOldAME
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(692, 443)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ImportOldAME"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import Old AME Data"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.C1DockingTab4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab4.ResumeLayout(False)
        Me.C1DockingTabPage_Company.ResumeLayout(False)
        Me.C1DockingTabPage_Company.PerformLayout()
        Me.C1DockingTabPage_GL.ResumeLayout(False)
        Me.C1DockingTabPage_GL.PerformLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage_PR.ResumeLayout(False)
        Me.C1DockingTabPage_PR.PerformLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ActSelect As C1.Win.C1Input.C1Button
    Friend WithEvents C1DockingTab4 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage_PR As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage_Company As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage_GL As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBox4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkSelectAllGL As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelectAllPR As System.Windows.Forms.CheckBox
End Class
